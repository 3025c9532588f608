' Builds a sample production report screen from optional buyer, sample type, style and garment
' filters plus a cut-date range. The chosen filters become one SQL condition string, which is sent
' as @Strcond to the USPSampleProductionReport procedure through the WovenService web service.
' View shows the first returned table in GridDetails and totals its quantities.
' SampleProductionPrint runs the same query and passes the table to an RDLC viewer with company,
' filter and date-range parameters. Each filter box shows a name in Text and keeps its id in Tag,
' and a Tag whose Val is zero means no filter.
Imports System.Data.SqlClient
Public Class SampleProductionReport
#Region " Public and Private Variables "

    'The constants that represents the Column Numbers in the Grid 
    Public Const ColCutNo As Integer = 1
    Public Const ColCutDate As Integer = 2
    Public Const ColBuyer As Integer = 3
    Public Const ColGarment As Integer = 4
    Public Const ColStyle As Integer = 5
    Public Const colSampleType As Integer = 6
    Public Const colFabricDescription As Integer = 7
    Public Const colHOD As Integer = 8
    Public Const colColour As Integer = 9
    ''' <summary>
    ''' View fills columns 1 to 9 with literal numbers and uses only ColSize and ColQty by name, so
    ''' renumbering a grid column means changing both places.
    ''' </summary>
    Public Const ColSize As Integer = 10
    Public Const ColQty As Integer = 11
    Private TempImg As Image

