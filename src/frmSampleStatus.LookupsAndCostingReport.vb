Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class frmSampleStatus
    Inherits System.Windows.Forms.Form

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        GrpSampling.Visible = False
    End Sub
    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOk.Click
        GrpSampling.Visible = False
    End Sub
    Private Sub GrpDetail_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrpDetail.Enter

    End Sub

    ''' <summary>
    ''' F2 or Enter opens the company lookup only while the Tag holds no id, because Val returns 0
    ''' for an empty or non-numeric Tag. Once a company is picked, the key does nothing until the
    ''' KeyUp handler clears the Tag after the text is emptied.
    ''' </summary>
    Private Sub TxtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Keys.Enter Then
            If Val(TxtCompany.Tag) = 0 Then CompanyHelp()
        End If
    End Sub
    ''' <summary>
    ''' The trimmed text is the starting search. If the lookup is cancelled (Ret False), the text
    ''' and Tag are left as they were. On a pick, the text gets the name and the Tag gets the
    ''' numeric id, which the filter and report code test.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim Hlp As New clsGblSearch
        Dim Company As New clsGblSearch.CompanyType
        Company = Hlp.CompanyHelp(Trim(TxtCompany.Text))
        If Company.Ret = False Then
            Exit Sub
        Else
            TxtCompany.Text = Trim(Company.Company)
            TxtCompany.Tag = Val(Company.CompanyId)
        End If
    End Sub
    ''' <summary>
    ''' The buyer lookup opens on F2 or Enter only while no buyer id is stored in the Tag.
    ''' </summary>
    Private Sub TxtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Keys.Enter Then
            If Val(TxtBuyer.Tag) = 0 Then BuyerHelp()
        End If
    End Sub
    ''' <summary>
    ''' The buyer group id in txtBGroup.Tag is passed to the lookup. When no group is set,
    ''' CInt(Val(...)) gives 0. The buyer box's Text and Tag change only when the lookup returns Ret
    ''' True.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim Hlp As New clsGblSearch
        Dim Buyer As New clsGblSearch.BuyerType
        Buyer = Hlp.BuyerHelp(Trim(TxtBuyer.Text), True, CInt(Val(txtBGroup.Tag)))
        If Buyer.Ret = False Then
            Exit Sub
        End If
        TxtBuyer.Text = Buyer.Buyer
        TxtBuyer.Tag = Buyer.BuyerId
    End Sub
    Private Sub TxtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Keys.Enter Then
            If Val(TxtGarment.Tag) = 0 Then GarmentHelp()
        End If
    End Sub
    ''' <summary>
    ''' A division condition is added only when txtDivision.Tag holds a positive id. For example, a
    ''' Tag of "4" gives " and G.DivId=4". With no division, strRMCond stays Nothing and goes to the
    ''' lookup as is.
    ''' </summary>
    Private Sub GarmentHelp()
        Dim Hlp As New clsGblSearch
        Dim strRMCond As String
        Dim Ret As Boolean
        Dim Garment As New clsGblSearch.GarmentType
        Garment = New clsGblSearch.GarmentType
        Ret = Val(txtDivision.Tag) > 0
        If Ret = True Then strRMCond = " and G.DivId=" & Val(txtDivision.Tag)
        Garment = Hlp.GarmentMaster(Trim(TxtGarment.Text), False, "", strRMCond)
        Ret = Garment.Ret
        If Ret = True Then
            TxtGarment.Text = Trim(Garment.Garment)
            TxtGarment.Tag = Val(Garment.GarmentId)
        End If
    End Sub
    Private Sub ChkUserCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Emptying the box resets the Tag to 0, so an old user id is no longer picked up by the
    ''' Val(Tag) &gt; 0 tests.
    ''' </summary>
    Private Sub txtUserCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.TextChanged
        If txtUserCode.Text.Length = 0 Then txtUserCode.Tag = 0
    End Sub
    ''' <summary>
    ''' In the "E" screen variant, F2 with no id stored opens the enquiry lookup. In every other
    ''' case F2 opens the users lookup, even when an id is already set. Enter is not handled for
    ''' this box.
    ''' </summary>
    Private Sub txtUserCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserCode.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 And Val(txtUserCode.Tag) = 0 And Me.Tag = "E" Then
            EnqHelp()
        ElseIf e.KeyCode = Windows.Forms.Keys.F2 Then
            UsersHelp()
        End If
    End Sub
    ''' <summary>
    ''' On a pick, the user id goes into the Tag and the trimmed user name into the text. A
    ''' cancelled lookup leaves both unchanged.
    ''' </summary>
    Public Function UsersHelp() As Boolean
        Dim Hlp As New clsGblSearch, Users As New clsGblSearch.UsersType
        Users = Hlp.UsersHelp(Trim(txtUserCode.Text), 1, "Y", "Users Help")
        If Users.Ret = True Then
            txtUserCode.Tag = Val(Users.userid)
            txtUserCode.Text = Trim(Users.UserName)
        End If
    End Function
    ''' <summary>
    ''' Clearing the season text also zeroes its Tag, so a stale season id cannot stay in the
    ''' filters.
    ''' </summary>
    Private Sub txtseason_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If txtseason.Text.Length = 0 Then txtseason.Tag = 0
    End Sub
    ''' <summary>
    ''' The pattern lookup condition is built from the company, buyer and garment Tags plus the
    ''' pattern number. For example, company 3 and buyer 7 give " And P.CompID = 3 And P.BuyerID=7".
    ''' A pick overwrites all four boxes, so the company, buyer and garment always match the chosen
    ''' pattern.
    ''' </summary>
    Private Sub PatHelp()
        Dim Hlp As New clsGblSearch
        Dim Ret As Boolean
        Dim strCond As String
        Dim Season As New clsGblSearch.PatType
        Season = New clsGblSearch.PatType
        Ret = (Val(TxtCompany.Tag) = 0)
        If Ret = False Then strCond = strCond & " And P.CompID = " & Val(TxtCompany.Tag)
        Ret = (Val(TxtBuyer.Tag) = 0)
        If Ret = False Then strCond = strCond & " And P.BuyerID=" & Val(TxtBuyer.Tag)
        Ret = (Val(TxtGarment.Tag) = 0)
        If Ret = False Then strCond = strCond & " And P.GarmentId=" & Val(TxtGarment.Tag)
        ' The pattern number is read from the season box's Text, not its Tag. Text that is not
        ' numeric gives 0, so no pattern condition is added.
        Ret = (Val(txtseason.Text) = 0)
        If Ret = False Then strCond = strCond & " And P.PatternNo=" & Val(txtseason.Text)
        Season = Hlp.PatHelp(Trim(txtseason.Text), strCond)
        Ret = Season.Ret
        If Ret = True Then
            txtseason.Text = Season.PatNo
            TxtCompany.Text = Trim(Season.Company)
            TxtCompany.Tag = Val(Season.CompanyID)
            TxtBuyer.Text = Trim(Season.Buyer)
            TxtBuyer.Tag = Val(Season.BuyerID)
            TxtGarment.Text = Trim(Season.Garment)
            TxtGarment.Tag = Val(Season.GarmentId)
        End If
        Hlp = Nothing
        Season = Nothing
    End Sub
    ''' <summary>
    ''' No handler body runs for this click.
    ''' </summary>
    Private Sub ChkSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSelectAll.Click

    End Sub
    Private Sub ChkWithDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkWithDate.CheckedChanged

    End Sub
    ''' <summary>
    ''' The date pickers are enabled only while the checkbox is ticked. The report code reads the
    ''' checkbox, not the pickers' Enabled state.
    ''' </summary>
    Private Sub ChkWithDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkWithDate.Click
        If ChkWithDate.Checked = True Then
            DtpFrom.Enabled = True
            DtpTo.Enabled = True
        ElseIf ChkWithDate.Checked = False Then
            DtpFrom.Enabled = False
            DtpTo.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' When the text is blank after trimming, the Tag is set to "". Val("") is 0, so the next F2 or
    ''' Enter opens the lookup again.
    ''' </summary>
    Private Sub TxtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyUp
        If Trim(TxtBuyer.Text) = "" Then TxtBuyer.Tag = ""
    End Sub
    ''' <summary>
    ''' Blanking the company text clears its Tag, so the company filter and the lookup guard both
    ''' treat it as unset.
    ''' </summary>
    Private Sub TxtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyUp
        If Trim(TxtCompany.Text) = "" Then TxtCompany.Tag = ""
    End Sub
    ''' <summary>
    ''' Blanking the garment text clears its Tag, so the garment filter drops out and the lookup can
    ''' open again.
    ''' </summary>
    Private Sub TxtGarment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyUp
        If Trim(TxtGarment.Text) = "" Then TxtGarment.Tag = ""
    End Sub
    ''' <summary>
    ''' Blanking the user code text clears its Tag, so neither a user id nor an enquiry id from an
    ''' earlier pick remains.
    ''' </summary>
    Private Sub txtUserCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserCode.KeyUp
        If Trim(txtUserCode.Text) = "" Then txtUserCode.Tag = ""
    End Sub
    Private Sub chkseason_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Builds a WHERE fragment, strCond, in which every active filter is appended with a leading "
    ''' and ", so it can follow "1=1". cmbtype then chooses the output. Index 1 sends the full
    ''' select and the "H" flags to the web report. Any other index sends only strCond and the
    ''' captions to the stored-procedure report.
    ''' </summary>
    Private Sub CostStatus()
        Dim Rs As ADODB.Recordset, cmd As ADODB.Command, buyer As String
        Dim Cnt As Integer, Gridval As Boolean, WithDate, withnext, withprev As Boolean
        Dim strCond, strDate, satus, sup, sup1, strPCond, strSCond, strCurrCond, Style, Grid As String

        Dim AltIden As String
        Dim ColorStrCond As String, sizeStrCond As String, StrOrderNoCond As String, StrDateCond As String

        ' The trimmed captions are taken before any query work. They are shown in the report
        ' header, and they are the visible texts, not the ids used in the filter.
        Dim CompanyCapt As String = Trim(TxtCompany.Text)
        Dim BuyerCapt As String = Trim(TxtBuyer.Text)
        Dim SeasonCapt As String = Trim(txtseason.Text)
        Dim StyleCapt As String = Trim(txtstyle.Text)
        Dim GarmentCapt As String = Trim(TxtGarment.Text)
        Dim DivisionCapt As String = Trim(txtDivision.Text)
        Dim MerchendiserCapt As String = Trim(txtUserCode.Text)
        Dim CostNoCapt As String = Trim(txtcostno.Text)

        Dim Excel_Reports As New Excel_Reports

        Dim rangeRange As String, rangeFile As String
        Try
            ' Grid, sup, sup1, Style and satus are set to "H" only when their filter is active.
            ' They are passed only to the web report.
            If Val(TxtBuyer.Tag) > 0 Then
                strCond = strCond & " and  BuyerId = " & Val(TxtBuyer.Tag)
                Grid = "H"
            End If
            If Val(txtBGroup.Tag) > 0 Then
                strCond = strCond & " and  GBuyerId = " & Val(txtBGroup.Tag)
            End If
            ' strBuyerIds is inserted straight after "in", so it must already be a parenthesised
            ' list such as "(1,2,5)".
            strCond = strCond & " and BuyerId in " & gblUserDet.strBuyerIds
            If Val(txtDivision.Tag) > 0 Then strCond = strCond & " and H.DivId=" & Val(txtDivision.Tag)
            If Val(TxtGarment.Tag) > 0 Then
                strCond = strCond & " and  GarmentId = " & Val(TxtGarment.Tag)
                sup = "H"
            End If
            If Val(txtUserCode.Tag) > 0 Then
                strCond = strCond & " and  Merch_UserId = " & Val(txtUserCode.Tag)
                sup1 = "H"
            End If
            If Len(txtstyle.Text) > 0 Then
                ' When the style Tag is empty, the typed text becomes one quoted literal with
                ' apostrophes doubled, so O'Neil becomes 'O''Neil'. Otherwise the Tag is inserted
                ' as-is and must already be a quoted, comma-separated list.
                strCond = strCond & " and  Style in(" & IIf(Trim(txtstyle.Tag) = "", "'" & Replace(Trim(txtstyle.Text), "'", "''") & "'", Trim(CStr(txtstyle.Tag))) & ")"
                Style = "H"
            End If
            strCond = strCond & " and BuyerId in " & gblUserDet.strBuyerIds
            If Val(txtseason.Tag) > 0 Then
                strCond = strCond & " and  SeasonId = " & Val(txtseason.Tag)
                satus = "H"
            End If
            ' A cost id in the Tag filters H.CostNo. Otherwise the typed number filters H.CostSNo,
            ' so text "125" with an empty Tag gives " and  H.CostSNo = 125". Text of 0 or
            ' non-numeric text adds nothing.
            If Val(txtcostno.Text) > 0 Then strCond = strCond & " and  H." & IIf(Val(txtcostno.Tag) > 0, "CostNo = " & Val(txtcostno.Tag), "CostSNo = " & Val(txtcostno.Text))
            ' BETWEEN includes both end dates. Both dates pass through DtToYMD before being
            ' quoted.
            If Me.ChkWithDate.Checked = True Then
                strCond = strCond & " and CostDt Between '" & DtToYMD(DtpFrom.Value) & "' and '" & DtToYMD(DtpTo.Value) & "'"
            End If
            ' The radio buttons map to Status P, N or Y. RadConfirmBoth, or no button checked,
            ' adds no status condition, so all statuses are listed.
            If RbtnPipeLine.Checked = True Then
                strCond = strCond & " and Status = 'P' "
            ElseIf RadNo.Checked = True Then
                strCond = strCond & " and Status = 'N' "
            ElseIf RadConfirmYes.Checked = True Then
                strCond = strCond & " and Status = 'Y' "
            ElseIf RadConfirmBoth.Checked = True Then
            End If
            ' Index 1 keeps approved rows (AppFlag 'Y') and index 2 keeps unapproved rows. Index 0
            ' adds no approval condition.
            If Me.ComboBoxStatus.SelectedIndex = 1 Then
                strCond = strCond & " And AppFlag = 'Y' "
            ElseIf Me.ComboBoxStatus.SelectedIndex = 2 Then
                strCond = strCond & " And AppFlag = 'N' "
            End If

            ' PreCostHdr is joined to the fabric view on CostNo, and strCond follows "1=1". Rows
            ' come newest first by H.CostNo. The approver name and date are filled only when
            ' App_UserId is positive, and are '' otherwise.
            strSCond = "Select CostSNo as CostNo,Convert(Varchar(10),CostDt,103) as CostDt,Merchant,Buyer,Style," _
            & "Fabric,Garment, Division,OrderNo,CostSize,TargetPrice_Buyer,ArrivedPrice_Buyer,  " _
            & "ArrivedPrice_Factory,Curr,case When WithGSP='Y' then'Yes'Else'No'End as WithGSP," _
            & "Case When AppFlag='Y' then 'Yes' Else 'No'End as Approved,   " _
            & "Case When App_UserId>0 then  " _
            & " (Select UserName From tblUserMst where UserId=App_UserId)  " _
            & " Else  '' End as ApprovedBy, " _
            & "Case When App_UserId>0 then Convert(Varchar(10),AppDt,103) " _
            & " Else '' End as AppDt," _
            & "P.Group1,P.Group2,P.Group3,P.Group4,P.FG1,P.FG2,P.FG3,P.FG4,P.BG1,P.BG2,P.BG3,P.BG4,P.CNFGroup, " _
            & " TG1,TG2,TG3,TG4,PG1,PG2,PG3,PG4,H.Group1_FNTotal,H.Group2_FNTotal,H.Group3_FNTotal,H.Group4_FNTotal,H.ImageId from " _
            & " PreCostHdr as H,ViewCostingFabricListandPrice as P" _
            & " Where H.Costno=P.CostNo and 1=1 " & strCond & _
            " Order by H.CostNo Desc"
            If cmbtype.SelectedIndex = 1 Then
                ModReport.Web_CostingStatusReport(strSCond, Grid, sup, sup1, satus, Style, ChkSummary.Checked, ChkSelectAll.Checked)
            Else
                CostingStatusReport(strCond, CompanyCapt, BuyerCapt, SeasonCapt, StyleCapt, GarmentCapt, DivisionCapt, MerchendiserCapt, CostNoCapt, ChkSummary.Checked, ChkSelectAll.Checked, CheckBoxWithAmmend.Checked)
            End If
        Catch ex As Exception
            ' Any failure while building or running either report shows the full exception text
            ' instead of the message only.
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Enquiry Status Report")
        End Try
    End Sub

    Private Sub CostingStatusReport(ByVal StrCond As String, ByVal StrCompanyCap As String, ByVal StrBuyerCap As String, ByVal StrSeasonCap As String,
                                    ByVal StrStyleCap As String, ByVal StrGarmentCap As String, ByVal StrDivisionCap As String,
                                    ByVal StrMerchendCap As String, ByVal StrCostNoCap As String, ByVal BoolFaricWise As Boolean, ByVal WithBuyerPrice As Boolean, ByVal WithAmmend As Boolean)

        Dim Ds As New DataSet
        Dim WovenService As New WovenServ.WovenService
        Dim xmlDS As New System.Xml.XmlDataDocument
        Dim ParamCondition As New WovenServ.SqlParameter
        Dim ParamRepType As New WovenServ.SqlParameter
        ParamCondition.ParameterName = "@StrCond"
        ParamCondition.DbType = WovenServ.DbType.String
        ' Nothing is sent as "" so the procedure always receives a string condition.
        If StrCond Is Nothing Then
            ParamCondition.Value = ""
        Else
            ParamCondition.Value = StrCond
        End If
        ParamRepType.ParameterName = "@WithImage"
        ParamRepType.DbType = WovenServ.DbType.Int32
        ' The image checkbox is sent as 1 when ticked and 0 otherwise.
        If CheckBoxImage.Checked = True Then
            ParamRepType.Value = 1
        Else
            ParamRepType.Value = 0
        End If
        ' ObjParam(1) declares two slots, indexes 0 and 1, one for each parameter.
        Dim ObjParam(1) As WovenServ.SqlParameter
        ObjParam(0) = ParamCondition
        ObjParam(1) = ParamRepType
        Ds = WovenService.ReturnDatasetFromProcedure("CostingStatusReport", ObjParam)
        ' The table count is checked first, so Tables(0) is only read when it exists.
        If Ds.Tables.Count = 0 Then
            MessageBox.Show("Records Not Found", "Costing Status Report", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        ElseIf Ds.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("Records Not Found", "Costing Status Report", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim FrmOrderStatus As New FrmOrderStatus
        ' The report form receives twelve entries through its Tag. Index 0 names the report, 1 to
        ' 8 are captions, and 9 to 11 are the three flags converted to "True" or "False".
        ' CostStatus passes ChkSummary as BoolFaricWise (index 10) and ChkSelectAll as
        ' WithBuyerPrice (index 9).
        Dim strArray() As String = New String(11) {}
        strArray(0) = "CostingStatusReport"
        strArray(1) = StrCompanyCap
        strArray(2) = StrBuyerCap
        strArray(3) = StrSeasonCap
        strArray(4) = StrStyleCap
        strArray(5) = StrGarmentCap
        strArray(6) = StrDivisionCap
        strArray(7) = StrMerchendCap
        strArray(8) = StrCostNoCap
        strArray(9) = WithBuyerPrice
        strArray(10) = BoolFaricWise
        strArray(11) = WithAmmend
        FrmOrderStatus.Tag = strArray
        ' The processing window is shown, and DoEvents lets it paint before the report form opens.
        ' The form is shown before CostingStatusReport fills it from Ds. The processing window is
        ' closed only after the fill.
        Common.ShowProcessingWindow()
        Application.DoEvents()
        FrmOrderStatus.Text = "Costing Status Report"
        FrmOrderStatus.lblTitle.Text = "Costing Status Report"
        FrmOrderStatus.PanelScreen.BringToFront()
        FrmOrderStatus.Show()
        Application.DoEvents()
        FrmOrderStatus.CostingStatusReport(Ds)
        Common.CloseProcessingWindow(My.Forms.PleaseWait)
    End Sub
    ''' <summary>
    ''' Fetches the same procedure data as CostingStatusReport, with the same empty-result checks.
    ''' It then renders the result through a local RDLC report in the viewer form instead of
    ''' FrmOrderStatus.
    ''' </summary>
    Private Sub CostingStatusReportRDLC(ByVal StrCond As String, ByVal StrCompanyCap As String, ByVal StrBuyerCap As String, ByVal StrSeasonCap As String,
                                    ByVal StrStyleCap As String, ByVal StrGarmentCap As String, ByVal StrDivisionCap As String,
                                    ByVal StrMerchendCap As String, ByVal StrCostNoCap As String)
        Dim Ds As New DataSet
        Dim WovenService As New WovenServ.WovenService
        Dim xmlDS As New System.Xml.XmlDataDocument
        Dim ParamCondition As New WovenServ.SqlParameter
        Dim ParamRepType As New WovenServ.SqlParameter
        ParamCondition.ParameterName = "@StrCond"
        ParamCondition.DbType = WovenServ.DbType.String
        If StrCond Is Nothing Then
            ParamCondition.Value = ""
        Else
            ParamCondition.Value = StrCond
        End If
        ParamRepType.ParameterName = "@WithImage"
        ParamRepType.DbType = WovenServ.DbType.Int32
        If CheckBoxImage.Checked = True Then
            ParamRepType.Value = 1
        Else
            ParamRepType.Value = 0
        End If
        Dim ObjParam(1) As WovenServ.SqlParameter
        ObjParam(0) = ParamCondition
        ObjParam(1) = ParamRepType
        Ds = WovenService.ReturnDatasetFromProcedure("CostingStatusReport", ObjParam)
        If Ds.Tables.Count = 0 Then
            MessageBox.Show("Records Not Found", "Costing Status Report", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        ElseIf Ds.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("Records Not Found", "Costing Status Report", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim FormRDLCReportViewer As New frmRDLCReportViewer
        ' The report file is looked up in an RDLC folder under the application's startup path.
        Dim strpath As String = Application.StartupPath & "\RDLC\" & "CostingStatusReport.rdlc"
        FormRDLCReportViewer.ReportViewer1.LocalReport.ReportPath = strpath
        Dim ReportParameter_Company As New Microsoft.Reporting.WinForms.ReportParameter()
        ReportParameter_Company.Name = "Company"
        ReportParameter_Company.Values.Add(StrCompanyCap)
        Dim ReportParameter_Buyer As New Microsoft.Reporting.WinForms.ReportParameter()
        ReportParameter_Buyer.Name = "Buyer"
        ReportParameter_Buyer.Values.Add(StrBuyerCap)
        Dim ReportParameter_Garment As New Microsoft.Reporting.WinForms.ReportParameter()
        ReportParameter_Garment.Name = "Garment"
        ReportParameter_Garment.Values.Add(StrGarmentCap)
        Dim ReportParameter_CostNo As New Microsoft.Reporting.WinForms.ReportParameter()
        ReportParameter_CostNo.Name = "CostNo"
        ReportParameter_CostNo.Values.Add(StrCostNoCap)
        Dim ReportParameter_Style As New Microsoft.Reporting.WinForms.ReportParameter()
        ReportParameter_Style.Name = "Style"
        ReportParameter_Style.Values.Add(StrStyleCap)
        Dim ReportParameter_Season As New Microsoft.Reporting.WinForms.ReportParameter()
        ReportParameter_Season.Name = "Season"
        ReportParameter_Season.Values.Add(StrSeasonCap)
        ' Six named parameters are sent: Company, Buyer, Garment, CostNo, Style and Season. Each
        ' name must exist in the report definition, or SetParameters fails.
        Dim ReportParameterCollection As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
        ReportParameterCollection.Add(ReportParameter_Company)
        ReportParameterCollection.Add(ReportParameter_Buyer)
        ReportParameterCollection.Add(ReportParameter_Garment)
        ReportParameterCollection.Add(ReportParameter_CostNo)
        ReportParameterCollection.Add(ReportParameter_Style)
        ReportParameterCollection.Add(ReportParameter_Season)
        ' The data source name must match the dataset name the .rdlc file expects, or the report
        ' finds no data.
        FormRDLCReportViewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("TORSATRA_OMDataSet_CostingStatusReport", Ds.Tables(0)))
        FormRDLCReportViewer.ReportViewer1.LocalReport.SetParameters(ReportParameterCollection)
        FormRDLCReportViewer.ShowInTaskbar = True
        ' The report is set to print layout at 100% zoom and refreshed before the viewer form is
        ' shown.
        FormRDLCReportViewer.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        FormRDLCReportViewer.ReportViewer1.ZoomPercent = 100
        FormRDLCReportViewer.ReportViewer1.RefreshReport()
        FormRDLCReportViewer.Show()
    End Sub
    ''' <summary>
    ''' The enquiry lookup condition is built from the company, buyer and garment Tags. In the "E"
    ''' variant it also adds the date range and, when Summary is unchecked, the status. A pick fills
    ''' the three boxes and puts the enquiry serial in the user code text and the enquiry number in
    ''' its Tag.
    ''' </summary>
    Private Sub EnqHelp()
        Dim Hlp As New clsGblSearch
        Dim Enq As String = ""
        Dim Cnt, Merch_User As Long, SuppNo, Ret As Boolean
        Dim Enquiry As New clsGblSearch.EnqType
        Enquiry = New clsGblSearch.EnqType
        Ret = (Val(TxtCompany.Tag) = 0)
        If Ret = False Then Enq = Enq & " And E.CompanyID = " & Val(TxtCompany.Tag)
        Ret = (Val(TxtBuyer.Tag) = 0)
        If Ret = False Then Enq = Enq & " And E.BuyerID=" & Val(TxtBuyer.Tag)
        Ret = (Val(TxtGarment.Tag) = 0)
        If Ret = False Then Enq = Enq & " And E.GarmentID=" & Val(TxtGarment.Tag)
        If Me.Tag = "E" Then
            Ret = ChkWithDate.Checked
            ' Both dates are formatted dd/MM/yyyy with the invariant culture and converted with
            ' SQL style 103 (dd/mm/yyyy), so the day and month order does not depend on the
            ' machine culture.
            If Ret = True Then Enq = Enq & " and E.EnqDt Between Convert(datetime,'" & DtpFrom.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "', 103) and Convert(datetime, '" & DtpTo.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
            ' A status condition is added only when Summary is unchecked. RadConfirmBoth adds
            ' none.
            Ret = (ChkSummary.Checked = False)
            If Ret = True Then
                If RbtnPipeLine.Checked = True Then
                    Enq = Enq & " and E.Status = 'P' "
                ElseIf RadConfirmYes.Checked = True Then
                    Enq = Enq & " and E.Status = 'Y' "
                ElseIf RadNo.Checked = True Then
                    Enq = Enq & " and E.Status = 'N' "
                End If
            End If
        End If
        Enquiry = Hlp.EnqHelp(Trim(txtUserCode.Text), Enq, True)
        Ret = Enquiry.Ret
        If Ret = True Then
            TxtBuyer.Text = Trim(Enquiry.Buyer)
            TxtBuyer.Tag = Val(Enquiry.BuyerID)
            TxtCompany.Text = Trim(Enquiry.Company)
            TxtCompany.Tag = Val(Enquiry.CompanyID)
            TxtGarment.Text = Trim(Enquiry.Garment)
            ' The garment Tag is stored as a trimmed string here, while the other boxes store a
            ' Val number. Later Val(Tag) tests read both forms the same way.
            TxtGarment.Tag = Trim(CStr(Enquiry.GarmentId))
            ' In this variant the user code box carries the chosen enquiry, which keeps
            ' txtUserCode_KeyDown from reopening the enquiry lookup while an id is set.
            txtUserCode.Text = Trim(CStr(Enquiry.EnqsNo))
            txtUserCode.Tag = Trim(CStr(Enquiry.EnqNo))
        End If
        Hlp = Nothing
        Enquiry = Nothing
    End Sub
    Private Sub GrpSampling_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrpSampling.Enter

    End Sub
    Private Sub ChkSampleSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSampleSelectAll.CheckedChanged

    End Sub
    ''' <summary>
    ''' Only the caption changes here, to show which action the next click performs.
    ''' </summary>
    Private Sub ChkSampleSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSampleSelectAll.Click
        If ChkSampleSelectAll.Checked = True Then
            ChkSampleSelectAll.Text = "Deselect All"
        ElseIf ChkSampleSelectAll.Checked = False Then
            ChkSampleSelectAll.Text = "Select All"
        End If
    End Sub
    ''' <summary>
    ''' Each link label opens the same lookup as F2 in its box, and only while that box's Tag holds
    ''' no id.
    ''' </summary>
    Private Sub llblcCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(TxtCompany.Tag) = 0 Then CompanyHelp()
    End Sub
    Private Sub LlblBuyer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(TxtBuyer.Tag) = 0 Then BuyerHelp()
    End Sub
    Private Sub LlblGArment_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(TxtGarment.Tag) = 0 Then GarmentHelp()
    End Sub
    Private Sub LlblUserCode_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(txtUserCode.Tag) = 0 Then UsersHelp()
    End Sub
End Class
