Partial Public Class frmCostingStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancel and OK (below) both only hide the sampling group; neither reads or keeps anything
    ''' from it.
    ''' </summary>
    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        GrpSampling.Visible = False
    End Sub

    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOk.Click
        GrpSampling.Visible = False
    End Sub

    Private Sub GrpDetail_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrpDetail.Enter

    End Sub

    ''' <summary>
    ''' F2 or Enter opens the company lookup only while no company is picked. Val turns the "" left
    ''' by KeyUp on an empty box into 0, so clearing the box is what makes the keys work again.
    ''' </summary>
    Private Sub TxtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            If Val(TxtCompany.Tag) = 0 Then CompanyHelp()
        End If
    End Sub
    ''' <summary>
    ''' The lookup result is assigned to Company whatever Ret is, so Company holds the last attempt.
    ''' The text box and its Tag change only on a successful pick.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim objgblSearch As New clsGblSearch()
        Dim objCompany As New clsGblSearch.CompanyType
        objCompany = objgblSearch.CompanyHelp(Trim(TxtCompany.Text))
        Company = objCompany
        If objCompany.Ret = True Then
            TxtCompany.Text = Trim(objCompany.Company)
            TxtCompany.Tag = Val(objCompany.CompanyId)
        End If
    End Sub

    Private Sub TxtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            If Val(TxtBuyer.Tag) = 0 Then BuyerHelp()
        End If
    End Sub
    Private Sub BuyerHelp()
        Dim objgblSearch As New clsGblSearch()
        Dim objBuyer As New clsGblSearch.BuyerType
        ' The buyer lookup also gets the buyer-group ID from txtBGroup.Tag, which is 0 when no
        ' group is picked. A cancelled lookup falls into the empty Then branch and leaves the
        ' buyer fields as they were.
        objBuyer = objgblSearch.BuyerHelp(Trim(TxtBuyer.Text), True, CInt(Val(txtBGroup.Tag)))
        If objBuyer.Ret = False Then
        Else
            TxtBuyer.Text = objBuyer.Buyer
            TxtBuyer.Tag = objBuyer.BuyerId
        End If
    End Sub

    Private Sub TxtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            If Val(TxtGarment.Tag) = 0 Then GarmentHelp()
        End If
    End Sub

    Private Sub GarmentHelp()
        Dim objgblSearch As New clsGblSearch()
        Dim objGarment As New clsGblSearch.GarmentType
        Dim Condstr As String
        objGarment = New clsGblSearch.GarmentType
        ' With no division picked, Condstr stays Nothing and is passed to the garment lookup as it
        ' is.
        If Val(txtDivision.Tag) > 0 Then Condstr = " and G.DivId=" & Val(txtDivision.Tag)
        objGarment = objgblSearch.GarmentMaster(Trim(TxtGarment.Text), False, "", Condstr)
        If objGarment.Ret = True Then
            TxtGarment.Text = Trim(objGarment.Garment)
            TxtGarment.Tag = Val(objGarment.GarmentId)
        End If
    End Sub

    Private Sub ChkUserCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txtUserCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.TextChanged
        ' Clearing the text resets the ID, so the merchandiser filter in CostStatus drops out,
        ' because it needs Val(Tag) > 0.
        If txtUserCode.Text.Length = 0 Then txtUserCode.Tag = 0
    End Sub
    Private Sub txtUserCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserCode.KeyDown
        ' F2 opens the enquiry lookup only when nothing is picked and the form Tag is "E". In
        ' every other case F2 opens the user lookup, even over an existing pick. Other keys do
        ' nothing here.
        If e.KeyCode = Keys.F2 And Val(txtUserCode.Tag) = 0 And Me.Tag = "E" Then
            EnqHelp()
        ElseIf e.KeyCode = Keys.F2 Then
            UsersHelp()
        End If
    End Sub
    Function UsersHelp() As Boolean
        Dim objgblSearch As New clsGblSearch()
        Dim objUsers As New clsGblSearch.UsersType
        objUsers = objgblSearch.UsersHelp(Trim(txtUserCode.Text), 1, "Y", "Users Help")
        If objUsers.Ret = True Then
            ' On success the Tag holds the numeric user ID, which CostStatus sends as
            ' Merch_UserId, while the text shows the name.
            txtUserCode.Tag = Val(objUsers.userid)
            txtUserCode.Text = Trim(objUsers.UserName)
        End If
    End Function

    Private Sub txtseason_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If txtseason.Text.Length = 0 Then txtseason.Tag = 0
    End Sub

    ''' <summary>
    ''' Each clause starts with " And" so that the lookup can append it to its own condition.
    ''' Condstr starts as Nothing, and += treats that as empty, so company 3 and buyer 7 give " And
    ''' P.CompID = 3 And P.BuyerID=7".
    ''' </summary>
    Private Sub PatHelp()
        Dim objgblSearch As New clsGblSearch()
        Dim objOrd As New clsGblSearch.PatType
        Dim Condstr As String

        objOrd = New clsGblSearch.PatType
        If Val(TxtCompany.Tag) <> 0 Then Condstr += " And P.CompID = " & Val(TxtCompany.Tag)
        If Val(TxtBuyer.Tag) <> 0 Then Condstr += " And P.BuyerID=" & Val(TxtBuyer.Tag)
        If Val(TxtGarment.Tag) <> 0 Then Condstr += " And P.GarmentId=" & Val(TxtGarment.Tag)
        ' The season box is read as a pattern number through Val, so "12A" filters on PatternNo 12
        ' and non-numeric text adds no clause.
        If Val(txtseason.Text) <> 0 Then Condstr += " And P.PatternNo=" & Val(txtseason.Text)
        objOrd = objgblSearch.PatHelp(Trim(txtseason.Text), Condstr)
        ' A pick overwrites company, buyer and garment together, so the IDs in their Tags always
        ' match the chosen pattern.
        If objOrd.Ret = True Then
            txtseason.Text = objOrd.PatNo
            TxtCompany.Text = Trim(objOrd.Company)
            TxtCompany.Tag = Val(objOrd.CompanyID)
            TxtBuyer.Text = Trim(objOrd.Buyer)
            TxtBuyer.Tag = Val(objOrd.BuyerID)
            TxtGarment.Text = Trim(objOrd.Garment)
            TxtGarment.Tag = Val(objOrd.GarmentId)
        End If
        objgblSearch = Nothing

        objOrd = New clsGblSearch.PatType
    End Sub

    Private Sub ChkSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSelectAll.Click
    End Sub
    Private Sub ChkWithDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkWithDate.CheckedChanged
    End Sub
    Private Sub ChkWithDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkWithDate.Click
        ' The date pickers are usable only while the box is checked, and CostStatus reads them
        ' only in that case too.
        If ChkWithDate.Checked = True Then
            DtpFrom.Enabled = True
            DtpTo.Enabled = True
        ElseIf ChkWithDate.Checked = False Then
            DtpFrom.Enabled = False
            DtpTo.Enabled = False
        Else

        End If
    End Sub
    Private Sub TxtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyUp
        ' Blank text, including spaces only, resets the ID to "". Val reads that as 0, so the
        ' buyer filter in CostStatus drops out.
        If Trim(TxtBuyer.Text) = "" Then TxtBuyer.Tag = ""
    End Sub
    Private Sub TxtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyUp
        If Trim(TxtCompany.Text) = "" Then TxtCompany.Tag = ""
    End Sub
    Private Sub TxtGarment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyUp
        If Trim(TxtGarment.Text) = "" Then TxtGarment.Tag = ""
    End Sub
    Private Sub txtUserCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserCode.KeyUp
        If Trim(txtUserCode.Text) = "" Then txtUserCode.Tag = ""
    End Sub

    Private Sub chkseason_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Builds one WHERE fragment from the form's filters, with every clause starting with " and".
    ''' The fragment then goes either inside a full SELECT for the web report or alone to the stored
    ''' procedure. The captions are the trimmed texts of the boxes, not their IDs.
    ''' </summary>
    Private Sub CostStatus()
        Dim objExcel As Excel_Reports
        Dim strFirmCap, StrBuyerCap, StrSeasonCap, StrCostNoCap As String
        Dim WhString, StrType, strGarmentCap, StrDivisionCap, StrMerchendCap As String
        Dim strStyleCap As String
        strFirmCap = Trim(TxtCompany.Text)
        StrBuyerCap = Trim(TxtBuyer.Text)
        StrSeasonCap = Trim(txtseason.Text)
        strStyleCap = Trim(txtstyle.Text)
        strGarmentCap = Trim(TxtGarment.Text)
        StrDivisionCap = Trim(txtDivision.Text)
        StrMerchendCap = Trim(txtUserCode.Text)
        StrCostNoCap = Trim(txtcostno.Text)

        objExcel = New Excel_Reports
        Try
            Dim strUserCat As String
            Dim strGBuyerSea As String
            Dim strSty As String
            Dim StrGroupCat As String
            Dim StrCond As String

            ' The "H" flags (StrType, StrGroupCat, strUserCat, strGBuyerSea, strSty) are set only
            ' when their filter is applied and otherwise stay Nothing. Only the web report
            ' receives them.
            If Val(TxtBuyer.Tag) > 0 Then
                WhString = WhString & " and  BuyerId = " & Val(TxtBuyer.Tag)
                StrType = "H"
            End If
            If ChkWithDate.Checked = True Then
                ' BETWEEN includes both end dates.
                WhString = WhString & " and CostDt Between '" & DtToYMD(DtpFrom.Value) & "' and '" & DtToYMD(DtpTo.Value) & "'"
            End If
            ' The company clause always uses the logged-in company. The picked company only
            ' supplies the caption.
            WhString = WhString & " And H.CompanyID=" & Val(gblCompDet.CompanyId)

            If Val(txtBGroup.Tag) > 0 Then
                WhString = WhString & " and  GBuyerId = " & Val(txtBGroup.Tag)
            End If
            ' strBuyerIds follows "in" directly, so it must already be a bracketed list.
            WhString = WhString & " and BuyerId in " & gblUserDet.strBuyerIds
            If Val(txtDivision.Tag) > 0 Then
                WhString = WhString & " and H.DivId=" & Val(txtDivision.Tag)
            End If
            If Val(TxtGarment.Tag) > 0 Then
                WhString = WhString & " and  GarmentId = " & Val(TxtGarment.Tag)
                StrGroupCat = "H"
            End If

            If Val(txtUserCode.Tag) > 0 Then
                WhString = WhString & " and  Merch_UserId = " & Val(txtUserCode.Tag)
                strUserCat = "H"
            End If

            If Len(txtstyle.Text) > 0 Then
                ' With an empty Tag the typed text becomes one literal with its quotes doubled, so
                ' O'Neil gives 'O''Neil'. Otherwise the Tag's prebuilt quoted list is used, so
                ' "'A','B'" gives Style in('A','B').
                WhString = WhString & " and  Style in(" & IIf(Trim(txtstyle.Tag) = "", "'" & Replace(Trim(txtstyle.Text), "'", "''") & "'", Trim(txtstyle.Tag)) & ")"
                strSty = "H"
            End If
            WhString = WhString & " and BuyerId in " & gblUserDet.strBuyerIds

            If Val(txtseason.Tag) > 0 Then
                WhString = WhString & " and  SeasonId = " & Val(txtseason.Tag)
                strGBuyerSea = "H"
            End If

            ' Only one status clause is added. RadConfirmBoth, or no button checked, leaves every
            ' status in.
            If RbtnPipeLine.Checked = True Then
                WhString = WhString & " and Status = 'P' "
            ElseIf RadNo.Checked = True Then
                WhString = WhString & " and Status = 'N' "
            ElseIf RadConfirmYes.Checked = True Then
                WhString = WhString & " and Status = 'Y' "
            ElseIf RadConfirmBoth.Checked = True Then
            End If
            ' Index 1 keeps approved costings and index 2 unapproved ones. Index 0 or no selection
            ' adds no clause.
            If ComboBoxStatus.SelectedIndex = 1 Then
                WhString += " And AppFlag = 'Y' "
            ElseIf ComboBoxStatus.SelectedIndex = 2 Then
                WhString += " And AppFlag = 'N' "
            End If

            If Val(txtcostno.Text) > 0 Then
                ' A number picked through the lookup has its internal ID in the Tag and filters
                ' H.CostNo. A typed number without a Tag filters the serial instead, so typing 45
                ' gives " and  H.CostSNo = 45".
                WhString = WhString & " and  H." & IIf(Val(txtcostno.Tag) > 0, "CostNo = " & Val(txtcostno.Tag), "CostSNo = " & Val(txtcostno.Text))
            End If

            ' Joins the header and the fabric view on CostNo. "1=1" lets WhString open with "and".
            ' Style 103 prints dates as dd/mm/yyyy, and ApprovedBy and AppDt stay empty when
            ' App_UserId is not above 0. Rows come out newest cost number first.
            StrCond = "Select CostSNo as CostNo,Convert(Varchar(10),CostDt,103) as CostDt,Merchant,Buyer,Style," & _
                "Fabric,Garment, Division,OrderNo,CostSize,TargetPrice_Buyer,ArrivedPrice_Buyer, " & _
                " ArrivedPrice_Factory,Curr,case When WithGSP='Y' then'Yes'Else'No'End as WithGSP," & _
                "Case When AppFlag='Y' then 'Yes' Else 'No'End as Approved,  " & _
                " Case When App_UserId>0 then  " & _
                " (Select UserName From tblUserMst where UserId=App_UserId)  " & _
                " Else  '' End as ApprovedBy, " & _
                "Case When App_UserId>0 then Convert(Varchar(10),AppDt,103) " & _
                " Else '' End as AppDt,P.Group1,P.Group2,P.Group3,P.Group4,P.FG1,P.FG2,P.FG3,P.FG4,P.BG1,P.BG2,P.BG3,P.BG4,P.CNFGroup,  TG1,TG2,TG3,TG4,PG1,PG2,PG3,PG4,H.Group1_FNTotal,H.Group2_FNTotal,H.Group3_FNTotal,H.Group4_FNTotal,H.ImageId from " & _
                " PreCostHdr as H,ViewCostingFabricListandPrice as P" & _
                " Where H.Costno=P.CostNo and 1=1 " & WhString & " Order by H.CostNo Desc"

            ' Index 1 sends the full SELECT to the web report. Any other index sends only the
            ' WHERE fragment to the stored-procedure path below.
            If cmbtype.SelectedIndex = 1 Then
                Web_CostingStatusReport(StrCond, StrType, StrGroupCat, strUserCat, strGBuyerSea, strSty, ChkSummary.Checked, ChkSelectAll.Checked)
                Exit Sub
            End If
            CostingStatusReport(WhString, strFirmCap, StrBuyerCap, StrSeasonCap, strStyleCap, _
                                strGarmentCap, StrDivisionCap, StrMerchendCap, StrCostNoCap, ChkSummary.Checked, ChkSelectAll.Checked, CheckBoxWithAmmend.Checked)
            Exit Sub
        Catch ex As Exception
            ' The full exception text, stack included, is shown instead of only its message.
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Enquiry Status Report")
        End Try
    End Sub

    Private Sub CostingStatusReport(ByVal StrCond As String, ByVal StrCompanyCap As String, ByVal StrBuyerCap As String, _
    ByVal StrSeasonCap As String, ByVal StrStyleCap As String, ByVal StrGarmentCap As String, ByVal StrDivisionCap As String, _
    ByVal StrMerchendCap As String, ByVal StrCostNoCap As String, ByVal BoolFaricWise As Boolean, ByVal WithBuyerPrice As Boolean, ByVal WithAmmend As Boolean)
        Dim ObjDs As New DataSet
        Dim paras(1) As Target.WovenServ.SqlParameter
        Dim Param1, Param2 As New Target.WovenServ.SqlParameter
        Dim objService As New WovenServ.WovenService
        Dim objXml As New System.Xml.XmlDataDocument

        Param1.ParameterName = "@StrCond"
        Param1.DbType = WovenServ.DbType.String
        If StrCond Is Nothing Then
            Param1.Value = ""
        Else
            Param1.Value = StrCond
        End If

        Param2.ParameterName = "@WithImage"
        Param2.DbType = WovenServ.DbType.Int32
        If CheckBoxImage.Checked = True Then
            Param2.Value = 1
        Else
            Param2.Value = 0
        End If


        paras(0) = Param1
        paras(1) = Param2

        ' Tables.Count is checked first, because reading Tables(0) from a dataset without tables
        ' would throw.
        ObjDs = objService.ReturnDatasetFromProcedure("CostingStatusReport", paras)

        If ObjDs.Tables.Count = 0 Then
            MessageBox.Show("Records Not Found", "Costing Status Report", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If ObjDs.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("Records Not Found", "Costing Status Report", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' ButtonPrint reads these twelve entries. Entry 0 selects the costing export, and entries
        ' 9 and 10 are passed to it in swapped order, so their positions here must not move.
        ReDim strHeader(11)
        strHeader(0) = "CostingStatusReport"
        strHeader(1) = StrCompanyCap
        strHeader(2) = StrBuyerCap
        strHeader(3) = StrSeasonCap
        strHeader(4) = StrStyleCap
        strHeader(5) = StrGarmentCap
        strHeader(6) = StrDivisionCap
        strHeader(7) = StrMerchendCap
        strHeader(8) = StrCostNoCap
        strHeader(9) = WithBuyerPrice
        strHeader(10) = BoolFaricWise
        strHeader(11) = WithAmmend
        ' DoEvents lets the waiting window paint before the long report build, and afterwards lets
        ' it close before control returns.
        Common.ShowProcessingWindow()
        Application.DoEvents()
        CostingStatusReport(ObjDs)
        Common.CloseProcessingWindow(My.Forms.PleaseWait)
        Application.DoEvents()
    End Sub
End Class
