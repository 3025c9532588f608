' Maintains the purchase form's tax grid (grdTaxDtl) and its totals, plus supplier, bank, unit and
' company lookups, print settings and Enter-key navigation. LoadDeFaultTax fills the grid from the
' web service's tax list. Help lookups, grid changes, the select-all box and edits to txtTotAmt
' all lead into Calculate_TaxTotal, which rewrites the computed cells and the tax, discount and
' net text boxes. These methods share one column layout: 1 is the selection flag, 2 the kind
' (discount, excise or tax), 3 the tax name, 4 the percentage, 5 the amount, 6 the sub tax name, 7
' the surcharge percentage and 8 the surcharge amount. Supplier and unit lookups end in
' RetrieveSup, which writes a one-line address into txtSupp.
Option Strict Off
Option Explicit On

Partial Public Class frmOthPurchase
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads every tax returned by the service into the tax grid, one grid row per table row, all
    ''' unselected.
    ''' </summary>
    Private Sub LoadDeFaultTax()
        Dim oDs As New DataSet
        Dim intActRow As Integer

        ' If the service call or the parse throws, the exception is swallowed and oDs stays the
        ' new empty DataSet, so the Tables.Count check below ends the method with the grid
        ' unchanged.
        Try
            Dim pServ As New WovenServ.WovenService
            Dim strSql As Object
            strSql = pServ.GetAllTaxDet.OuterXml
            oDs = GetDataSet(strSql, String.Empty)
        Catch ex As Exception

        End Try

        ' Any error flag, a missing table or an empty table leaves the grid as it was.
        If oDs.HasErrors Then Exit Sub
        If oDs.Tables.Count = 0 Then Exit Sub

        If oDs.Tables(0).HasErrors Then Exit Sub

        If oDs.Tables(0).Rows.Count = 0 Then Exit Sub

        With grdTaxDtl
            ' The tax tab (index 1) is made current while the grid is filled, and tab 0 is
            ' selected again at the end.
            grdTaxDtl.Focus()
            TabControl1.SelectedIndex = 1
            ' Grid rows are 1-based while DataTable rows are 0-based, so this separate counter
            ' starts at 1 and row k of the table lands on grid row k+1.
            intActRow = 1

            ' The grid is sized to the loaded rows plus ColRemarks more rows. Any rows that were
            ' already there beyond the new count are dropped.
            .MaxRows = oDs.Tables(0).Rows.Count + ColRemarks
            Dim lngCtr As Long
            For lngCtr = 0 To oDs.Tables(0).Rows.Count - 1
                .Row = intActRow
                .Col = 1
                ' Column 1 is set to 0, so each loaded tax starts unselected and adds nothing
                ' until it is ticked.
                .Text = 0
                .Row = intActRow
                .Col = 3
                .Text = Trim(oDs.Tables(0).Rows(lngCtr)("TaxName"))

                .Row = intActRow
                .Col = 6
                .Text = Trim(oDs.Tables(0).Rows(lngCtr)("SubTaxName"))

                .Row = intActRow
                .Col = 4
                ' The tax percentage goes to column 4 and the surcharge percentage to column 7.
                ' Both pass through GetNumber with 2.
                .Text = GetNumber(oDs.Tables(0).Rows(lngCtr)("TaxPer"), 2)

                .Row = intActRow
                .Col = 7
                .Text = GetNumber(oDs.Tables(0).Rows(lngCtr)("SurPer"), 2)

                intActRow = intActRow + 1
            Next
            ' The select-all box is cleared to match the freshly unselected rows.
            chkSelectAll.Checked = False

            TabControl1.SelectedIndex = 0

        End With

    End Sub

    ''' <summary>
    ''' F12 in the tax grid opens the tax search for the active row.
    ''' </summary>
    Private Sub grdTaxDtl_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdTaxDtl.KeyDownEvent
        With grdDetails
            If e.keyCode = System.Windows.Forms.Keys.F12 Then Call GridTaxHelp(Val(grdTaxDtl.ActiveRow))
        End With
    End Sub

    ''' <summary>
    ''' Opens the tax master search seeded with the row's current name in column 3. When a tax is
    ''' picked, the row is filled from it and the totals are recomputed. When the search is
    ''' cancelled, the row is left untouched.
    ''' </summary>
    Private Sub GridTaxHelp(ByVal lngActRow As Long)
        Dim objHelp As New clsGblSearch
        With grdTaxDtl
            .Row = lngActRow
            .Col = 3
            Dim Tax As clsGblSearch.TaxType
            Tax = objHelp.TaxMaster(Trim(.Text))
            If Tax.Ret Then
                .Row = lngActRow
                .Col = 3
                .Text = Trim(Tax.TaxName)
                .Col = 4
                .Text = Trim(Tax.taxPer)
                ' The sub tax and surcharge cells are written only for sub-type "Y". Otherwise
                ' columns 6 to 8 are cleared so no earlier surcharge counts in the recalculation.
                If Tax.SubType = "Y" Then
                    .Col = 6
                    .Text = Trim(Tax.SubTaxName)
                    .Col = 7
                    .Text = Trim(Tax.SurCharge)
                Else
                    .Col = 6
                    .Text = ""
                    .Col = 7
                    .Text = ""
                    .Col = 8
                    .Text = ""
                End If
                ' Recalculation runs only after a pick, because the percentage cells have just
                ' changed.
                Call Calculate_TaxTotal()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Every cell change in the tax grid recomputes all totals.
    ''' </summary>
    Private Sub grdTaxDtl_Change(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdTaxDtl.Change
        Call Calculate_TaxTotal()
    End Sub

    ''' <summary>
    ''' Recomputes column 5 amounts, column 8 surcharge amounts and the form totals in three passes
    ''' over every grid row, using txtTotAmt as the base amount. Example with base 1000: a 10%
    ''' discount gives 100; a 5% excise gives (1000-100)*5/100 = 45; a 12% tax gives
    ''' (1000-100+45)*12/100 = 113.4; a 2% surcharge on that tax gives 2.268. txtTaxAmt becomes 45 +
    ''' 113.4 + 2.268 = 160.668, and txtDisAmt becomes 100.
    ''' </summary>
    Private Sub Calculate_TaxTotal()
        Dim dblIncomeRate As Double
        Dim dblTaxPer As Double
        Dim dblTaxAmt As Double
        Dim dblSurPer As Double
        Dim ldblNewAmt As Double
        Dim ldblTotal As Double
        Dim ldblDiscount As Double
        Dim dblExcise As Double
        Dim dblDisAmt As Double
        Dim lngCtr As Long
        Dim lngRow As Long

        ldblTotal = 0
        ldblDiscount = 0

        dblExcise = 0

        ldblNewAmt = Val(txtTotAmt.Text)
        With grdTaxDtl
            .Row = .ActiveRow
            .Col = 2
            ' If the active row has no kind chosen, its combo in column 2 is set to the first
            ' entry.
            If Trim(.Text) = "" Then .TypeComboBoxCurSel = 0

            'to calculate the discount excise before calculating tax
            For lngCtr = 1 To .MaxRows
                .Row = lngCtr
                .Col = 1
                If Val(.Value) <> 0 Then ' selected 
                    .Col = 4
                    dblTaxPer = Val(.Text)
                    .Col = 2
                    If LCase(Trim(.Text)) = "discount" Then
                        .Col = 5
                        If dblTaxPer <> 0.0 Then .Text = GetNumber((Val(ldblNewAmt) * Val(dblTaxPer)) / 100, 3)
                        ldblDiscount = ldblDiscount + Val(.Text)
                    End If
                End If
            Next

            ' Second pass: excise is charged on the base minus the total discount. The sum is kept
            ' for the tax pass.
            For lngCtr = 1 To .MaxRows
                .Row = lngCtr
                .Col = 1
                If Val(.Value) <> 0 Then ' selected 
                    .Col = 4
                    dblTaxPer = Val(.Text)
                    .Col = 2
                    If LCase(Trim(.Text)) = "excise" Then
                        .Col = 5
                        If dblTaxPer <> 0.0 Then .Text = GetNumber((Val(ldblNewAmt - ldblDiscount) * Val(dblTaxPer)) / 100, 3)
                        dblExcise = dblExcise + Val(.Text)
                    End If
                End If
            Next

            ' Third pass: rewrites each selected row's amount from its percentage and adds up the
            ' totals. Tax is charged on the base minus discount plus excise, so it relies on both
            ' earlier sums.
            For lngRow = 1 To .MaxRows
                .Row = lngRow
                .Col = 1
                If Val(.Value) <> 0 Then ' selected 
                    .Col = 4
                    dblTaxPer = Val(.Text)
                    ' When the percentage is 0, column 5 is not overwritten, so a typed amount is
                    ' kept for any kind of row.
                    If Val(dblTaxPer) <> 0.0 Then
                        .Col = 2
                        If LCase(Trim(.Text)) = "discount" Then
                            .Col = 5
                            .Text = GetNumber((Val(ldblNewAmt) * Val(dblTaxPer)) / 100, 3)

                        ElseIf LCase(Trim(.Text)) = "excise" Then
                            .Col = 5
                            .Text = GetNumber((Val(ldblNewAmt - ldblDiscount) * Val(dblTaxPer)) / 100, 3)

                        ElseIf LCase(Trim(.Text)) = "tax" Then
                            .Col = 5
                            .Text = GetNumber((Val(ldblNewAmt - ldblDiscount + dblExcise) * Val(dblTaxPer)) / 100, 3)
                        End If
                    End If

                    .Col = 5
                    dblIncomeRate = Val(.Text)
                    .Col = 7
                    dblSurPer = Val(.Text)
                    ' The surcharge is the row amount times column 7 divided by 100. With a 0
                    ' surcharge percentage, column 8 keeps whatever it already holds and is still
                    ' added.
                    If Val(dblSurPer) <> 0.0 Then
                        .Col = 8
                        .Text = GetNumber((Val(dblIncomeRate) * Val(dblSurPer)) / 100, 3)
                    End If
                    .Col = 8
                    dblTaxAmt = Val(.Text)
                    .Col = 2
                    ' Discount rows go to the discount total and every other kind goes to the tax
                    ' total, each with its surcharge amount included.
                    If LCase(Trim(.Text)) = "discount" Then
                        dblDisAmt += Val(dblIncomeRate) + Val(dblTaxAmt)
                    Else
                        ldblTotal += Val(dblIncomeRate) + Val(dblTaxAmt)
                    End If
                End If
            Next
        End With

        txtTaxAmt.Text = GetNumber(ldblTotal, 3)
        txtDisAmt.Text = Format(Val(dblDisAmt), "#0.0000")
        ' The net amount is txtTotamt1 plus tax minus discount. It is written to three boxes;
        ' txtTotAmt is the base only for the row percentages.
        txtnetAmt.Text = Format((Val(txtTotamt1.Text) + Val(txtTaxAmt.Text) - Val(txtDisAmt.Text)), "#0.0000")
        txtNetAmt1.Text = Format((Val(txtTotamt1.Text) + Val(txtTaxAmt.Text) - Val(txtDisAmt.Text)), "#0.0000")
        txtActNetAmt.Text = Format((Val(txtTotamt1.Text) + Val(txtTaxAmt.Text) - Val(txtDisAmt.Text)), "#0.0000")
    End Sub

    ''' <summary>
    ''' Editing the base amount recomputes every row and total.
    ''' </summary>
    Private Sub txtTotAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotAmt.TextChanged
        Call Calculate_TaxTotal()
    End Sub

    Private Sub cboPlus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPlus.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Changes to the plus-charge combo, the plus text box and txtOtherInst all recompute through
    ''' CalcTotal.
    ''' </summary>
    Private Sub cboPlus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPlus.TextChanged
        Call CalcTotal()
    End Sub

    Private Sub txtPlus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlus.TextChanged
        Call CalcTotal()
    End Sub

    ''' <summary>
    ''' Ticks or unticks column 1 only on rows whose tax name in column 3 is filled, so blank rows
    ''' stay unselected. Totals are recomputed once, after the loop.
    ''' </summary>
    Private Sub chkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        Dim intCtr As Integer
        With grdTaxDtl
            For intCtr = 1 To .MaxRows
                .Row = intCtr
                .Col = 3
                If Len(.Text) <> 0 Then
                    .Row = intCtr
                    .Col = 1
                    If chkSelectAll.Checked = True Then
                        .Text = Val(1)
                    Else
                        .Text = Val(0)
                    End If
                End If
            Next
            Call Calculate_TaxTotal()
        End With
    End Sub

    ''' <summary>
    ''' When column 1 is active, a key release blanks that row's selection flag and clears its cell
    ''' tag.
    ''' </summary>
    Private Sub grdTaxDtl_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent)
        With grdTaxDtl
            Select Case .ActiveCol
                Case 1  'For Back Space  
                    .Row = .ActiveRow
                    .Col = 1
                    .Text = ""
                    .CellTag = ""
                    Exit Sub
            End Select
        End With
    End Sub

    Private Sub txtOtherInst_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOtherInst.TextChanged
        Call CalcTotal()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Adds one empty row to the tax grid for a manually entered tax.
        grdTaxDtl.MaxRows = grdTaxDtl.MaxRows + 1
    End Sub

    ''' <summary>
    ''' Handles a key release in the item grid. Emptying column 2 or 3 clears that cell's tag, so
    ''' the tag no longer matches text that is gone. In columns 1, 5 or 7 on a row whose column 1 is
    ''' 1, column 8 becomes column 7 times column 5 (3 and 12.5 give "37.5000"). The method then
    ''' exits without CalcTotal and without forwarding the key.
    ''' </summary>
    Private Sub grdDetails_KeyUpEvent1(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdDetails.KeyUpEvent
        Dim dblTaxPer As Double
        Dim dblTaxAmt As Double
        Dim dblSurAmt As Double
        Dim dblActNet As Double
        Dim dblItemRate As Double
        Dim dblNewRate As Double
        Dim dblDisAmt As Double
        Dim dblSurTaxPer As Double
        Dim dblSurTaxAmt As Double
        Dim intCtr As Integer

        With grdDetails
            Select Case .ActiveCol
                Case 2  'For Back Space  
                    .Row = .ActiveRow
                    .Col = 2
                    If Len(.Text) = 0 Then .CellTag = ""
                Case 3  'For Back Space  
                    .Row = .ActiveRow
                    .Col = 3
                    If Len(.Text) = 0 Then .CellTag = ""
                Case 1, 5, 7
                    dblSurTaxPer = 1
                    .Row = .ActiveRow
                    .Col = 1
                    If Val(.Text) = 1 Then
                        .Col = 7
                        dblSurTaxPer = Val(.Text)
                        .Col = 5
                        dblItemRate = Val(.Text)
                        .Col = 8
                        .Text = Format(Val(dblSurTaxPer * dblItemRate), "#0.0000")
                        Exit Sub
                    End If
            End Select
        End With

        ' In every other case the totals are recomputed and the key code is passed on to
        ' frmTrimGenPurchase_KeyDown as a new KeyEventArgs.
        CalcTotal()

        '------------------ key Trap check condition------------------

        Dim Kea As New KeyEventArgs(e.keyCode)
        frmTrimGenPurchase_KeyDown(sender, Kea)
    End Sub

    ''' <summary>
    ''' Applies the same cell rules as the item grid's key-up handler, but it never forwards a key.
    ''' It runs on clicks and edit changes.
    ''' </summary>
    Private Sub GridEdit()
        Dim dblTaxPer As Double
        Dim dblTaxAmt As Double
        Dim dblSurAmt As Double
        Dim dblActNet As Double
        Dim dblItemRate As Double
        Dim dblNewRate As Double
        Dim dblDisAmt As Double
        Dim dblSurTaxPer As Double
        Dim dblSurTaxAmt As Double
        Dim intCtr As Integer

        With grdDetails
            Select Case .ActiveCol
                Case 2  'For Back Space  
                    .Row = .ActiveRow
                    .Col = 2
                    If Len(.Text) = 0 Then .CellTag = ""
                Case 3  'For Back Space  
                    .Row = .ActiveRow
                    .Col = 3
                    If Len(.Text) = 0 Then .CellTag = ""
                Case 1, 5, 7
                    dblSurTaxPer = 1
                    .Row = .ActiveRow
                    .Col = 1
                    If Val(.Text) = 1 Then
                        .Col = 7
                        dblSurTaxPer = Val(.Text)
                        .Col = 5
                        dblItemRate = Val(.Text)
                        .Col = 8
                        .Text = Format(Val(dblSurTaxPer * dblItemRate), "#0.0000")
                        Exit Sub
                    End If
            End Select
        End With

        CalcTotal()
    End Sub

    Private Sub grdDetails_ClickEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ClickEvent) Handles grdDetails.ClickEvent
        GridEdit()
    End Sub

    Private Sub grdDetails_EditChange(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles grdDetails.EditChange
        GridEdit()
    End Sub

    ''' <summary>
    ''' Works as a toggle: a non-zero tag (a chosen company) resets the label to all companies, and
    ''' a zero or empty tag opens the company search.
    ''' </summary>
    Private Sub lblCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCompany.LinkClicked
        If Val(lblCompany.Tag) <> 0 Then
            lblCompany.Text = ""
            lblCompany.Tag = ""
            lblCompany.Text = "For All Companies"
        Else
            Call CompanyHelp()
        End If
    End Sub

    ''' <summary>
    ''' The chosen company id is stored in the label's Tag, and the next click on the label uses
    ''' that tag to reset the selection.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim CompInt As clsGblSearch.CompanyType
        Dim objHelp As New clsGblSearch
        CompInt = Nothing
        CompInt = objHelp.CompanyHelp("")
        If CompInt.Ret = True Then
            lblCompany.Text = Trim(CompInt.Company)
            lblCompany.Tag = Val(CompInt.CompanyId)
        End If
    End Sub

    Private Sub txtUnit_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnit.KeyUp
        ' Clearing the unit text also clears its stored id, so the tag never names a unit that is
        ' no longer shown.
        If Len(txtUnit.Text) = 0 Then txtUnit.Tag = ""
    End Sub
    ''' <summary>
    ''' Saves the print settings with SaveSetting under application "TrimPurchase", section "Other".
    ''' The print mode is "D" or "W", the top margin is stored as a number, and the pre-printed flag
    ''' is "True" or "False". GetRegistry reads back these same keys.
    ''' </summary>
    Private Sub SaveRegistry()
        If RdBtnDOS.Checked = True Then
            SaveSetting("TrimPurchase", "Other", "Print", "D")
        Else
            SaveSetting("TrimPurchase", "Other", "Print", "W")
        End If
        SaveSetting("TrimPurchase", "Other", "TopMargin", Val(TxtTopMargin.Text).ToString)
        If ChkPrePrinted.Checked = True Then
            SaveSetting("TrimPurchase", "Other", "PrePrint", "True")
        Else
            SaveSetting("TrimPurchase", "Other", "PrePrint", "False")
        End If
    End Sub

    ''' <summary>
    ''' Restores the print settings. When nothing has been saved, the defaults are pre-printed on,
    ''' HTML mode ("W") and a top margin of 6.
    ''' </summary>
    Private Sub GetRegistry()
        If Trim(GetSetting("TrimPurchase", "Other", "PrePrint", "True")) = "True" Then
            ChkPrePrinted.Checked = True
        Else
            ChkPrePrinted.Checked = False
        End If
        If Trim(GetSetting("TrimPurchase", "Other", "Print", "W")) = "D" Then
            RdBtnDOS.Checked = True
        Else
            RdBtnHTML.Checked = True
        End If
        TxtTopMargin.Text = Val(GetSetting("TrimPurchase", "Other", "TopMargin", "6"))
    End Sub
    ''' <summary>
    ''' In DOS mode the pre-printed box is enabled, and the top margin can be edited only while
    ''' pre-printed is off.
    ''' </summary>
    Private Sub RdBtnDOS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdBtnDOS.CheckedChanged
        If RdBtnDOS.Checked = True Then
            TxtTopMargin.Enabled = Not ChkPrePrinted.Checked
            ChkPrePrinted.Enabled = True
            TxtTopMargin.Focus()
        End If
    End Sub

    ''' <summary>
    ''' HTML mode turns off both the margin and the pre-printed box.
    ''' </summary>
    Private Sub RdBtnHTML_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdBtnHTML.CheckedChanged
        If RdBtnHTML.Checked = True Then
            TxtTopMargin.Enabled = False
            ChkPrePrinted.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A pre-printed form disables the margin box. Unticking it enables the margin box and moves
    ''' focus there.
    ''' </summary>
    Private Sub ChkPrePrinted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrePrinted.CheckedChanged
        If ChkPrePrinted.Checked = True Then
            TxtTopMargin.Enabled = False
        Else
            TxtTopMargin.Enabled = True
            TxtTopMargin.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus along a fixed order: payment to port of origin, exchange rate to days, and
    ''' days to transport.
    ''' </summary>
    Private Sub cboPayment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPayment.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPortOrigin.Focus()
        End If
    End Sub

    Private Sub txtExRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtExRate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDays.Focus()
        End If
    End Sub

    Private Sub txtDays_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDays.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboTransport.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the general master search limited to account type 'B' and writes the returned name and
    ''' id into txtBank's text and tag.
    ''' </summary>
    Private Sub BankHelp()
        Dim strCondition As String
        Dim GenInt As clsGblSearch.GenMasterType
        Dim objHelp As New clsGblSearch
        GenInt = Nothing
        strCondition += " And AccType in ('B')"
        GenInt = objHelp.GeneralMaster(strCondition, "Bank Help", Trim(txtBank.Text))
        txtBank.Text = Trim(GenInt.AccName)
        txtBank.Tag = Val(GenInt.AccId)
    End Sub

    Private Sub txtBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBank.KeyDown
        ' Enter or F2 in the bank box opens the bank search, as a click on its label does.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then BankHelp()
    End Sub

    Private Sub lblBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBank.Click
        Call BankHelp()
    End Sub

    Private Sub txtBank_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBank.KeyUp
        ' An emptied bank box loses its stored id.
        If Len(txtBank.Text) = 0 Then
            txtBank.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' e.Handled takes the result of CheckNumber, so the keystroke is dropped whenever that call
    ''' returns True. txtExQty below uses the same check.
    ''' </summary>
    Private Sub txtExRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExRate.KeyPress
        Dim chkNumber As New clsGblSearch
        e.Handled = chkNumber.CheckNumber(txtExRate.Text, 2, e)
    End Sub

    Private Sub txtExQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExQty.KeyPress
        Dim chkNumber As New clsGblSearch
        e.Handled = chkNumber.CheckNumber(txtExQty.Text, 2, e)
    End Sub

    Private Sub frmOthPurchase_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Closing the form sets the shared GuIdentity to "T".
        GuIdentity = "T"
    End Sub

    ''' <summary>
    ''' After a unit is picked, its name goes to txtUnit, its type letter to lblGoods.Tag and its id
    ''' to txtUnit.Tag. RetrieveSup is then called with that id and type to fill the supplier
    ''' address.
    ''' </summary>
    Private Sub PurUnitHelp()
        Dim objHelp As New clsGblSearch
        Dim UnitInt As clsGblSearch.FabPurUnitType
        UnitInt = Nothing
        UnitInt = objHelp.FabPurUnit(Trim(txtUnit.Text))
        If UnitInt.Ret = True Then
            txtUnit.Text = Trim(UnitInt.UnitName)
            lblGoods.Tag = Trim(UnitInt.Type)
            txtUnit.Tag = Val(UnitInt.TypeId)
            RetrieveSup(Val(txtUnit.Tag), lblGoods.Tag)
        End If
    End Sub

    ''' <summary>
    ''' Type "P" reads the account from tblgenmst by AccID, and any other type reads tblcompanyMst
    ''' by companyID. The id is passed through Val before it is put into the SQL text. Only the
    ''' first returned row is used, and with no rows txtSupp keeps its text.
    ''' </summary>
    Private Sub RetrieveSup(ByVal lngcompanyID As Long, ByVal Type As String)
        Dim strSql As String
        Dim strCombine As String
        Dim strAddress As String

        Dim pServ As New WovenServ.WovenService
        Dim orsGeneral As New DataSet
        If Type = "P" Then
            strSql = " Select AccName as company,addr1,addr2,Addr3,Area,city,Country,Pincode  from tblgenmst where AccID= " & Val(lngcompanyID)
        Else
            strSql = " select company,addr1,addr2,Addr3,Area,city,Country,Pincode  from tblcompanyMst where companyID=" & Val(lngcompanyID)
        End If

        strCombine = pServ.ExecuteQuery(Trim(strSql)).OuterXml
        orsGeneral = GetDataSet(strCombine, String.Empty)

        If orsGeneral.Tables.Count > 0 AndAlso orsGeneral.Tables(0).Rows.Count > 0 Then
            Dim oRowGeneral As DataRow
            oRowGeneral = orsGeneral.Tables(0).Rows(0)

            ' Non-empty parts are joined with commas, e.g. "Name,Street,City,Pin code-123456".
            strAddress = Trim(oRowGeneral("Company"))
            If Len(Trim(oRowGeneral("Addr1"))) > 0 Then
                strAddress = strAddress & "," & Trim(oRowGeneral("Addr1"))
            End If
            If Len(Trim(oRowGeneral("addr2"))) > 0 Then
                strAddress = strAddress & "," & Trim(oRowGeneral("Addr2"))
            End If
            If Len(Trim(oRowGeneral("Addr3"))) > 0 Then
                strAddress = strAddress & "," & Trim(oRowGeneral("Addr3"))
            End If
            If Len(Trim(oRowGeneral("Area"))) > 0 Then
                strAddress = strAddress & "," & Trim(oRowGeneral("Area"))
            End If
            If Len(Trim(oRowGeneral("City"))) > 0 Then
                strAddress = strAddress & "," & Trim(oRowGeneral("City"))
            End If
            If Len(Trim(oRowGeneral("Country"))) > 0 Then
                strAddress = strAddress & "," & Trim(oRowGeneral("Country"))
            End If
            If Len(Trim(oRowGeneral("PinCode"))) > 0 Then
                strAddress = strAddress & ",Pin code-" & Trim(oRowGeneral("Pincode"))
            End If
            txtSupp.Text = Trim(strAddress)
        End If

    End Sub


    ''' <summary>
    ''' Opens the vendor search over account types T, P, S, O and U. The picked name and id go into
    ''' txtSupp, and RetrieveSup with type "P" then replaces the name with that account's full
    ''' address line.
    ''' </summary>
    Private Sub GoodsSupp()
        Dim strCondition As String
        Dim GenInt As clsGblSearch.GenMasterType
        Dim objHelp As New clsGblSearch
        GenInt = Nothing
        strCondition += " And AccType in ('T','P','S','O','U')"
        GenInt = objHelp.GeneralMaster(strCondition, "Vendor Help", Trim(txtSupp.Text))
        txtSupp.Text = Trim(GenInt.AccName)
        txtSupp.Tag = Val(GenInt.AccId)
        RetrieveSup(Val(txtSupp.Tag), "P")
    End Sub

    Private Sub txtSupp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupp.KeyDown
        ' Enter or F2 in the supplier box opens the vendor search, as a click on Label21 does.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then GoodsSupp()
    End Sub

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click
        Call GoodsSupp()
    End Sub

End Class