#End Region

    ' ----------------------------------------------------------------------------
    '   Procedure   : btnView_Click
    ' ----------------------------------------------------------------------------
    Private Sub btnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.Click
        View()
    End Sub

    ' ----------------------------------------------------------------------------
    '   Procedure   : btnClear_Click
    ' ----------------------------------------------------------------------------
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Clear()
    End Sub

    ' ----------------------------------------------------------------------------
    '   Procedure   : Clear
    ' ----------------------------------------------------------------------------
    Private Sub Clear()
        ' Each Tag is cleared along with its Text so that Val(Tag) becomes 0 and the next query
        ' leaves that filter out.
        txtBuyer.Tag = ""
        txtBuyer.Text = ""
        txtSampleType.Text = ""
        txtSampleType.Tag = ""
        txtStyle.Text = ""
        txtStyle.Tag = ""
        txtGarmentDesc.Text = ""
        txtGarmentDesc.Tag = ""
        pnlImage.Visible = False
        ' The default range runs from one month before gDate up to gDate.
        dtpFromDate.Text = CDate(gDate).AddMonths(-1)
        dtpToDate.Text = CDate(gDate)
        ' Setting MaxRows to 0 first discards every filled row, and the second assignment then
        ' gives 18 blank rows.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 18
        txtTotalQty.Text = ""
    End Sub

    ' ----------------------------------------------------------------------------
    '   Procedure   : View
    ' ----------------------------------------------------------------------------
    Private Sub View()
        ' Strcond starts as Nothing. If there is no company id, the first append treats Nothing as
        ' an empty string, so every fragment still begins with " and ".
        Dim Strcond As String
        Dim _Qty As Double = 0
        Dim sqlparam As Target.WovenServ.SqlParameter = Nothing
        Dim sqlParamCollection As Target.WovenServ.SqlParameter() = Nothing
        Try

            Dim ws As Target.WovenServ.WovenService = New Target.WovenServ.WovenService

            sqlparam = New Target.WovenServ.SqlParameter()

            If Val(txtCompany.Tag) <> 0 Then Strcond = " and CH.Company_id= " & Val(txtCompany.Tag) & ""

            If Val(txtBuyer.Tag) <> 0 Then Strcond = Strcond & " and CH.BuyerId= " & Val(txtBuyer.Tag)
            ' The sample type, style and garment ids go in as quoted literals, while the company
            ' and buyer ids are numeric. Val keeps only the leading number, so a Tag of "12" gives
            ' 12 and an empty Tag gives 0.
            If Val(txtSampleType.Tag) <> 0 Then Strcond = Strcond & " and CH.STypeId= '" & Val(txtSampleType.Tag) & "'"
            If Val(txtStyle.Tag) <> 0 Then Strcond = Strcond & " and CH.StylishId = '" & Val(txtStyle.Tag) & "'"
            If Val(txtGarmentDesc.Tag) <> 0 Then Strcond = Strcond & " and CH.GarmentID = '" & Val(txtGarmentDesc.Tag) & "'"

            ' The cut date is converted with SQL Server style 112 (yyyymmdd) and compared as text.
            ' The ordering is correct only if DtToYMD produces the bounds in that same form.
            Strcond = Strcond & " and convert(varchar(10),CH.SCutslipDate,112) between '" & _
                                DtToYMD(CDate(dtpFromDate.Text)) & "' and '" & _
                                DtToYMD(CDate(dtpToDate.Text)) & "'"

            sqlparam.ParameterName = "@Strcond"
            sqlparam.DbType = WovenServ.DbType.String
            sqlparam.Value = Strcond
            sqlParamCollection = New Target.WovenServ.SqlParameter() {sqlparam}
            Dim strXML As String
            ' The service result is read through OuterXml and turned back into a DataSet by
            ' GetDataSet. DS is not a local variable, so each View or print replaces its contents.
            strXML = ws.FillDatasetFromProcedure("USPSampleProductionReport", sqlParamCollection).OuterXml
            DS = GetDataSet(strXML, "")
            ' There are three separate checks: no DataSet, no tables, and an empty first table.
            ' Each one reports "Record not found", resets the grid to 16 blank rows and stops.
            If DS Is Nothing Then
                MsgBox("Record not found", MsgBoxStyle.Critical, MyBase.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Sub
            End If
            If DS.Tables.Count <= 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, MyBase.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Sub
            End If
            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, MyBase.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Sub
            End If

            With GridDetails
                .MaxRows = DS.Tables(0).Rows.Count
                For I As Integer = 0 To DS.Tables(0).Rows.Count - 1
                    .Row = I + 1 : .Col = 1 : .Text = Trim(DS.Tables(0).Rows(I)("CutNo"))
                    .Row = I + 1 : .Col = 2 : .Text = Trim(DS.Tables(0).Rows(I)("CutDate"))
                    .Row = I + 1 : .Col = 3 : .Text = Trim(DS.Tables(0).Rows(I)("Buyer"))
                    .Row = I + 1 : .Col = 4 : .Text = Trim(DS.Tables(0).Rows(I)("Garment"))
                    .Row = I + 1 : .Col = 5 : .Text = Trim(DS.Tables(0).Rows(I)("Style"))
                    .Row = I + 1 : .Col = 6 : .Text = Trim(DS.Tables(0).Rows(I)("SampleType"))
                    .Row = I + 1 : .Col = 7 : .Text = Trim(DS.Tables(0).Rows(I)("FabricDescription"))
                    .Row = I + 1 : .Col = 8 : .Text = Trim(DS.Tables(0).Rows(I)("HOD"))
                    .Row = I + 1 : .Col = 9 : .Text = Trim(DS.Tables(0).Rows(I)("Colour"))
                    .Row = I + 1 : .Col = ColSize : .Text = Trim(DS.Tables(0).Rows(I)("Size"))
                    .Row = I + 1 : .Col = ColQty : .Text = Trim(DS.Tables(0).Rows(I)("Qty"))
                    _Qty = _Qty + Val(DS.Tables(0).Rows(I)("Qty"))
                Next
            End With
            txtTotalQty.Text = Format(_Qty, "#0.00")


        Catch ex As Exception
            ' Any failure, such as a service error, a bad date in a picker or a missing column, is
            ' shown as a message, and the grid may be left partly filled.
            MsgBox(ex.Message, MsgBoxStyle.Information, MyBase.Text)
        End Try


    End Sub

    ' ----------------------------------------------------------------------------
    '   Procedure   : lblBuyer_Click
    ' ----------------------------------------------------------------------------
    Private Sub lblBuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        BuyerHelp()
    End Sub
    ' ----------------------------------------------------------------------------
    '   Procedure   : BuyerHelp
    ' ----------------------------------------------------------------------------
    Private Sub BuyerHelp()
        Dim Obj As New clsGblSearch
        Dim Buyer As clsGblSearch.BuyerType
        ' The text and id are replaced only when the result's Ret flag is set. Otherwise the
        ' earlier selection stays unchanged.
        Buyer = Obj.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        If Buyer.Ret Then
            txtBuyer.Text = Buyer.Buyer
            txtBuyer.Tag = Buyer.BuyerId
        End If
    End Sub

    ' ----------------------------------------------------------------------------
    '   Procedure   : SampleTypeHelp
    ' ----------------------------------------------------------------------------
    Private Sub SampleTypeHelp()
        Dim Obj As New clsGblSearch
        Dim SMaster As clsGblSearch.SType
        SMaster = Obj.SampleTypeMaster(Trim(txtSampleType.Text))
        If SMaster.Ret Then
            txtSampleType.Text = SMaster.SampleType
            txtSampleType.Tag = SMaster.STypeId
        End If
    End Sub
    ' ----------------------------------------------------------------------------
    '   Procedure   : StyleHelp
    ' ----------------------------------------------------------------------------
    Private Sub StyleHelp()
        Dim Obj As New clsGblSearch
        Dim Style As clsGblSearch.FabRecStyleType
        ' The Tag keeps FabRecDtlid, and that value is what View and the print compare with
        ' CH.StylishId.
        Style = Obj.FabRecStyle(Trim(txtStyle.Text), "")
        If Style.Ret Then
            txtStyle.Text = Style.Style
            txtStyle.Tag = Style.FabRecDtlid
        End If
    End Sub

    Private Sub GarmentHelp()
        Dim Obj As New clsGblSearch
        Dim Garment As clsGblSearch.GarmentType
        ' The garment id stored here is later compared with CH.GarmentID.
        Garment = Obj.GarmentMaster(Trim(txtGarmentDesc.Text), False, "", "")
        If Garment.Ret Then
            txtGarmentDesc.Text = Garment.Garment
            txtGarmentDesc.Tag = Garment.GarmentId
        End If
    End Sub

    ' ----------------------------------------------------------------------------
    '   Procedure   : FabricGRNReport_Load
    ' ----------------------------------------------------------------------------
    Private Sub FabricGRNReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The company comes from gblCompDet before Clear runs, and Clear never resets it, so the
        ' company filter applies to every query on this form.
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        pnlImage.Visible = False
        Clear()
    End Sub
    ' ----------------------------------------------------------------------------
    '   Procedure   : txtBuyer_KeyDown
    ' ----------------------------------------------------------------------------
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        ' An empty box drops its id. F2 or Enter opens the buyer search, seeded with the current
        ' trimmed text.
        If Len(txtBuyer.Text) = 0 Then txtBuyer.Tag = ""
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Enter Then BuyerHelp()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Clicking this picture box hides the enlarged-image panel.
        pnlImage.Visible = False
    End Sub

    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        ' Escape in the grid also hides the image panel.
        If e.keyCode = Keys.Escape Then
            pnlImage.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fits the image to pbImage while keeping its aspect ratio. For a wide 800x400 image and a
    ''' 200-wide box, the ratio is 2, so the thumbnail is 200x100. For a tall 300x600 image and a
    ''' 240-high box, the ratio is 0.5, so the thumbnail is 120x240.
    ''' </summary>
    Private Sub Compress(ByVal img As Image)
        Dim wid As Integer, hit As Integer
        Dim ratioThumb As Double
        Dim orgw As Integer
        If img.Width > img.Height Then
            orgw = Me.pbImage.Width
            ratioThumb = img.Width / img.Height
            hit = Math.Round(orgw / ratioThumb)
            wid = orgw
        Else
            hit = Me.pbImage.Height
            ratioThumb = img.Width / img.Height
            orgw = Math.Round(hit * ratioThumb)
            wid = orgw
        End If
        Me.pnlImage.Visible = True
        ' The panel is shown before the thumbnail is assigned. Nothing and IntPtr.Zero are the
        ' abort callback and callback data that GetThumbnailImage requires.
        Me.pbImage.Image = img.GetThumbnailImage(wid, hit, Nothing, IntPtr.Zero)

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        SampleProductionPrint()
    End Sub

    Private Function SampleProductionPrint()
        ' Strcond carries the SQL condition. cnd collects a readable "Name : value ; " summary of
        ' the same filters for the report's Filter parameter.
        Dim Strcond As String = "", cnd As String = ""
        Dim Par As List(Of Microsoft.Reporting.WinForms.ReportParameter)
        Dim sqlparam As WovenServ.SqlParameter = Nothing
        Dim sqlParamCollection As WovenServ.SqlParameter() = Nothing
        Try
            Dim ws As Target.WovenServ.WovenService = New Target.WovenServ.WovenService
            sqlparam = New Target.WovenServ.SqlParameter()

            If Val(txtCompany.Tag) <> 0 Then Strcond = " and CH.Company_id= " & Val(txtCompany.Tag) & ""

            If Val(txtBuyer.Tag) <> 0 Then
                Strcond = Strcond & " and CH.BuyerId= " & Val(txtBuyer.Tag)
                ' A summary entry is added only when its id is non-zero, so the printed filter
                ' list matches the condition that is actually sent.
                cnd = cnd & "Buyer : " & Trim(txtBuyer.Text) & " ; "
            End If
            If Val(txtSampleType.Tag) <> 0 Then
                Strcond = Strcond & " and CH.STypeId= '" & Val(txtSampleType.Tag) & "'"
                cnd = cnd & "Sample Type : " & Trim(txtSampleType.Text) & " ; "
            End If
            If Val(txtStyle.Tag) <> 0 Then
                Strcond = Strcond & " and CH.StylishId = '" & Val(txtStyle.Tag) & "'"
                cnd = cnd & "Style : " & Trim(txtStyle.Text) & " ; "
            End If
            If Val(txtGarmentDesc.Tag) <> 0 Then
                Strcond = Strcond & " and CH.GarmentID = '" & Val(txtGarmentDesc.Tag) & "'"
                cnd = cnd & "Garment Description : " & Trim(txtGarmentDesc.Text) & " ; "
            End If


            ' The condition is built the same way as in View, so the printed report matches the
            ' grid for the same inputs.
            Strcond = Strcond & " and convert(varchar(10),CH.SCutslipDate,112) between '" & _
                                DtToYMD(CDate(dtpFromDate.Text)) & "' and '" & _
                                DtToYMD(CDate(dtpToDate.Text)) & "'"
            sqlparam.ParameterName = "@Strcond"
            sqlparam.DbType = WovenServ.DbType.String
            sqlparam.Value = Strcond
            sqlParamCollection = New Target.WovenServ.SqlParameter() {sqlparam}
            Dim strXML As String
            strXML = ws.FillDatasetFromProcedure("USPSampleProductionReport", sqlParamCollection).OuterXml
            DS = GetDataSet(strXML, "")
            ' These empty-result checks match View's and also reset the grid, even though the
            ' print path never fills it.
            If DS Is Nothing Then
                MsgBox("Record not found", MsgBoxStyle.Critical, MyBase.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Function
            End If
            If DS.Tables.Count <= 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, MyBase.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Function
            End If
            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, MyBase.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Function
            End If

            Dim frm As New frmRDLCReportViewer
            ' The report definition is loaded from an RDLC folder under the application's startup
            ' directory.
            Dim rppath As String = Application.StartupPath & "\RDLC\SampleProductionReport.rdlc"
            frm.ReportViewer1.LocalReport.ReportPath = rppath

            ' The names CompanyName, Filter and DateBw must match the parameters declared in the
            ' RDLC, or SetParameters will fail.
            Dim CompanyPar As New Microsoft.Reporting.WinForms.ReportParameter
            CompanyPar.Name = "CompanyName"
            CompanyPar.Values.Add(Trim(gblCompDet.Company))

            Dim Filter As New Microsoft.Reporting.WinForms.ReportParameter
            Filter.Name = "Filter"
            Filter.Values.Add(cnd)

            Dim DateBw As New Microsoft.Reporting.WinForms.ReportParameter
            DateBw.Name = "DateBw"
            ' DateBw uses the pickers' display text, not the yyyymmdd form used in the query.
            DateBw.Values.Add("Cut Date From " & dtpFromDate.Text & " to " & dtpToDate.Text)

            Par = New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            Par.Add(CompanyPar)
            Par.Add(Filter)
            Par.Add(DateBw)

            ' The data source name must match the dataset name inside the RDLC, and only the first
            ' table is bound.
            frm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("SampleProductionReportDS_USPSampleProductionReport", _
                DS.Tables(0)))
            frm.ReportViewer1.LocalReport.SetParameters(Par)

            frm.ShowInTaskbar = True
            ' The viewer is opened without a modal wait, so several report windows can be open at
            ' once.
            frm.ReportViewer1.RefreshReport()
            frm.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub lblsampleType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblsampleType.Click
        SampleTypeHelp()
    End Sub

    Private Sub txtSampleType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleType.KeyDown
        ' As with the buyer box, an empty box clears the id, and F2 or Enter opens the sample type
        ' search.
        If Len(txtSampleType.Text) = 0 Then txtSampleType.Tag = ""
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Enter Then SampleTypeHelp()
    End Sub

    Private Sub txtSampleType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleType.KeyUp
        ' The check is repeated on KeyUp because deleting the last character empties the box only
        ' after KeyDown has run.
        If Len(txtSampleType.Text) = 0 Then txtSampleType.Tag = ""
    End Sub

    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        ' This drops the buyer id once the final keystroke leaves the box empty.
        If Len(txtBuyer.Text) = 0 Then txtBuyer.Tag = ""
    End Sub

    Private Sub lblStyle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStyle.Click
        StyleHelp()
    End Sub

    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        ' Clears the style id on an empty box. F2 or Enter opens the style search seeded with the
        ' current text.
        If Len(txtStyle.Text) = 0 Then txtStyle.Tag = ""
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Enter Then
            StyleHelp()
        End If
    End Sub

    Private Sub txtStyle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyUp
        ' Runs after the keystroke so that emptying the box removes the style filter.
        If Len(txtStyle.Text) = 0 Then txtStyle.Tag = ""
    End Sub

    Private Sub lblGarmentDesc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGarmentDesc.Click
        GarmentHelp()
    End Sub

    Private Sub txtGarmentDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarmentDesc.KeyDown
        ' Clears the garment id on an empty box. F2 or Enter opens the garment search.
        If Len(txtGarmentDesc.Text) = 0 Then txtGarmentDesc.Tag = ""
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Enter Then
            GarmentHelp()
        End If
    End Sub

    Private Sub txtGarmentDesc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarmentDesc.KeyUp
        ' Runs after the keystroke so that emptying the garment box removes its filter.
        If Len(txtGarmentDesc.Text) = 0 Then txtGarmentDesc.Tag = ""
    End Sub

    Private Sub lblHOD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class
