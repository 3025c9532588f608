' Builds and shows an RDLC costing status report, and drives the lookup dialogs that fill the
' form's filter boxes. Each filter box keeps its display text in Text and its key in Tag, and a
' Tag of zero or empty means nothing is chosen. Several lookups read other boxes' Tag values to
' narrow their search, so company, buyer and season must be picked before style or cost number for
' those filters to apply. Label clicks pass a synthetic F2 key to each box's KeyDown handler, so a
' click and an F2 press take the same path. ButtonPrint sends the DS and strHeader fields to an
' Excel export chosen by report name, and HistorySave logs a print entry.
Imports IsstControls
Imports Microsoft.Reporting.WinForms
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports TARGET.WovenServ



Partial Public Class frmCostingStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls the CostingStatusReport stored procedure through the web service with the condition
    ''' string and an image flag, then binds the first returned table to a new viewer window. The
    ''' caption arguments only label the report; they do not filter the data.
    ''' </summary>
    Private Sub CostingStatusReportRDLC(ByVal StrCond As String, ByVal StrCompanyCap As String, ByVal StrBuyerCap As String, ByVal StrSeasonCap As String, ByVal StrStyleCap As String, ByVal StrGarmentCap As String, ByVal StrDivisionCap As String, ByVal StrMerchendCap As String, ByVal StrCostNoCap As String)

        Dim WovenService As New TARGET.WovenServ.WovenService
        Dim DS As New DataSet
        Dim PMStrCond As New TARGET.WovenServ.SqlParameter
        Dim PMWithImage As New TARGET.WovenServ.SqlParameter
        Dim Doc As New System.Xml.XmlDataDocument()
        Dim PMSqlParamList() As TARGET.WovenServ.SqlParameter

        With PMStrCond
            .ParameterName = "@StrCond"
            .DbType = TARGET.WovenServ.DbType.String
            ' A Nothing condition is sent as an empty string, so @StrCond always carries a value.
            If StrCond Is Nothing Then
                .Value = ""
            Else
                .Value = StrCond
            End If
        End With

        With PMWithImage
            .ParameterName = "@WithImage"
            .DbType = TARGET.WovenServ.DbType.Int32
            ' The image checkbox is sent as an Int32 flag: checked gives 1, unchecked gives 0.
            If CheckBoxImage.Checked = True Then
                .Value = 1
            Else
                .Value = 0
            End If

        End With

        Dim NewSqlParam() As TARGET.WovenServ.SqlParameter = {PMStrCond, PMWithImage}
        PMSqlParamList = NewSqlParam
        DS = WovenService.ReturnDatasetFromProcedure("CostingStatusReport", PMSqlParamList)
        ' The table count is checked first and the method exits, so Tables(0) is never read when
        ' the service returns no tables. An empty first table gets the same message through the If
        ' below.
        If DS.Tables.Count = 0 Then
            MessageBox.Show("Records Not Found", "Costing Status Report", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If DS.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("Records Not Found", "Costing Status Report", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim rptviewer As New frmRDLCReportViewer
            Dim myReportpath As String
            Dim paramList As New List(Of ReportParameter)()
            ' The .rdlc file is read from an RDLC folder under the executable's startup directory,
            ' so it must be deployed there.
            myReportpath = Application.StartupPath & "\RDLC\" & "CostingStatusReport.rdlc"
            rptviewer.ReportViewer1.LocalReport.ReportPath = myReportpath

            ' Each parameter name must match a parameter declared in CostingStatusReport.rdlc, or
            ' SetParameters will fail.
            Dim paramCompany As New ReportParameter()
            paramCompany.Name = "Company"
            paramCompany.Values.Add(StrCompanyCap)

            Dim paramBuyer As New ReportParameter()
            paramBuyer.Name = "Buyer"
            paramBuyer.Values.Add(StrBuyerCap)


            Dim paramGarment As New ReportParameter()
            paramGarment.Name = "Garment"
            paramGarment.Values.Add(StrGarmentCap)

            Dim paramCostNo As New ReportParameter()
            paramCostNo.Name = "CostNo"
            paramCostNo.Values.Add(StrCostNoCap)

            Dim paramStyle As New ReportParameter()
            paramStyle.Name = "Style"
            paramStyle.Values.Add(StrStyleCap)


            Dim paramSeason As New ReportParameter()
            paramSeason.Name = "Season"
            paramSeason.Values.Add(StrSeasonCap)

            paramList.Add(paramCompany)
            paramList.Add(paramBuyer)
            paramList.Add(paramGarment)
            paramList.Add(paramCostNo)
            paramList.Add(paramStyle)
            paramList.Add(paramSeason)


            ' The data source name must match the dataset name in the report definition. The data
            ' source and parameters are set before RefreshReport so the first render uses them.
            rptviewer.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("TORSATRA_OMDataSet_CostingStatusReport", DS.Tables(0)))
            rptviewer.ReportViewer1.LocalReport.SetParameters(paramList)
            rptviewer.ShowInTaskbar = True
            rptviewer.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            rptviewer.ReportViewer1.ZoomPercent = 100
            rptviewer.ReportViewer1.RefreshReport()
            ' The viewer is shown modelessly, so this method returns while the report stays open.
            rptviewer.Show()
        End If
    End Sub

    ''' <summary>
    ''' Builds an enquiry filter from the company, buyer and garment keys, skipping any whose Tag
    ''' evaluates to zero. For example, company Tag 3 and buyer Tag 0 give " And E.CompanyID = 3".
    ''' Date and status clauses are added only when the form's Tag is "E". With no filters, StrCond
    ''' stays Nothing.
    ''' </summary>
    Private Sub EnqHelp()
        Dim ObjHelp As New clsGblSearch
        Dim StrCond As String
        Dim TmpEnqhelp As clsGblSearch.EnqType
        TmpEnqhelp = New clsGblSearch.EnqType
        If Val(TxtCompany.Tag) <> 0 Then
            StrCond = StrCond & " And E.CompanyID = " & Val(TxtCompany.Tag)
        End If
        If Val(TxtBuyer.Tag) <> 0 Then
            StrCond = StrCond & " And E.BuyerID=" & Val(TxtBuyer.Tag)
        End If

        If Val(TxtGarment.Tag) <> 0 Then
            StrCond = StrCond & " And E.GarmentID=" & Val(TxtGarment.Tag)
        End If
        If Me.Tag = "E" Then

            If ChkWithDate.Checked = True Then
                ' Both dates are embedded as text and parsed with SQL Server style 103
                ' (day/month/year), so the date pickers' string form must use that day-first
                ' order.
                StrCond = StrCond & " and E.EnqDt Between Convert(datetime,'" & DtpFrom.Value & "', 103) and Convert(datetime, '" & DtpTo.Value & "',103)"
            End If

            ' The status clause applies only outside summary mode, and at most one status is
            ' added. If no radio button is checked, no status clause is added.
            If ChkSummary.Checked = False Then
                If RbtnPipeLine.Checked Then
                    StrCond += " and E.Status = 'P' "
                ElseIf RadConfirmYes.Checked Then
                    StrCond += " and E.Status = 'Y' "
                ElseIf RadNo.Checked Then
                    StrCond += " and E.Status = 'N' "
                End If
            End If

        End If
        ' A successful pick overwrites the company, buyer and garment boxes with the enquiry's
        ' values. The enquiry's display number goes into txtUserCode.Text and its key into the
        ' Tag.
        TmpEnqhelp = ObjHelp.EnqHelp(Trim(txtUserCode.Text), StrCond, True)
        If TmpEnqhelp.Ret Then
            TxtBuyer.Text = Trim(TmpEnqhelp.Buyer)
            TxtBuyer.Tag = Val(TmpEnqhelp.BuyerID)
            TxtCompany.Text = Trim(TmpEnqhelp.Company)
            TxtCompany.Tag = Val(TmpEnqhelp.CompanyID)
            TxtGarment.Text = Trim(TmpEnqhelp.Garment)
            ' The garment key is stored as trimmed text rather than through Val. Later
            ' Val(TxtGarment.Tag) calls still convert it to a number.
            TxtGarment.Tag = Trim(TmpEnqhelp.GarmentId)
            txtUserCode.Text = Trim(TmpEnqhelp.EnqsNo)
            txtUserCode.Tag = Trim(TmpEnqhelp.EnqNo)
        End If
        ObjHelp = Nothing
        TmpEnqhelp = Nothing
    End Sub
    Private Sub GrpSampling_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrpSampling.Enter

    End Sub
    Private Sub ChkSampleSelectAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSampleSelectAll.CheckedChanged

    End Sub
    Private Sub ChkSampleSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSampleSelectAll.Click
        ' Only the caption changes here, so it shows the action the next click will take.
        If ChkSampleSelectAll.Checked = True Then
            ChkSampleSelectAll.Text = "Deselect All"
        ElseIf ChkSampleSelectAll.Checked = False Then
            ChkSampleSelectAll.Text = "Select All"
        End If
    End Sub


    ''' <summary>
    ''' These link handlers open a lookup only when the box's key is zero or empty, so a chosen
    ''' value must be cleared before it can be picked again.
    ''' </summary>
    Private Sub llblcCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        If Val(TxtCompany.Tag) = 0 Then
            CompanyHelp()
        End If
    End Sub
    Private Sub LlblBuyer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        If Val(TxtBuyer.Tag) = 0 Then
            BuyerHelp()
        End If
    End Sub

    Private Sub LlblGArment_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(TxtGarment.Tag) = 0 Then
            GarmentHelp()
        End If
    End Sub

    Private Sub LlblUserCode_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(txtUserCode.Tag) = 0 Then
            UsersHelp()
        End If
    End Sub
    ''' <summary>
    ''' The test uses the season box's text, not a Tag key. The enquiry lookup opens only when that
    ''' text evaluates to zero.
    ''' </summary>
    Private Sub LlblSampleNo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(txtseason.Text) = 0 Then
            EnqHelp()
        End If
    End Sub

    ''' <summary>
    ''' The search object is held as Object, so SeasonMaster is late-bound. When Ret is False, the
    ''' box is left unchanged.
    ''' </summary>
    Private Sub SeasonHelp()
        Dim TmpSeasonhelp As clsGblSearch.SeasonType
        Dim ObjHelp As Object = New clsGblSearch
        TmpSeasonhelp = ObjHelp.SeasonMaster(Trim(txtseason.Text))
        If TmpSeasonhelp.Ret = False Then
            Exit Sub
        Else
            txtseason.Text = Trim(TmpSeasonhelp.Season)
            txtseason.Tag = Val(TmpSeasonhelp.SeasonId)

        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(txtseason.Tag) = 0 Then
            SeasonHelp()
        End If
    End Sub


    Private Sub ChkSummary_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSummary.CheckedChanged

    End Sub
    ''' <summary>
    ''' Emptying the box clears its key, so Val(txtseason.Tag) returns 0 and the lookups treat the
    ''' season as unchosen.
    ''' </summary>
    Private Sub txtseason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If Len(txtseason.Text) = 0 Then
            txtseason.Tag = ""
        End If

    End Sub

    Private Sub cmbtype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbtype.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Multi-select style lookup on tblPrecosthdr through the form-level ObjHelp. The condition
    ''' starts with " 1=1 " so each filter can be appended with "and"; that trailing space also
    ''' separates the company clause, which has no leading space. Picking A and B gives Text "A,B"
    ''' and Tag "'A','B'".
    ''' </summary>
    Function stylehelp()
        Dim StrCond = " 1=1 "
        Dim ObjStyleHlpMulti As New clsGblSearch.GeneralDistinctHlpMulti
        If Val(TxtCompany.Tag) > 0 Then
            StrCond = StrCond & "and CompanyId=" & Val(TxtCompany.Tag)
        End If
        If Val(TxtBuyer.Tag) > 0 Then
            StrCond = StrCond & " and BuyerId=" & Val(TxtBuyer.Tag)
        End If
        If Val(txtseason.Tag) > 0 Then
            StrCond = StrCond & " and SeasonId=" & Val(txtseason.Tag)
        End If

        ObjStyleHlpMulti = ObjHelp.GeneralDistinctHelpMulti("Style", "Style", "tblPrecosthdr", StrCond, txtstyle.Text)
        If ObjStyleHlpMulti.Ret = True Then
            txtstyle.Text = ObjStyleHlpMulti.RetVal(0)
            txtstyle.Tag = "'" & ObjStyleHlpMulti.RetVal(0) & "'"

            ' Starts at 1 because element 0 is already placed. With a single pick, UBound is 0 and
            ' the loop does not run.
            For i = 1 To UBound(ObjStyleHlpMulti.RetVal)

                txtstyle.Text = txtstyle.Text & "," & ObjStyleHlpMulti.RetVal(i)
                txtstyle.Tag = txtstyle.Tag & ",'" & ObjStyleHlpMulti.RetVal(i) & "'"

            Next
        End If
        ObjStyleHlpMulti = Nothing
    End Function
    ''' <summary>
    ''' Season lookup over PreCostHdr that returns both the season name and its key. StrFldName and
    ''' StrFldCap list the columns and their captions, paired by index.
    ''' </summary>
    Function SeasonHelpNew()
        ReDim StrFldName(2), StrFldCap(2)
        Dim TmpSeason As New clsGblSearch.GeneralDistinctHlp
        StrFldName(0) = "Season"
        StrFldName(1) = "SeasonId"


        StrFldCap(0) = "Season"
        StrFldCap(1) = "Seasonid"


        ' "len(Season)>0" leaves out blank seasons. A chosen buyer narrows the list further.
        Dim StrCondition As String = "len(Season)>0"
        If Val(TxtBuyer.Tag) > 0 Then
            StrCondition = StrCondition & " and BuyerId=" & Val(TxtBuyer.Tag)
        End If
        TmpSeason = ObjHelp.GeneralDistinctHelpID("Season", "Season,SeasonId", StrFldName, StrFldCap, "PreCostHdr", StrCondition, Trim(txtseason.Text))
        If TmpSeason.Ret Then
            txtseason.Text = TmpSeason.RetVal
            txtseason.Tag = TmpSeason.RetValID
        End If
        TmpSeason = Nothing
    End Function

    Private Sub llblseason_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        SeasonHelpNew()
    End Sub
    ''' <summary>
    ''' F2 always opens the lookup. Enter opens it only when no season key is set. Backspace zeroes
    ''' the key but keeps the text.
    ''' </summary>
    Private Sub txtseason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtseason.KeyDown
        If e.KeyCode = Keys.F2 Then
            SeasonHelpNew()
        ElseIf e.KeyCode = Keys.Enter Then
            If Val(txtseason.Tag) = 0 Then
                SeasonHelpNew()
            End If
        ElseIf e.KeyCode = Keys.Back Then
            txtseason.Tag = 0
        End If
    End Sub
    ''' <summary>
    ''' Enter opens the style lookup only when the box is blank. Backspace wipes the whole
    ''' multi-style list and its quoted Tag, not one character.
    ''' </summary>
    Private Sub txtstyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstyle.KeyDown
        If e.KeyCode = Keys.F2 Then
            stylehelp()
        ElseIf e.KeyCode = Keys.Enter Then
            If Trim(txtstyle.Text) = "" Then
                stylehelp()
            End If
        ElseIf e.KeyCode = Keys.Back Then
            txtstyle.Tag = ""
            txtstyle.Text = ""

        End If
    End Sub
    Private Sub lblstyle_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        stylehelp()
    End Sub
    ''' <summary>
    ''' Cost-number lookup filtered by every chosen key. The TxtCompany clause is followed by one
    ''' for gblCompDet.CompanyId, and SQL applies both. Without a chosen buyer,
    ''' gblUserDet.strBuyerIds is placed right after "in", so it must already be a parenthesised
    ''' list.
    ''' </summary>
    Private Sub CostingHelp()
        Dim ObjHelp As New clsGblSearch
        Dim StrCond As String
        Dim TmpCosthelp As clsGblSearch.Costtype
        TmpCosthelp = New clsGblSearch.Costtype
        If Val(TxtCompany.Tag) <> 0 Then
            StrCond = StrCond & " And CompanyID=" & Val(TxtCompany.Tag)
        End If
        StrCond = StrCond & " And CompanyID=" & Val(gblCompDet.CompanyId)
        If Val(TxtBuyer.Tag) <> 0 Then
            StrCond = StrCond & " And BuyerID=" & Val(TxtBuyer.Tag)
        Else
            StrCond = StrCond & " And BuyerID in " & gblUserDet.strBuyerIds
        End If
        If Val(txtseason.Tag) > 0 Then
            StrCond = StrCond & " and SeasonId=" & Val(txtseason.Tag)
        End If
        If Len(txtstyle.Text) > 0 Then
            ' Single quotes are doubled, and each comma-separated style name becomes its own SQL
            ' string literal in the list.
            StrCond = StrCond & " and Style in ('" & Replace(Replace(Trim(txtstyle.Text), "'", "''"), ",", "','") & "')"
        End If

        If Val(txtDivision.Tag) > 0 Then
            StrCond = StrCond & " and DivId=" & Val(txtDivision.Tag)

        End If
        If Val(TxtGarment.Tag) > 0 Then
            StrCond = StrCond & " and GarmentId=" & Val(TxtGarment.Tag)
        End If
        If Val(txtUserCode.Tag) > 0 Then
            StrCond = StrCond & " and Merch_UserId=" & Val(txtUserCode.Tag)
        End If
        ' The FinYear clause uses the current company's parameter value. Any exception, from that
        ' lookup or from the help call, is shown as a critical message and the box stays
        ' unchanged.
        Try
            StrCond = StrCond & " And FinYear='" & gblParameterValue("FinYear", gblCompDet.CompanyId) & "'"
            TmpCosthelp = ObjHelp.preCostingHelp(Trim(txtcostno.Text), StrCond, 1)
            If TmpCosthelp.Ret Then
                ' Text gets the numeric value of the display number CostsNo, and Tag gets the key
                ' CostNo.
                txtcostno.Text = Val(TmpCosthelp.CostsNo)
                txtcostno.Tag = Val(TmpCosthelp.CostNo)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' The cost box reacts only when the form's Tag is "C". In other modes, F2, Enter, Backspace
    ''' and a click on lblCostNo do nothing.
    ''' </summary>
    Private Sub txtcostno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcostno.KeyDown
        If Me.Tag = "C" Then
            If e.KeyCode = Keys.F2 Then
                CostingHelp()
            ElseIf e.KeyCode = Keys.Enter Then
                If Trim(txtcostno.Text) = "" Then
                    CostingHelp()
                End If
            ElseIf e.KeyCode = Keys.Back Then
                txtcostno.Text = "" : txtcostno.Tag = ""
            End If
        End If
    End Sub

    Private Sub ChkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSelectAll.CheckedChanged

    End Sub

    Private Sub txtcostno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcostno.TextChanged

    End Sub
    ''' <summary>
    ''' Each label click builds an F2 KeyEventArgs and calls the box's KeyDown handler, so clicking
    ''' a label acts exactly like pressing F2 in that box.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        TxtCompany_KeyDown(sender, e1)
    End Sub

    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        TxtBuyer_KeyDown(sender, e1)
    End Sub

    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        txtseason_KeyDown(sender, e1)
    End Sub

    Private Sub lblStyles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStyles.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        txtstyle_KeyDown(sender, e1)

    End Sub

    Private Sub lblGarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        TxtGarment_KeyDown(sender, e1)

    End Sub

    Private Sub lblMerchant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMerchant.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        txtUserCode_KeyDown(sender, e1)
    End Sub

    Private Sub lblCostNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCostNo.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        txtcostno_KeyDown(sender, e1)

    End Sub
    ''' <summary>
    ''' Opens the division lookup with the box's current text. It copies the returned name into Text
    ''' and the numeric key into Tag, which CostingHelp reads as DivId.
    ''' </summary>
    Public Sub DivisionMstHelp()
        Dim ObjHelp As New clsGblSearch
        Dim TmpDividhelp As New clsGblSearch.DivisionType
        TmpDividhelp = ObjHelp.DivisionMaster(Trim(txtDivision.Text))
        txtDivision.Text = Trim(TmpDividhelp.Division)
        txtDivision.Tag = Val(TmpDividhelp.DivId)
        TmpDividhelp = Nothing
    End Sub
    ''' <summary>
    ''' F2 and Enter both open the division lookup. Backspace clears both the key and the text.
    ''' </summary>
    Private Sub txtDivision_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            DivisionMstHelp()
        ElseIf e.KeyCode = Keys.Back Then
            txtDivision.Tag = 0
            txtDivision.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' A blank or all-space box clears the key, so Val(txtDivision.Tag) reads 0 and CostingHelp
    ''' skips the division filter.
    ''' </summary>
    Private Sub txtDivision_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyUp
        If Len(Trim(txtDivision.Text)) = 0 Then
            txtDivision.Tag = ""
        End If
    End Sub

    Private Sub lblDivision_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDivision.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        txtDivision_KeyDown(sender, e1)
    End Sub
    Private Sub TxtCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCompany.TextChanged

    End Sub

    Private Sub ChkSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSummary.Click

    End Sub
    ''' <summary>
    ''' Fills the shared history fields and then calls SaveHistory, which runs after every field is
    ''' set. The comment names the cost number and style only when a cost number is entered.
    ''' Track-changes text is trimmed and cut to 200 characters.
    ''' </summary>
    Private Sub HistorySave()
        History_Form_Id = 48
        If Trim(txtcostno.Text) <> "" Then
            History_Transaction_Comments = "Cost No: " & Trim(txtcostno.Text) & " Style : " & Trim(txtstyle.Text)
        Else
            History_Transaction_Comments = ""
        End If


        History_Transaction_Type = "Print"
        History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click

        ' The track-changes note is kept in the label's Tag until HistorySave reads it. The -1
        ' positions leave the InputBox at its default place, and Cancel stores an empty string.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes", , -1, -1)

    End Sub

    Private Sub lblBuyerGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyerGroup.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        txtBGroup_KeyDown(sender, e1)
    End Sub

    ''' <summary>
    ''' F2 or Enter opens the buyer lookup for the group box. A cancelled pick leaves the box
    ''' unchanged. A successful pick stores the name and key and moves focus to the buyer box.
    ''' </summary>
    Private Sub txtBGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim ObjHelp As New clsGblSearch
            Dim HlpBuyergroup As clsGblSearch.BuyerType
            HlpBuyergroup = ObjHelp.BuyerHelp(Trim(txtBGroup.Text), False, 0)
            If HlpBuyergroup.Ret = False Then
                Exit Sub
            End If
            txtBGroup.Text = HlpBuyergroup.Buyer
            txtBGroup.Tag = HlpBuyergroup.BuyerId

            TxtBuyer.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the text resets the group key to 0.
    ''' </summary>
    Private Sub txtBGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyUp
        If Trim(txtBGroup.Text) = "" Then
            txtBGroup.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' strHeader element 0 names the export, and elements 1 onward are passed as arguments. The
    ''' costing export takes element 10 before 9, then 11. An unrecognised name exports nothing, and
    ''' any exception is shown as a warning.
    ''' </summary>
    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        Dim ObjExcelRep As New Excel_Reports
        With strHeader
            Try
                If .GetValue(0) = "SampleStatusReport" Then
                    ObjExcelRep.SampleStatusReport_New(DS, .GetValue(1), .GetValue(2), .GetValue(3), .GetValue(4), .GetValue(5), .GetValue(6), .GetValue(7), .GetValue(8))
                ElseIf .GetValue(0) = "CostingStatusReport" Then
                    ObjExcelRep.CostingStatusReport_New(DS, .GetValue(1), .GetValue(2), .GetValue(3), .GetValue(4), .GetValue(5), .GetValue(6), .GetValue(7), .GetValue(8), .GetValue(10), .GetValue(9), .GetValue(11))
                ElseIf .GetValue(0) = "ProjectedProfitReport" Then
                    ObjExcelRep.ProjectedProfitReport_New(DS, .GetValue(1), .GetValue(2), .GetValue(3), .GetValue(4), .GetValue(5), .GetValue(6))
                End If
            Catch Ex As Exception
                MessageBox.Show(Ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End With

    End Sub
End Class
