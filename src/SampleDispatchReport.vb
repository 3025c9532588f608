' Builds a filtered list of sample dispatches. Each picker helper stores the chosen record's id in
' a text box's Tag. View and SamplreDispatchPrint turn every nonzero Tag, plus the date range,
' into one SQL condition string and send it as @Strcond to the USPSampleDispatchReport procedure
' through the web service. View copies the first returned table into GridDetails and totals the
' quantity, while SamplreDispatchPrint passes the same table and three parameters to an RDLC
' viewer. Both store the result in DS, and both rely on Load having set the company Tag first.
Option Strict Off
Option Explicit On
Imports Microsoft.Reporting.WinForms
Public Class SampleDispatchReport
    ''' <summary>
    ''' These are 1-based GridDetails column indexes that match the literal .Col numbers written in
    ''' View, so reordering columns means changing both places.
    ''' </summary>
    Public Const ColDispatchNo As Integer = 1
    Public Const ColDispatchDate As Integer = 2
    Public Const colDispatchTo As Integer = 3
    Public Const ColGarment As Integer = 4
    Public Const ColStyle As Integer = 5
    Public Const colSeason As Integer = 6
    Public Const colSampleType As Integer = 7
    Public Const colFabricDescription As Integer = 8
    Public Const colHOD As Integer = 9
    Public Const colColour As Integer = 10
    Public Const ColSize As Integer = 11
    Public Const ColQty As Integer = 12
    Private TempImg As Drawing.Image

    Private Sub btnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.Click
        View()
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Clear()
    End Sub

    ''' <summary>
    ''' Empties every filter box and its Tag, so Val(Tag) gives 0 and that filter is dropped.
    ''' txtCompany is left alone, so the company condition survives a clear.
    ''' </summary>
    Private Sub Clear()
        txtBuyer.Tag = "" : txtBuyer.Text = ""
        txtSampleType.Text = "" : txtSampleType.Tag = ""
        txtStyle.Text = "" : txtStyle.Tag = ""
        txtGarmentDesc.Text = "" : txtGarmentDesc.Tag = ""
        txtDispatchTo.Text = "" : txtDispatchTo.Tag = ""
        txtSeason.Text = "" : txtSeason.Tag = ""
        pnlImage.Visible = False
        ' The default range runs from one month before gDate up to gDate, e.g. a gDate of 15 March
        ' gives 15 February to 15 March.
        dtpFromDate.Text = CDate(gDate).AddMonths(-1)
        dtpToDate.Text = CDate(gDate)
        ' Setting MaxRows to 0 throws away existing cell contents, then 18 restores a blank grid.
        GridDetails.MaxRows = 0 : GridDetails.MaxRows = 18
        txtTotalQty.Text = ""
    End Sub

    ''' <summary>
    ''' Queries the dispatch data with the current filters and fills the grid one row per record,
    ''' then shows the summed quantity. Clear and the picker helpers decide which Tags are nonzero
    ''' and so which conditions apply.
    ''' </summary>
    Private Sub View()
        Try
            Dim mAnd, mTitle As String
            Dim objService As New WovenServ.WovenService
            Dim Sp(0) As WovenServ.SqlParameter, Sp1 As New WovenServ.SqlParameter

            Dim mTotalQty As Double
            mTitle = ""
            ' A condition is added only when its Tag evaluates to a nonzero number; Val returns 0
            ' for an empty or non-numeric Tag, so unselected boxes add nothing.
            If Val(txtCompany.Tag) <> 0 Then mAnd += " and DH.Company_id= " & Val(txtCompany.Tag)
            If Val(txtBuyer.Tag) <> 0 Then mAnd += " and DH.BuyerId= " & Val(txtBuyer.Tag) : mTitle += "Buyer : " & Trim(txtBuyer.Text) & " ; "
            If Val(txtDispatchTo.Tag) <> 0 Then mAnd += " and DH.DispatchToId= " & Val(txtDispatchTo.Tag) : mTitle += "Dispatch To : " & Trim(txtDispatchTo.Text) & " ; "
            ' From here on the ids are written as quoted literals, e.g. Tag 7 gives " and
            ' DH.STypeId= '7'", while the company, buyer and dispatch-to ids are not quoted.
            If Val(txtSampleType.Tag) <> 0 Then mAnd += " and DH.STypeId= '" & Val(txtSampleType.Tag) & "'" : mTitle += "Sample Type : " & Trim(txtSampleType.Text) & " ; "
            If Val(txtStyle.Tag) <> 0 Then mAnd += " and DH.StyleId = '" & Val(txtStyle.Tag) & "'" : mTitle += "Style : " & Trim(txtStyle.Text) & " ; "
            If Val(txtGarmentDesc.Tag) <> 0 Then mAnd += " and DH.GarmentID = '" & Val(txtGarmentDesc.Tag) & "'" : mTitle += "Garment Description : " & Trim(txtGarmentDesc.Text) & " ; "
            If Val(txtSeason.Tag) <> 0 Then mAnd += " and DH.SeasonId = '" & Val(txtSeason.Tag) & "'" : mTitle += "Season : " & Trim(txtSeason.Text) & " ; "

            ' The dispatch date is converted with style 112 (yyyymmdd text) and compared as a
            ' string against the two DtToYMD values. Because this uses between, both end days are
            ' included.
            mAnd += " and convert(varchar(10),DH.DispatchDate,112) between '" & DtToYMD(CDate(dtpFromDate.Text)) & "' and '" & DtToYMD(CDate(dtpToDate.Text)) & "'"

            ' The whole condition travels as a single string parameter, which is why every
            ' fragment begins with " and " so they can be joined in any order.
            With Sp1
                .ParameterName = "@Strcond"
                .DbType = WovenServ.DbType.String
                .Value = mAnd
            End With
            Sp(0) = Sp1
            Dim mXml As String
            ' The service returns an XML node, and GetDataSet parses its OuterXml back into a data
            ' set.
            mXml = objService.FillDatasetFromProcedure("USPSampleDispatchReport", Sp).OuterXml
            DS = GetDataSet(mXml, "")

            ' Three checks run in order: no data set, no tables, then an empty first table. Each
            ' one shows the same message, resets the grid to 16 blank rows and leaves txtTotalQty
            ' unchanged.
            If DS Is Nothing Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                With GridDetails : .MaxRows = 0 : .MaxRows = 16 : End With
                Exit Sub
            End If

            If DS.Tables.Count <= 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                With GridDetails : .MaxRows = 0 : .MaxRows = 16 : End With
                Exit Sub
            End If

            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                With GridDetails : .MaxRows = 0 : .MaxRows = 16 : End With
                Exit Sub
            End If

            With GridDetails
                ' The grid is sized exactly to the result, and record i goes to grid row i + 1
                ' because grid rows start at 1.
                .MaxRows = DS.Tables(0).Rows.Count
                For i As Integer = 0 To DS.Tables(0).Rows.Count - 1

                    ' Trim converts each field to a string; any conversion failure is caught by
                    ' the Catch below and stops filling part way.
                    .Row = i + 1 : .Col = 1 : .Text = Trim(DS.Tables(0).Rows(i)("DispatchNo"))
                    .Row = i + 1 : .Col = 2 : .Text = Trim(DS.Tables(0).Rows(i)("DispatchDate"))
                    .Row = i + 1 : .Col = 3 : .Text = Trim(DS.Tables(0).Rows(i)("DispatchTo"))
                    .Row = i + 1 : .Col = 4 : .Text = Trim(DS.Tables(0).Rows(i)("Garment"))
                    .Row = i + 1 : .Col = 5 : .Text = Trim(DS.Tables(0).Rows(i)("Style"))
                    .Row = i + 1 : .Col = 6 : .Text = Trim(DS.Tables(0).Rows(i)("Season"))
                    .Row = i + 1 : .Col = 7 : .Text = Trim(DS.Tables(0).Rows(i)("SampleType"))
                    .Row = i + 1 : .Col = 8 : .Text = Trim(DS.Tables(0).Rows(i)("FabricDescription"))
                    .Row = i + 1 : .Col = 9 : .Text = Trim(DS.Tables(0).Rows(i)("HOD"))
                    .Row = i + 1 : .Col = 10 : .Text = Trim(DS.Tables(0).Rows(i)("Colour"))
                    .Row = i + 1 : .Col = 11 : .Text = Trim(DS.Tables(0).Rows(i)("Size"))
                    .Row = i + 1 : .Col = 12 : .Text = Trim(DS.Tables(0).Rows(i)("Qty"))
                    ' Quantities are summed through Val, e.g. rows of 2 and 3.5 give 5.5, which
                    ' the format below shows as "5.50".
                    mTotalQty += Val(DS.Tables(0).Rows(i)("Qty"))
                Next
            End With
            txtTotalQty.Text = Format((mTotalQty), "#0.00")
        Catch ex As Exception
            ' Any exception, including a failed service call, is shown to the user instead of
            ' being raised.
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    Private Sub lblBuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        BuyerHelp()
    End Sub
    ''' <summary>
    ''' Opens the buyer search seeded with the typed text. If the search returns Ret False, both
    ''' Text and Tag stay as they were; otherwise the name goes to Text and the id to Tag, which
    ''' View and the print path read.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim gS As New clsGblSearch
        Dim mRet As clsGblSearch.BuyerType
        mRet = gS.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        If mRet.Ret = False Then Exit Sub
        txtBuyer.Text = mRet.Buyer : txtBuyer.Tag = mRet.BuyerId
    End Sub

    ''' <summary>
    ''' Uses the same buyer search as BuyerHelp, and the chosen buyer's id becomes the DispatchToId
    ''' filter.
    ''' </summary>
    Private Sub DispatchHelp()
        Dim gS As New clsGblSearch
        Dim mRet As clsGblSearch.BuyerType
        mRet = gS.BuyerHelp(Trim(txtDispatchTo.Text), True, 0)
        If mRet.Ret = False Then Exit Sub
        txtDispatchTo.Text = mRet.Buyer : txtDispatchTo.Tag = mRet.BuyerId
    End Sub

    Private Sub SeasonHelp()
        Dim gS As New clsGblSearch
        Dim mRet As clsGblSearch.SeasonType
        mRet = gS.SeasonMaster(Trim(txtSeason.Text))
        If mRet.Ret = False Then Exit Sub
        txtSeason.Text = mRet.Season : txtSeason.Tag = mRet.SeasonId
    End Sub

    Private Sub SampleTypeHelp()
        Dim gS As New clsGblSearch
        Dim mRet As clsGblSearch.SType
        mRet = gS.SampleTypeMaster(Trim(txtSampleType.Text))
        If mRet.Ret = False Then Exit Sub
        txtSampleType.Text = mRet.SampleType : txtSampleType.Tag = mRet.STypeId
    End Sub

    ''' <summary>
    ''' The Tag receives FabRecDtlid, and this is the value compared with DH.StyleId in the
    ''' condition.
    ''' </summary>
    Private Sub StyleHelp()
        Dim gS As New clsGblSearch
        Dim mRet As clsGblSearch.FabRecStyleType
        mRet = gS.FabRecStyle(Trim(txtStyle.Text), "")
        If mRet.Ret = False Then Exit Sub
        txtStyle.Text = mRet.Style : txtStyle.Tag = mRet.FabRecDtlid
    End Sub

    Private Sub GarmentHelp()
        Dim gS As New clsGblSearch
        Dim mRet As clsGblSearch.GarmentType
        mRet = gS.GarmentMaster(Trim(txtGarmentDesc.Text), False, "", "")
        If mRet.Ret = False Then Exit Sub
        txtGarmentDesc.Text = mRet.Garment : txtGarmentDesc.Tag = mRet.GarmentId
    End Sub

    ''' <summary>
    ''' The company is filled from gblCompDet before Clear runs, and Clear never touches it, so
    ''' every query keeps the company condition whenever CompanyId is nonzero.
    ''' </summary>
    Private Sub FabricGRNReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCompany.Text = Trim(gblCompDet.Company) : txtCompany.Tag = Val(gblCompDet.CompanyId)
        pnlImage.Visible = False
        Clear()
    End Sub

    ''' <summary>
    ''' The Tag is cleared on both KeyDown and KeyUp because KeyDown sees the text before a deletion
    ''' takes effect. F2 or Enter opens the buyer picker.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If Len(txtBuyer.Text) = 0 Then txtBuyer.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then BuyerHelp()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        pnlImage.Visible = False
    End Sub

    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        If e.keyCode = Windows.Forms.Keys.Escape Then pnlImage.Visible = False
    End Sub

    ''' <summary>
    ''' Scales an image to fit pbImage while keeping its aspect ratio. A landscape 800x400 image in
    ''' a 200-wide box gives ratio 2 and height 100. A portrait 300x600 image in a 200-high box
    ''' gives ratio 0.5 and width 100. The Double results are rounded when stored in the Integer
    ''' variables.
    ''' </summary>
    Private Sub Compress(ByVal img As Drawing.Image)
        Dim Height, Width As Integer
        Dim Ratio As Double
        If img.Width > img.Height Then
            Width = pbImage.Width
            Ratio = img.Width / img.Height
            Height = Width / Ratio
        Else
            Height = pbImage.Height
            Ratio = img.Width / img.Height
            Width = Height * Ratio
        End If
        pnlImage.Visible = True
        pbImage.Image = img.GetThumbnailImage(Width, Height, Nothing, IntPtr.Zero)
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        SamplreDispatchPrint()
    End Sub

    ''' <summary>
    ''' Builds the same condition and makes the same procedure call as View, but sends the first
    ''' table to an RDLC report instead of the grid. On an empty result it also resets the grid to
    ''' 16 rows.
    ''' </summary>
    Private Function SamplreDispatchPrint()
        Try
            Dim mAnd, mTitle As String
            Dim objService As New WovenServ.WovenService
            Dim Sp(0) As WovenServ.SqlParameter, Sp1 As New WovenServ.SqlParameter
            mAnd = "" : mTitle = ""
            If Val(txtCompany.Tag) <> 0 Then mAnd += " and DH.Company_id= " & Val(txtCompany.Tag)
            If Val(txtBuyer.Tag) <> 0 Then mAnd += " and DH.BuyerId= " & Val(txtBuyer.Tag) : mTitle += "Buyer : " & Trim(txtBuyer.Text) & " ; "
            If Val(txtDispatchTo.Tag) <> 0 Then mAnd += " and DH.DispatchToId= " & Val(txtDispatchTo.Tag) : mTitle += "Dispatch To : " & Trim(txtDispatchTo.Text) & " ; "
            If Val(txtSampleType.Tag) <> 0 Then mAnd += " and DH.STypeId= '" & Val(txtSampleType.Tag) & "'" : mTitle += "Sample Type : " & Trim(txtSampleType.Text) & " ; "
            If Val(txtStyle.Tag) <> 0 Then mAnd += " and DH.StyleId = '" & Val(txtStyle.Tag) & "'" : mTitle += "Style : " & Trim(txtStyle.Text) & " ; "
            If Val(txtGarmentDesc.Tag) <> 0 Then mAnd += " and DH.GarmentID = '" & Val(txtGarmentDesc.Tag) & "'" : mTitle += "Garment Description : " & Trim(txtGarmentDesc.Text) & " ; "
            If Val(txtSeason.Tag) <> 0 Then mAnd += " and DH.SeasonId = '" & Val(txtSeason.Tag) & "'" : mTitle += "Season : " & Trim(txtSeason.Text) & " ; "

            mAnd += " and convert(varchar(10),DH.DispatchDate,112) between '" & DtToYMD(CDate(dtpFromDate.Text)) & "' and '" & DtToYMD(CDate(dtpToDate.Text)) & "'"
            With Sp1
                .ParameterName = "@Strcond"
                .DbType = WovenServ.DbType.String
                .Value = mAnd
            End With
            Sp(0) = Sp1
            Dim mXml As String
            mXml = objService.FillDatasetFromProcedure("USPSampleDispatchReport", Sp).OuterXml
            DS = GetDataSet(mXml, "")

            If DS Is Nothing Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                With GridDetails : .MaxRows = 0 : .MaxRows = 16 : End With
                Exit Function
            End If

            If DS.Tables.Count <= 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                With GridDetails : .MaxRows = 0 : .MaxRows = 16 : End With
                Exit Function
            End If

            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                With GridDetails : .MaxRows = 0 : .MaxRows = 16 : End With
                Exit Function
            End If

            Dim objfrm As New frmRDLCReportViewer
            ' The report definition is loaded from the RDLC folder under the application's startup
            ' path.
            Dim rptpath As String = Application.StartupPath & "\RDLC\SampleDispatchReport.rdlc"
            objfrm.ReportViewer1.LocalReport.ReportPath = rptpath

            Dim CompanyNameParam As New ReportParameter
            CompanyNameParam.Name = "CompanyName"
            CompanyNameParam.Values.Add(Trim(gblCompDet.Company))

            ' The report matches parameters by their Name string, not the variable name. "Filter"
            ' receives the mTitle labels, e.g. "Buyer : X ; Season : Y ; ", and "DateBw" receives
            ' the date range text.
            Dim DatebwParam As New ReportParameter
            DatebwParam.Name = "Filter"
            DatebwParam.Values.Add(mTitle)

            Dim FilterParam As New ReportParameter
            FilterParam.Name = "DateBw"
            FilterParam.Values.Add("Dispatch Date From " & dtpFromDate.Text & " to " & dtpToDate.Text)

            Dim paramList As New List(Of ReportParameter)
            paramList.Add(CompanyNameParam)
            paramList.Add(DatebwParam)
            paramList.Add(FilterParam)

            ' The data source name must match the dataset name defined inside the rdlc file for
            ' the table to bind.
            objfrm.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("SampleDispatchReportDS_USPSampleDispatchReport", DS.Tables(0)))
            objfrm.ReportViewer1.LocalReport.SetParameters(paramList)

            ' The viewer opens without blocking, so each print opens a new window.
            objfrm.ShowInTaskbar = True
            objfrm.ReportViewer1.RefreshReport()
            objfrm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub lblsampleType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblsampleType.Click
        SampleTypeHelp()
    End Sub

    ''' <summary>
    ''' Same pattern as the buyer box: an empty box drops its Tag, and F2 or Enter opens the sample
    ''' type picker.
    ''' </summary>
    Private Sub txtSampleType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleType.KeyDown
        If Len(txtSampleType.Text) = 0 Then txtSampleType.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then SampleTypeHelp()
    End Sub

    ''' <summary>
    ''' Clears the Tag after the key is processed, so deleting the last character also removes the
    ''' sample type filter.
    ''' </summary>
    Private Sub txtSampleType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleType.KeyUp
        If Len(txtSampleType.Text) = 0 Then txtSampleType.Tag = ""
    End Sub

    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Len(txtBuyer.Text) = 0 Then txtBuyer.Tag = ""
    End Sub

    Private Sub lblStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStyle.Click
        StyleHelp()
    End Sub

    ''' <summary>
    ''' An empty box drops the style Tag, and F2 or Enter opens the style picker.
    ''' </summary>
    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        If Len(txtStyle.Text) = 0 Then txtStyle.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then StyleHelp()
    End Sub

    Private Sub txtStyle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyUp
        If Len(txtStyle.Text) = 0 Then txtStyle.Tag = ""
    End Sub

    Private Sub lblGarmentDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGarmentDesc.Click
        GarmentHelp()
    End Sub

    ''' <summary>
    ''' An empty box drops the garment Tag, and F2 or Enter opens the garment picker.
    ''' </summary>
    Private Sub txtGarmentDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarmentDesc.KeyDown
        If Len(txtGarmentDesc.Text) = 0 Then txtGarmentDesc.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then GarmentHelp()
    End Sub

    Private Sub txtGarmentDesc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarmentDesc.KeyUp
        If Len(txtGarmentDesc.Text) = 0 Then txtGarmentDesc.Tag = ""
    End Sub

    Private Sub lblDispatchTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDispatchTo.Click
        DispatchHelp()
    End Sub

    ''' <summary>
    ''' An empty box drops the dispatch-to Tag, and F2 or Enter opens the buyer-based dispatch
    ''' picker.
    ''' </summary>
    Private Sub txtDispatchTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDispatchTo.KeyDown
        If Len(txtDispatchTo.Text) = 0 Then txtDispatchTo.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then DispatchHelp()
    End Sub

    Private Sub txtDispatchTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDispatchTo.KeyUp
        If Len(txtDispatchTo.Text) = 0 Then txtDispatchTo.Tag = ""
    End Sub

    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        SeasonHelp()
    End Sub

    ''' <summary>
    ''' An empty box drops the season Tag, and F2 or Enter opens the season picker.
    ''' </summary>
    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If Len(txtSeason.Text) = 0 Then txtSeason.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then SeasonHelp()
    End Sub

    ''' <summary>
    ''' After a key is released, an empty box loses its season id, so a stale id never keeps
    ''' filtering.
    ''' </summary>
    Private Sub txtSeason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyUp
        If Len(txtSeason.Text) = 0 Then txtSeason.Tag = ""
    End Sub
End Class
