' Reads the company, buyer, sample type, style and season filters on a sample stock form and
' fetches matching rows from the stored procedure USPSampleStockReport. The result is then either
' shown in a spread grid with a balance total, or printed through an RDLC local report. Each
' filter box shows a name in Text and keeps the chosen id in Tag; only non-zero Tag ids become SQL
' conditions. Lookup dialogs fill both properties, and key handlers blank the Tag once the box is
' emptied, so an erased filter is dropped.
Imports ADODB
Imports Microsoft.Office.Interop
Imports System.Web
Imports Microsoft.Reporting.WinForms

Public Class SampleStockReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One-based grid column indexes; View writes each result field to the column named by these
    ''' constants.
    ''' </summary>
    Public Const ColCutNo As Integer = 1
    Public Const colCutDate As Integer = 2
    Public Const ColBuyer As Integer = 3
    Public Const colSampleType As Integer = 4
    Public Const ColStyle As Integer = 5
    Public Const ColSeason As Integer = 6
    Public Const colFabricDescription As Integer = 7
    Public Const colHOD As Integer = 8
    Public Const colColour As Integer = 9
    Public Const ColSize As Integer = 10
    Public Const colTotalQty As Integer = 11
    Public Const ColIssueQty As Integer = 12
    Public Const ColBalQty As Integer = 13
    Public Const ColBoxNo As Integer = 14
    Dim TempImg As System.Drawing.Image

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        View()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Clear()
    End Sub
    ''' <summary>
    ''' Resets the four user filters but keeps the company, which stays fixed from form load. With
    ''' every filter Tag blank, the next View or print is limited by company alone.
    ''' </summary>
    Private Sub Clear()
        txtBuyer.Tag = ""
        txtBuyer.Text = ""
        txtSampleType.Text = ""
        txtSampleType.Tag = ""
        txtStyle.Text = ""
        txtStyle.Tag = ""
        txtSeason.Text = ""
        txtSeason.Tag = ""

        pnlImage.Visible = False
        ' Setting MaxRows to zero drops the current rows and their contents, then restoring it
        ' leaves an empty grid of 18 rows.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 18
        txtTotalQty.Text = ""

    End Sub

    ''' <summary>
    ''' Builds the filter condition, runs the report procedure, and fills one grid row per returned
    ''' row while summing BalQty into the total box. Any exception is caught and shown as a message
    ''' box rather than raised.
    ''' </summary>
    Private Sub View()

        Dim Strcond As String
        Dim prmArr(0) As Target.WovenServ.SqlParameter
        Dim prm As Target.WovenServ.SqlParameter
        Dim DSStr As String
        Dim TotalQty As Double
        Try

            Dim FabService As New Target.WovenServ.WovenService
            prm = New Target.WovenServ.SqlParameter

            ' Val of a blank Tag is 0, so an unset filter adds nothing. Example: company Tag 5 and
            ' buyer Tag 12 give " and CH.Company_id= 5 and CH.BuyerId= 12". Each piece starts with
            ' " and ", so the procedure must append the text after a condition of its own.
            If Val(txtCompany.Tag) <> 0 Then
                Strcond = " and CH.Company_id= " & Val(txtCompany.Tag)
            End If
            If Val(txtBuyer.Tag) <> 0 Then
                Strcond = Strcond & " and CH.BuyerId= " & Val(txtBuyer.Tag)
            End If
            If Val(txtSampleType.Tag) <> 0 Then
                Strcond = Strcond & " and CH.STypeId= '" & Val(txtSampleType.Tag) & "'"
            End If

            If Val(txtStyle.Tag) <> 0 Then
                Strcond = Strcond & " and CH.StylishId = '" & Val(txtStyle.Tag) & "'"
            End If

            If Val(txtSeason.Tag) <> 0 Then
                Strcond = Strcond & " and DH.SeasonId = '" & Val(txtSeason.Tag) & "'"
            End If

            ' The whole condition travels as one string parameter, @Strcond, rather than one
            ' parameter per filter.
            prm.ParameterName = "@Strcond"
            prm.DbType = Target.WovenServ.DbType.String
            prm.Value = Strcond
            prmArr(0) = prm

            ' The procedure's result comes back as XML; its OuterXml text is turned into a data
            ' set by GetDataSet.
            DSStr = FabService.FillDatasetFromProcedure("USPSampleStockReport", prmArr).OuterXml

            DS = GetDataSet(DSStr, "")

            ' A missing data set, no tables, or an empty first table all end the same way: a
            ' message and a blank 16-row grid.
            If DS Is Nothing Then
                MsgBox("Record not found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Sub
            ElseIf DS.Tables.Count <= 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Sub
            ElseIf DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Sub
            End If

            ' Only the first table is read, and the grid is sized to exactly its row count before
            ' filling.
            With GridDetails
                .MaxRows = DS.Tables(0).Rows.Count

                For I As Integer = 0 To DS.Tables(0).Rows.Count - 1

                    .Row = I + 1
                    .Col = ColCutNo
                    .Text = Trim(DS.Tables(0).Rows(I).Item("SCutSlipNo"))

                    .Row = I + 1
                    .Col = colCutDate
                    .Text = Trim(DS.Tables(0).Rows(I).Item("SCutslipDate"))

                    .Row = I + 1
                    .Col = ColBuyer
                    .Text = Trim(DS.Tables(0).Rows(I).Item("Buyer"))

                    .Row = I + 1
                    .Col = colSampleType
                    .Text = Trim(DS.Tables(0).Rows(I).Item("SampleType"))

                    .Row = I + 1
                    .Col = ColStyle
                    .Text = Trim(DS.Tables(0).Rows(I).Item("Style"))

                    .Row = I + 1
                    .Col = ColSeason
                    .Text = Trim(DS.Tables(0).Rows(I).Item("Season"))

                    .Row = I + 1
                    .Col = colFabricDescription
                    .Text = Trim(DS.Tables(0).Rows(I).Item("FabricDescription"))

                    .Row = I + 1
                    .Col = colHOD
                    .Text = Trim(DS.Tables(0).Rows(I).Item("HOD"))

                    .Row = I + 1
                    .Col = colColour
                    .Text = Trim(DS.Tables(0).Rows(I).Item("Colour"))

                    .Row = I + 1
                    .Col = ColSize
                    .Text = Trim(DS.Tables(0).Rows(I).Item("Size"))

                    .Row = I + 1
                    .Col = colTotalQty
                    .Text = Trim(DS.Tables(0).Rows(I).Item("TotalQty"))

                    .Row = I + 1
                    .Col = ColIssueQty
                    .Text = Trim(DS.Tables(0).Rows(I).Item("IssueQty"))

                    .Row = I + 1
                    .Col = ColBalQty
                    .Text = Trim(DS.Tables(0).Rows(I).Item("BalQty"))
                    ' The total adds the numeric BalQty, not the cell text. Example: balances 3
                    ' and 4.5 give 7.5.
                    TotalQty = TotalQty + Val(DS.Tables(0).Rows(I).Item("BalQty"))

                    .Row = I + 1
                    .Col = ColBoxNo
                    .Text = Trim(DS.Tables(0).Rows(I).Item("BoxNo"))

                Next
            End With
            ' The "#0.00" format always shows two decimals, so a 7.5 total displays as "7.50".
            txtTotalQty.Text = Format(TotalQty, "#0.00")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        BuyerHelp()
    End Sub

    ''' <summary>
    ''' Opens the buyer lookup, starting from the typed text. When Ret is False nothing was chosen,
    ''' and both Text and Tag stay unchanged.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim objGblSearch As New clsGblSearch
        Dim mBuyerType As clsGblSearch.BuyerType
        mBuyerType = objGblSearch.BuyerHelp(Trim(txtBuyer.Text), True, 0)

        If mBuyerType.Ret = False Then Exit Sub

        txtBuyer.Text = mBuyerType.Buyer
        txtBuyer.Tag = mBuyerType.BuyerId

    End Sub
    ''' <summary>
    ''' Sample type lookup; a chosen entry puts its name in Text and its STypeId in Tag, which View
    ''' sends as CH.STypeId.
    ''' </summary>
    Private Sub SampleTypeHelp()
        Dim SearchObj As New clsGblSearch()
        Dim SampleType As clsGblSearch.SType
        SampleType = SearchObj.SampleTypeMaster(Trim(txtSampleType.Text))
        If SampleType.Ret = False Then Exit Sub
        txtSampleType.Text = SampleType.SampleType
        txtSampleType.Tag = SampleType.STypeId
    End Sub

    ''' <summary>
    ''' The style box's Tag receives FabRecDtlid, and that value is what both queries compare with
    ''' CH.StylishId.
    ''' </summary>
    Private Sub StyleHelp()
        Dim SearchObj As New clsGblSearch()
        Dim FabRecStyleType As clsGblSearch.FabRecStyleType

        FabRecStyleType = SearchObj.FabRecStyle(Trim(txtStyle.Text), "")

        If FabRecStyleType.Ret = False Then Exit Sub

        txtStyle.Text = FabRecStyleType.Style
        txtStyle.Tag = FabRecStyleType.FabRecDtlid
    End Sub

    ''' <summary>
    ''' Fills the season box from the garment master instead, so its Tag would hold a GarmentId that
    ''' the queries compare with DH.SeasonId.
    ''' </summary>
    Private Sub GarmentHelp()
        Dim objGblSearch As New clsGblSearch
        Dim mGarmentType As clsGblSearch.GarmentType
        mGarmentType = objGblSearch.GarmentMaster(Trim(txtSeason.Text), False, "", "")

        If mGarmentType.Ret = False Then Exit Sub

        txtSeason.Text = mGarmentType.Garment
        txtSeason.Tag = mGarmentType.GarmentId
    End Sub

    ''' <summary>
    ''' Company name and id come from gblCompDet, so every query is limited to that company whenever
    ''' its id is non-zero.
    ''' </summary>
    Private Sub FabricGRNReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        pnlImage.Visible = False
        Clear()
    End Sub

    ''' <summary>
    ''' Clears the Tag on an empty box, then opens the buyer lookup when F2 or Enter is pressed.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If Len(txtBuyer.Text) = 0 Then
            txtBuyer.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            BuyerHelp()
        End If
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        pnlImage.Visible = False
    End Sub

    ''' <summary>
    ''' Escape in the grid hides the image panel.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        If e.keyCode = Keys.Escape Then
            pnlImage.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Shows an image in pbImage, scaled to fit and keeping its aspect ratio. The longer side is
    ''' matched to the picture box, and the other side is scaled by the width-to-height ratio.
    ''' </summary>
    Private Sub Compress(ByVal img As System.Drawing.Image)
        Dim NewWidth As Integer
        Dim NewHeight As Integer
        Dim AR As Double
        ' Landscape example: an 800x400 image with pbImage 200 wide gives AR 2 and a height of
        ' 100. Portrait example: 300x600 with pbImage 200 high gives AR 0.5 and a width of 100.
        If img.Width > img.Height Then
            NewWidth = pbImage.Width
            AR = img.Width / img.Height
            ' The Double result is converted to Integer on assignment, so fractional sizes are
            ' rounded.
            NewHeight = NewWidth / AR
        Else
            NewHeight = pbImage.Height
            AR = img.Width / img.Height
            NewWidth = NewHeight * AR
        End If
        pnlImage.Visible = True
        ' The panel is made visible before the scaled copy is assigned to it.
        pbImage.Image = img.GetThumbnailImage(NewWidth, NewHeight, Nothing, IntPtr.Zero)
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        SampleStockPrint()
    End Sub

    ''' <summary>
    ''' Runs the same query as View, but hands the rows to an RDLC report instead of the grid. It
    ''' also builds a readable Filter line from the chosen names. The function never assigns a
    ''' return value.
    ''' </summary>
    Private Function SampleStockPrint() As Object
        Dim Strcond As String
        Dim prmArr(0) As Target.WovenServ.SqlParameter
        Dim prm As Target.WovenServ.SqlParameter
        Dim DSStr As String

        Try

            Dim FabService As New Target.WovenServ.WovenService
            prm = New Target.WovenServ.SqlParameter
            Dim Filter As String
            Strcond = ""
            Filter = ""

            If Val(txtCompany.Tag) <> 0 Then
                Strcond = " and CH.Company_id= " & Val(txtCompany.Tag)
            End If
            If Val(txtBuyer.Tag) <> 0 Then
                Strcond = Strcond & " and CH.BuyerId= " & Val(txtBuyer.Tag)
                ' Filter lists only the active user filters, for example "Buyer : ABC ; Style : S1
                ' ; ". Company is not listed, since it is passed separately as CompanyName.
                Filter = Filter + "Buyer : " & Trim(txtBuyer.Text) & " ; "
            End If
            If Val(txtSampleType.Tag) <> 0 Then

                Strcond = Strcond & " and CH.STypeId= '" & Val(txtSampleType.Tag) & "'"
                Filter = Filter + "Sample Type : " & Trim(txtSampleType.Text) & " ; "

            End If

            If Val(txtStyle.Tag) <> 0 Then
                Strcond = Strcond & " and CH.StylishId = '" & Val(txtStyle.Tag) & "'"
                Filter = Filter + "Style : " & Trim(txtStyle.Text) & " ; "
            End If

            If Val(txtSeason.Tag) <> 0 Then
                Strcond = Strcond & " and DH.SeasonId = '" & Val(txtSeason.Tag) & "'"
                Filter = Filter + "Season : " & Trim(txtSeason.Text) & " ; "
            End If

            prm.ParameterName = "@Strcond"
            prm.DbType = Target.WovenServ.DbType.String
            prm.Value = Strcond
            prmArr(0) = prm

            DSStr = FabService.FillDatasetFromProcedure("USPSampleStockReport", prmArr).OuterXml

            ' On empty results the grid is reset to 16 blank rows here as well, though printing
            ' does not otherwise touch the grid.
            DS = GetDataSet(DSStr, "")

            If DS Is Nothing Then
                MsgBox("Record not found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Function
            ElseIf DS.Tables.Count <= 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Function
            ElseIf DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Function
            End If
            Dim RptViewerObj As New Target.frmRDLCReportViewer
            Dim ReportPath As String
            ' The report definition is loaded from an RDLC folder beside the executable, so it
            ' must be deployed there.
            ReportPath = Application.StartupPath & "\RDLC\SampleStockReport.rdlc"
            RptViewerObj.ReportViewer1.LocalReport.ReportPath = ReportPath

            Dim ReportParameter1 As New ReportParameter
            ReportParameter1.Name = "CompanyName"
            ReportParameter1.Values.Add(Trim(gblCompDet.Company))

            Dim ReportParameter2 As New ReportParameter
            ReportParameter2.Name = "Filter"
            ReportParameter2.Values.Add(Filter)

            Dim ReportParameterArr = New List(Of ReportParameter)()
            ReportParameterArr.Add(ReportParameter1)
            ReportParameterArr.Add(ReportParameter2)
            ' The data source name has to match the data set name declared inside
            ' SampleStockReport.rdlc, or the report gets no rows.
            RptViewerObj.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("SampleStockReportDS_USPSampleStockReport", DS.Tables(0)))
            ' CompanyName and Filter must exist as parameters in the RDLC. SetParameters comes
            ' after ReportPath is set, because parameters are checked against the loaded
            ' definition.
            RptViewerObj.ReportViewer1.LocalReport.SetParameters(ReportParameterArr)

            RptViewerObj.ShowInTaskbar = True
            RptViewerObj.ReportViewer1.RefreshReport()
            ' The viewer opens without blocking, so several reports can be open at once, each
            ' bound to its own table.
            RptViewerObj.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    Private Sub lblsampleType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblsampleType.Click
        SampleTypeHelp()
    End Sub

    Private Sub txtSampleType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleType.KeyDown
        If Len(txtSampleType.Text) = 0 Then
            txtSampleType.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            SampleTypeHelp()
        End If
    End Sub

    ''' <summary>
    ''' KeyDown runs before a key edits the box, so deleting the last character still leaves the old
    ''' Tag at that point. KeyUp sees the emptied text and blanks the Tag, so no stale id is left.
    ''' </summary>
    Private Sub txtSampleType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleType.KeyUp
        If Len(txtSampleType.Text) = 0 Then
            txtSampleType.Tag = ""
        End If
    End Sub

    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Len(txtBuyer.Text) = 0 Then
            txtBuyer.Tag = ""
        End If
    End Sub

    Private Sub lblStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStyle.Click
        StyleHelp()
    End Sub

    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        If Len(txtStyle.Text) = 0 Then
            txtStyle.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            StyleHelp()
        End If
    End Sub

    Private Sub txtStyle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyUp
        If Len(txtStyle.Text) = 0 Then
            txtStyle.Tag = ""
        End If
    End Sub

    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        SeasonHelp()
    End Sub
    ''' <summary>
    ''' Season lookup; a chosen entry puts its name in Text and its SeasonId in Tag, which the
    ''' queries send as DH.SeasonId.
    ''' </summary>
    Private Sub SeasonHelp()

        Dim SearchObj As New clsGblSearch()
        Dim SeasonType As clsGblSearch.SeasonType

        SeasonType = SearchObj.SeasonMaster(Trim(txtSeason.Text))

        If SeasonType.Ret = False Then Exit Sub

        txtSeason.Text = SeasonType.Season
        txtSeason.Tag = SeasonType.SeasonId
    End Sub

    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown

        If Len(txtSeason.Text) = 0 Then
            txtSeason.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            SeasonHelp()
        End If
    End Sub

    Private Sub txtSeason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyUp
        ' Same KeyUp rule as the other filter boxes: an emptied season box drops its id.
        If Len(txtSeason.Text) = 0 Then txtSeason.Tag = ""
    End Sub
End Class
