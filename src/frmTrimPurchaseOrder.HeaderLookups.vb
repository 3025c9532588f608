' Header lookups for the trim purchase order form. Each lookup box (buyer, vendor, currency, unit,
' IPO/order, PO) opens a picker when the user presses F2 or Enter, or clicks its label, and the
' value picked is written back to the form. The picker's name goes into Text and its numeric id
' into Tag. Later filters read those ids back through Val(Tag), and clearing a box also clears its
' Tag. IPOHELP and OrderIdHelp build SQL condition fragments from the buyer, company, source, item
' type, form Tag and rows already in grdDetails, then hand off to RetrieveSpec to load the result.
Imports System.Data.SqlClient
Imports ADODB
Imports Microsoft.Office.Interop

Partial Public Class frmTrimPurchaseOrder
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Tints the box while it has focus; the LostFocus handler puts the background back to white.
    ''' </summary>
    Private Sub txtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.GotFocus
        txtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    ''' <summary>
    ''' Does nothing in combined mode. The current text is passed as the search seed. On confirm,
    ''' the buyer id kept in Tag later becomes the buyer filter in IPOHELP and OrderIdHelp. On
    ''' cancel, Text and Tag stay as they were.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim objGblSearch As clsGblSearch
        Dim BuyerInfo As New clsGblSearch.BuyerType
        With Me
            If .optCombined.Checked = False Then
                objGblSearch = New clsGblSearch
                BuyerInfo = objGblSearch.BuyerHelp(Trim(txtBuyer.Text), False, 0)
                If BuyerInfo.Ret = True Then
                    txtBuyer.Text = Trim(BuyerInfo.Buyer)
                    txtBuyer.Tag = Val(BuyerInfo.BuyerId)
                    If txtIpoNo.Enabled = True Then
                        txtIpoNo.Focus()
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        BuyerHelp()
    End Sub
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call BuyerHelp()
        End If

    End Sub
    ''' <summary>
    ''' Once the box is emptied, Tag is set to "", so Val(Tag) gives 0 and the buyer filter is
    ''' dropped from later lookups.
    ''' </summary>
    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Len(txtBuyer.Text) = 0 Then
            txtBuyer.Tag = ""
        End If
    End Sub
    Private Sub txtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.LostFocus
        txtBuyer.BackColor = System.Drawing.Color.White
        Call DisposeError()
    End Sub

    Private Sub txtVendor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.GotFocus
        txtVendor.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    ''' <summary>
    ''' Same pattern as BuyerHelp, but it searches the general account master and always runs,
    ''' whatever the mode.
    ''' </summary>
    Private Sub VendorHelp()
        Dim strCondition As String
        Dim objGblSearch As New clsGblSearch
        Dim VendorInfo As New clsGblSearch.GenMasterType
        ' strCondition is unassigned here, and VB concatenation treats Nothing as empty, so the
        ' condition passed is just " And AccType in ('T', 'P')".
        strCondition += " And AccType in ('T', 'P')"
        VendorInfo = objGblSearch.GeneralMaster(strCondition, "Vendor Help", Trim(txtVendor.Text))
        If VendorInfo.Ret = False Then Exit Sub
        txtVendor.Text = Trim(VendorInfo.AccName)
        txtVendor.Tag = Val(VendorInfo.AccId)
        If txtIpoNo.Enabled = True Then
            txtIpoNo.Focus()
        End If
    End Sub
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        VendorHelp()
    End Sub
    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call VendorHelp()
        End If
    End Sub
    ''' <summary>
    ''' Clears the vendor id as soon as the text becomes empty, so a stale id cannot outlive its
    ''' name.
    ''' </summary>
    Private Sub txtVendor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyUp
        If Len(txtVendor.Text) = 0 Then
            txtVendor.Tag = ""
        End If
    End Sub
    Private Sub txtVendor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.LostFocus
        Call DisposeError()
        txtVendor.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    ''' <summary>
    ''' Does nothing while OpType is empty.
    ''' </summary>
    Private Sub currencyHelp()
        Dim objGblSearch As Object
        Dim CurrencyInfo As clsGblSearch.CountryType
        If OpType = "" Then Exit Sub
        objGblSearch = New clsGblSearch
        CurrencyInfo = objGblSearch.CountryMaster("", "Currency Help", Trim(txtCurr.Text), 2)
        If CurrencyInfo.Ret = False Then Exit Sub
        txtCurr.Text = Trim(CurrencyInfo.Currency)
        txtCurr.Tag = Val(CurrencyInfo.CountryId)
        ' A Local source forces the exchange rate to 0. Otherwise the picked rate is formatted to
        ' two decimals, so 83.456 is shown as "83.46".
        If cboSource.Text = "Local" Then
            txtExRate.Text = 0
        Else
            txtExRate.Text = Format(Val(CurrencyInfo.dblExchange), "#0.00")
        End If
        txtOrderNo.Focus()
    End Sub
    Private Sub txtCurr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurr.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call currencyHelp()
        End If
    End Sub
    Private Sub txtCurr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurr.LostFocus
        txtCurr.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        currencyHelp()
    End Sub
    Private Sub txtUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnit.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then PurUnitHelp()
    End Sub
    Private Sub txtUnit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnit.LostFocus
        txtUnit.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        Call DisposeError()
    End Sub
    Private Sub txtUnit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnit.GotFocus
        txtUnit.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    ''' <summary>
    ''' Stores the unit's type on lblGoods.Tag and its type id on txtUnit.Tag, then passes both to
    ''' RetrieveSup. Nothing changes on cancel.
    ''' </summary>
    Private Sub PurUnitHelp()
        Dim objGblSearch As New clsGblSearch
        Dim PurUnitInfo As New clsGblSearch.FabPurUnitType
        PurUnitInfo = objGblSearch.FabPurUnit(Trim(txtUnit.Text))
        If PurUnitInfo.Ret = True Then
            txtUnit.Text = Trim(PurUnitInfo.UnitName)
            lblGoods.Tag = Trim(PurUnitInfo.Type)
            txtUnit.Tag = Val(PurUnitInfo.TypeId)
            Call RetrieveSup(Val(txtUnit.Tag), lblGoods.Tag)
        End If
    End Sub
    Private Sub lblGoods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGoods.Click
        PurUnitHelp()
    End Sub
    ''' <summary>
    ''' Acts as a toggle. If a company is set (nonzero Tag), a click resets the label to "For All
    ''' Companies" with an empty Tag. OrderIdHelp then refuses to run until a company is picked
    ''' again. With no company set, the click opens the company picker.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        With Me
            If Val(lblCompany.Tag) <> 0 Then
                lblCompany.Text = ""
                lblCompany.Tag = ""
                lblCompany.Text = "For All Companies"
            Else
                CompanyHelp()
            End If
        End With
    End Sub
    Private Sub CompanyHelp()
        Dim objGblSearch As New clsGblSearch
        Dim CompanyInfo As New clsGblSearch.CompanyType
        CompanyInfo = objGblSearch.CompanyHelp("")
        If CompanyInfo.Ret = True Then
            lblCompany.Text = Trim(CompanyInfo.Company)
            lblCompany.Tag = Val(CompanyInfo.CompanyId)
        End If
    End Sub
    ''' <summary>
    ''' Combined mode searches distinct IPOs; every other mode searches single orders.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        If OpType = "" Then Exit Sub
        If optCombined.Checked = True Then
            IPOHELP()
        Else
            OrderIdHelp()
        End If
    End Sub
    Private Sub txtIpoNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpoNo.LostFocus
        Call DisposeError()
        txtIpoNo.BackColor = System.Drawing.Color.White
    End Sub
    Private Sub txtIpoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If optCombined.Checked = True Then
                Call IPOHELP()
            Else
                OrderIdHelp()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the condition with the aliases Q, C, S, H and M, which the DistIPO query must supply.
    ''' The budget flags are added only when a company is set and its BudgetApp parameter is "Y".
    ''' </summary>
    Private Sub IPOHELP()
        Dim objGblSearch As New clsGblSearch
        Dim strCondition As String, strRefNo As String, strFilter As String
        Dim IPONOInfo As New clsGblSearch.IPONO
        With Me
            If Val(txtBuyer.Tag) <> 0 Then
                strCondition += " And Q.BuyerID=" & Val(txtBuyer.Tag)
            End If
            If Val(lblCompany.Tag) > 0 Then
                strCondition += " And C.CompanyID=" & Val(lblCompany.Tag)
                strBudgetApp = gblParameterValue("BudgetApp", Val(lblCompany.Tag))
                If Trim(strBudgetApp) = "Y" Then
                    strCondition += " and Q.BudgetFlag='Y'"
                    strCondition += " and S.BudgetFlag='Y'"
                End If
            End If
            strCondition = strCondition & " And TrimSpec='Y'"
            ' Regular mode keeps only specs with an unordered balance. For example, Estimate 100
            ' with Ordered 100 gives 0, so that spec is excluded.
            If .optRegular.Checked = True Then
                strCondition = strCondition & " And S.Estimate - S.Ordered > 0 "
            End If
            If .optCombined.Checked = True Then
                ' Leaves out spNo values already listed in grid column 4. Rows tagged 12 and 15
                ' add " And spNo Not in ( 12,15) ".
                strRefNo = RefNoString()
                If Len(Trim(strRefNo)) <> 0 Then
                    strFilter = " And spNo Not in ( " & strRefNo & ") "
                    strCondition += strFilter
                End If
            End If

            If cboSource.Text = "Local" Then
                strCondition += " And S.Source = 'Local'"
            ElseIf cboSource.Text = "Imported" Then
                strCondition += " And S.Source in ('Import','Buyer')"
            End If
            If cboItemType.Text = "Trims" Then
                strCondition += " And S.Type = 'T'"
            ElseIf cboItemType.Text = "Packing" Then
                strCondition += " And S.Type = 'P'"
            ElseIf cboItemType.Text = "Both" Then
                strCondition += " And S.Type in ('P', 'T')"
            End If
            ' A form Tag of "SPROCESS" switches the lookup to process specs. Any other Tag selects
            ' non-process specs.
            If .Tag = "SPROCESS" Then
                strCondition += " And S.Process='Y'"
            Else
                strCondition += " And S.Process='N'"
            End If
            strCondition += " And H.OrderType<>'J'"
            If Val(txtItem.Tag) > 0 Then
                strCondition = strCondition + " and M.TypeId=" & Val(txtItem.Tag)
            End If

            ' The already-listed IPO ids also go to DistIPO. On confirm, RetrieveSpec gets order
            ' id 0 and the same spNo filter, which is empty unless combined mode already has rows.
            IPONOInfo = objGblSearch.DistIPO(Trim(txtIpoNo.Text), GetIPONO(), strCondition, "Rep", 1, False)
            If IPONOInfo.Ret = True Then
                txtIpoNo.Text = Val(IPONOInfo.Ipono)
                lblCompany.Text = Trim(IPONOInfo.Company)
                lblCompany.Tag = Val(IPONOInfo.CompanyID)
                .GRPOrder.Visible = True
                RetrieveSpec(0, strFilter)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Joins the nonzero column-4 cell tags of grdDetails with commas, so tags 7, 0 and 9 give
    ''' "7,9". If no row has a tag, the function value stays Nothing.
    ''' </summary>
    Private Function GetIPONO() As String
        Dim tmp As String, i As Integer

        With Me.grdDetails
            For i = 1 To .MaxRows
                .Row = i
                .Col = 4
                If Val(.CellTag) <> 0 Then tmp = tmp & Val(.CellTag) & ","
            Next
        End With
        ' Drops the trailing comma left by the loop.
        If Trim(tmp) <> "" Then GetIPONO = Microsoft.VisualBasic.Left(Trim(tmp), Len(tmp) - 1)
        Return GetIPONO
    End Function
    ''' <summary>
    ''' Same as GetIPONO but reads column 3 of grdDetails.
    ''' </summary>
    Private Function GetOrderID() As String
        Dim tmp As String, i As Integer

        With Me.grdDetails
            For i = 1 To .MaxRows
                .Row = i
                .Col = 3
                If Val(.CellTag) <> 0 Then tmp = tmp & Val(.CellTag) & ","
            Next
        End With
        If Trim(tmp) <> "" Then GetOrderID = Microsoft.VisualBasic.Left(Trim(tmp), Len(tmp) - 1)
        Return GetOrderID

    End Function

    ''' <summary>
    ''' Takes only rows whose column 1 text is a nonzero number. For each, it adds the column 5 cell
    ''' tag, even when that tag is 0.
    ''' </summary>
    Private Function GetTrimId(ByVal grd As AxFPSpread.AxvaSpread) As String
        Dim tmp As String, i As Integer

        With grd
            For i = 1 To .MaxRows
                .Row = i
                .Col = 1
                If Val(.Text) <> 0 Then
                    .Col = 5
                    tmp = tmp & Val(.CellTag) & ","
                End If
            Next
        End With
        If Trim(tmp) <> "" Then GetTrimId = Microsoft.VisualBasic.Left(Trim(tmp), Len(tmp) - 1)
        Return GetTrimId

    End Function
    ''' <summary>
    ''' Builds the same comma list from column 4 as GetIPONO. Both IPOHELP and OrderIdHelp use it
    ''' for their spNo exclusion.
    ''' </summary>
    Private Function RefNoString() As String
        Dim i As Long
        With grdDetails
            For i = 1 To .MaxRows
                .Row = CInt(i)
                .Col = 4
                If Val(.CellTag) <> 0 Then
                    RefNoString += Val(.CellTag) & ","
                End If
            Next i
        End With
        If Len(Trim(RefNoString)) <> 0 Then
            RefNoString = Microsoft.VisualBasic.Left(RefNoString, Len(RefNoString) - 1)
        End If
    End Function

    ''' <summary>
    ''' A company is required. Outside combined mode the lookup is skipped once an order id is
    ''' already held in txtOrderNo.Tag. The column names filtered on are those of TrimOrderIdView.
    ''' </summary>
    Public Function OrderIdHelp()
        Dim strCondition As String, strRefNo As String, strFilter As String
        If Val(lblCompany.Tag) = 0 Then
            MsgBox("Please Select the Company", MsgBoxStyle.Critical, Me.Text)
            lblCompany.Focus()
            Exit Function
        End If
        If optCombined.Checked = False Then
            If Val(txtOrderNo.Tag) <> 0 Then Exit Function
        End If
        If Val(lblCompany.Tag) <> 0 Then
            strCondition = " And CompanyId = " & Val(lblCompany.Tag)
        End If
        If Val(txtBuyer.Tag) <> 0 Then
            strCondition += " And BuyerId = " & Val(txtBuyer.Tag)
        End If
        If optRegular.Checked = True Then
            strCondition += " And Balance > 0 "
        End If
        If cboSource.Text = "Local" Then
            strCondition += " And Source = 'Local'"
        ElseIf cboSource.Text = "Imported" Then
            strCondition += " And Source in('Import','Buyer')"
        End If
        ' Any item type other than Trims or Packing, including a blank one, searches both types.
        If cboItemType.Text = "Trims" Then
            strCondition += " And Type = 'T'"
        ElseIf cboItemType.Text = "Packing" Then
            strCondition += " And Type = 'P'"
        Else
            strCondition += " And Type in ('P', 'T')"
        End If
        If Val(txtItem.Tag) > 0 Then
            strCondition = strCondition + " and TypeId=" & Val(txtItem.Tag)
        End If
        strBudgetApp = gblParameterValue("BudgetApp", Val(lblCompany.Tag))
        If Trim(strBudgetApp) = "Y" Then
            strCondition += " And OrderBudget='Y'"
            strCondition += " And SpecBudget='Y'"
        End If
        If optCombined.Checked = True Then
            strRefNo = RefNoString()
            If Len(Trim(strRefNo)) <> 0 Then
                strFilter = " And spNo Not in ( " & strRefNo & ") "
                strCondition += strFilter
            End If
        End If
        If Me.Tag = "SPROCESS" Then
            strCondition += " And Process='Y'"
        Else
            strCondition += " And Process='N'"
        End If
        strCondition += " and OrderType<>'J'"
        ' Column metadata for the help grid. Each array holds COLSTOCK entries, and the slots
        ' COLSIZE and COLITSTYLE carry Curr and CountryID. A width of 0 hides the id columns while
        ' their values still come back in the row.
        ReDim StrColName(COLSTOCK - 1), StrColCap(COLSTOCK - 1), StrColWidth(COLSTOCK - 1)
        StrColName(0) = "Ipono" : StrColName(1) = "Orderno" : StrColName(2) = "Style" : StrColName(3) = "ArtNo" : StrColName(4) = "Buyer" : StrColName(5) = "Company" : StrColName(6) = "CompanyID" : StrColName(7) = "OrderId" : StrColName(8) = "BuyerID" : StrColName(9) = "Country" : StrColName(COLSIZE) = "Curr" : StrColName(COLITSTYLE) = "CountryID"
        StrColCap(0) = "Ipono" : StrColCap(1) = "Orderno" : StrColCap(2) = "Style" : StrColCap(3) = "Article. No" : StrColCap(4) = "Buyer" : StrColCap(5) = "Company" : StrColCap(6) = "Company Id" : StrColCap(7) = "Orderid" : StrColCap(8) = "BuyerID" : StrColCap(9) = "Country" : StrColCap(COLSIZE) = "Curr" : StrColCap(COLITSTYLE) = "CountryID"
        StrColWidth(0) = 60 : StrColWidth(1) = 60 : StrColWidth(2) = 60 : StrColWidth(3) = 80 : StrColWidth(4) = 80 : StrColWidth(5) = 80 : StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(COLSIZE) = 0 : StrColWidth(COLITSTYLE) = 0
        ' HelpQry is set here before frmHelp is populated, and the chosen row is read back
        ' afterwards from HelpDT.
        HelpQry = " Select Distinct IpoNo, OrderNo, Style, ArtNo, Buyer, Company, CompanyId,  OrderId, BuyerId,  Country, Curr,  CountryId From TrimOrderIdView " & _
        " Where IpoNo <> 0 " & strCondition & " Order By IpoNo Desc "

        Dim FormHelp As New frmHelp
        ' The dialog is shown only when PopulateControls returns True, but HelpDT is read in
        ' either case.
        If FormHelp.PopulateControls(0, "IPO Selection", 1, Trim(txtIpoNo.Text), True) = True Then FormHelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                txtIpoNo.Text = Val(HelpDT.Rows(0)("IpoNo"))
                txtOrderNo.Text = Trim(HelpDT.Rows(0)("OrderNo"))
                ' Style and article are shown together, so "S12" and "A7" become "S12/A7".
                txtStyle.Text = Trim(HelpDT.Rows(0)("Style")) & "/" & Trim(HelpDT.Rows(0)("ArtNo"))
                txtOrderNo.Tag = Val(HelpDT.Rows(0)("OrderId"))
                lblCompany.Text = Trim(HelpDT.Rows(0)("Company"))
                lblCompany.Tag = Trim(HelpDT.Rows(0)("CompanyId"))
                ' The buyer is copied from the chosen row only when OptFabric is checked.
                If OptFabric.Checked = True Then
                    txtBuyer.Text = Trim(HelpDT.Rows(0)("Buyer"))
                    txtBuyer.Tag = Val(HelpDT.Rows(0)("BuyerId"))
                End If

                ' Loads specs for the chosen order id, passing the spNo exclusion built above.
                RetrieveSpec(Val(txtOrderNo.Tag), Trim(strFilter))
            End If
        Catch ex As Exception
            ' Any failure while reading the chosen row is shown as the full exception text.
            MsgBox(ex.ToString)
        End Try
    End Function


    ''' <summary>
    ''' F2 or Enter here, or a click on Label7, opens TrimPOHelp.
    ''' </summary>
    Private Sub txtPoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            TrimPOHelp()
        End If
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click
        TrimPOHelp()
    End Sub

End Class
