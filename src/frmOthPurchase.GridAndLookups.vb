' Handles the lookups and grid arithmetic for a purchase-order form. Enter/F2 keys or label clicks
' call the vendor, unit, currency and grid item searches, which write the chosen text into a
' control or cell and its numeric id into the matching Tag or CellTag. Edits to grid columns 5 and
' 7 recompute the column 8 amount, and CalcTotal sums those amounts into the total and net fields.
' Outside "New" mode, TrimGenHelp picks an existing order and loads it through RetBank,
' RetrieveEdit and GetPoTaxDetails, which query WovenServ.WovenService by the order id kept in
' txtPoNo.Tag.
Partial Public Class frmOthPurchase
    Inherits System.Windows.Forms.Form

    'Beginning of Help Region
    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        ' Enter and F2 both open the vendor lookup; any other key is left to the text box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            VendorHelp()
        End If
    End Sub
    ''' <summary>
    ''' Clicking this label gives the mouse the same vendor lookup that Enter/F2 gives the keyboard.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click
        VendorHelp()
    End Sub
    ''' <summary>
    ''' Runs the item search only when the active grid cell is in column 2 or 3; both branches are
    ''' identical. A hit fills column 2 with the code and its id as CellTag, column 3 with the
    ''' description, column 4 with stock and column 7 with the rate to four decimals, then moves to
    ''' column 5.
    ''' </summary>
    Private Sub TrimHelp()
        Dim strTrimWhere As String
        With grdDetails
            .Row = .ActiveRow
            Select Case .ActiveCol
                Case 2
                    Dim trimdetHelp As New clsGblSearch
                    Dim trimDet As New clsGblSearch.TrimCodeType
                    ' strTrimWhere starts as Nothing, which concatenation treats as an empty
                    ' string, so the filter becomes just " And ItemType ='O' ".
                    .Row = .ActiveRow : .Col = 2 : strTrimWhere = strTrimWhere & " And ItemType ='O' "
                    .Col = 3
                    ' Returns early when column 3's cell tag is nonzero, since Val of an empty tag
                    ' is 0; grdDetails_KeyUpEvent resets that tag when column 3's text is cleared,
                    ' which re-enables the search.
                    If Val(.CellTag) <> 0 Then Exit Sub
                    ' The search is seeded with the trimmed column 3 text, so a partial
                    ' description typed in that cell narrows the list.
                    trimDet = trimdetHelp.TrimITemCode(Trim(.Text), strTrimWhere, 0, True, "M")
                    If trimDet.Ret Then
                        .Row = .ActiveRow
                        .Col = 2 : .Text = Trim(trimDet.TrimID)
                        ' CellTag is set while Col is still 2, so the item id is stored on the
                        ' code cell.
                        .CellTag = Val(trimDet.ItemCode)
                        .Col = 3 : .Text = Trim(trimDet.TrimDesc)
                        .Col = 4 : .Text = Val(trimDet.Stock)
                        .Col = 7 : .Text = Format(Val(trimDet.TrimRate), "#0.0000")
                        ' Moves the cursor to column 5, the quantity that column 8's amount is
                        ' built from.
                        .SetActiveCell(5, .ActiveRow)
                        .Focus()
                    End If
                    trimdetHelp = Nothing
                    trimDet = Nothing
                ' Same steps as Case 2, so the user can start the search from either the code cell
                ' or the description cell.
                Case 3
                    Dim trimdetHelp As New clsGblSearch
                    Dim trimDet As New clsGblSearch.TrimCodeType
                    .Row = .ActiveRow : .Col = 2 : strTrimWhere = strTrimWhere & " And ItemType ='O' "
                    .Col = 3
                    If Val(.CellTag) <> 0 Then Exit Sub
                    trimDet = trimdetHelp.TrimITemCode(Trim(.Text), strTrimWhere, 0, True, "M")
                    If trimDet.Ret Then
                        .Row = .ActiveRow
                        .Col = 2 : .Text = Trim(trimDet.TrimID)
                        .CellTag = Val(trimDet.ItemCode)
                        .Col = 3 : .Text = Trim(trimDet.TrimDesc)
                        .Col = 4 : .Text = Val(trimDet.Stock)
                        .Col = 7 : .Text = Format(Val(trimDet.TrimRate), "#0.0000")
                        .SetActiveCell(5, .ActiveRow)
                        .Focus()
                    End If
                    trimdetHelp = Nothing
                    trimDet = Nothing
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Double-clicking gives the mouse the same item lookup as Enter/F2.
    ''' </summary>
    Private Sub grdDetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_DblClickEvent)
        TrimHelp()
    End Sub
    ''' <summary>
    ''' Enter and F2 open the item lookup; the lookup itself ignores columns other than 2 and 3.
    ''' </summary>
    Private Sub grdDetails_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent
        If e.keyCode = Keys.Enter Or e.keyCode = Keys.F2 Then
            TrimHelp()
        Else
            Exit Sub
        End If
    End Sub
    'End of Help Region
    Private Sub ConvertCalc(ByVal lngActRow As Long)

    End Sub
    Private Sub FirstLevelConvertFrom(ByVal lngActRow As Long)

    End Sub
    Private Sub Convert_First(ByVal Ena As Boolean)

    End Sub
    Private Sub Convert_Sec(ByVal Ena As Boolean)

    End Sub
    Private Sub Clear_First()

    End Sub
    Private Sub Clear_Second()

    End Sub
    Private Sub SecondLevelConvertFrom(ByVal lngActRow As Long)

    End Sub
    Private Function PostActualQty(ByVal lngActRow As Long) As Object
    End Function
    Private Sub btnSndClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub btnFstClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub PostFirstConvertedQty()

    End Sub
    Private Function Valid_firstConvert() As Boolean

    End Function
    Private Sub txtFstUnitPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Calc_SecondConv()

    End Sub
    Private Function Valid_SecConvert() As Boolean

    End Function
    Private Sub PostSecondConvertedQty()

    End Sub
    Private Sub txtSndUnitPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub grdDetails_Advance(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent)

    End Sub

    Private Sub btnFstAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub btnSndAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' When edit mode changes in column 5 or 7 of a row whose column 1 value is 1, column 8 becomes
    ''' column 7 times column 5. For example, a rate of 12.5 and a quantity of 4 give "50.0000".
    ''' Totals are not refreshed here.
    ''' </summary>
    Private Sub grdDetails_EditModeEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdDetails.EditModeEvent
        Dim dblQty1, dblQty2, dblRate1, dblPQty1, dblRate2, dblRate As Double
        Dim lngRowNo As Integer
        Select Case grdDetails.ActiveCol
            Case 5, 7
                ' This default of 1 never reaches the product, because column 7 is read into
                ' dblPQty1 before the multiply.
                dblPQty1 = 1
                With grdDetails
                    .Row = .ActiveRow
                    .Col = 1
                    If Val(.Text) = 1 Then
                        .Col = 7 : dblPQty1 = Val(.Text)
                        .Col = 5 : dblQty1 = Val(.Text)
                        .Col = 8 : .Text = Format(Val(dblPQty1 * dblQty1), "#0.0000")
                    End If
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Column 8 is recomputed the same way as in grdDetails_EditModeEvent. Qualifying edits in
    ''' columns 5 or 7 exit early, so CalcTotal only runs from here for other columns or for rows
    ''' whose column 1 value is not 1.
    ''' </summary>
    Private Sub grdDetails_Change(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdDetails.Change
        Dim dblQty1, dblQty2, dblRate1, dblPQty1, dblRate2, dblRate As Double
        Dim lngRowNo As Integer
        Select Case grdDetails.ActiveCol
            Case 5, 7
                dblPQty1 = 1
                With grdDetails
                    .Row = .ActiveRow
                    .Col = 1
                    If Val(.Text) = 1 Then
                        .Col = 7 : dblPQty1 = Val(.Text)
                        .Col = 5 : dblQty1 = Val(.Text)
                        .Col = 8 : .Text = Format(Val(dblPQty1 * dblQty1), "#0.0000")
                        ' Skips CalcTotal, so txtTotAmt and the net fields keep their old values
                        ' until CalcTotal runs from another path.
                        Exit Sub
                    End If
                End With
        End Select
        CalcTotal()

    End Sub
    ''' <summary>
    ''' Enter and F2 open the purchase-unit lookup.
    ''' </summary>
    Private Sub txtUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnit.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            PurUnitHelp()
        End If
    End Sub
    Private Sub lblGoods_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGoods.Click
        PurUnitHelp()
    End Sub
    ''' <summary>
    ''' Moving the mouse off the source combo sends focus to the currency box; for "Local" it also
    ''' forces the currency text to "INR". The terms and conditions state is then refreshed.
    ''' </summary>
    Private Sub cboSource_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSource.MouseLeave
        If cboSource.Text <> Trim("Local") Then
            If txtCurr.Enabled Then txtCurr.Focus()
        Else
            txtCurr.Text = Trim("INR")
            txtCurr.Focus()
        End If
        EnaTermsAndCond()
    End Sub
    ''' <summary>
    ''' A "Local" source locks the currency at "INR" and disables the box; any other source enables
    ''' it and focuses it so a currency can be chosen.
    ''' </summary>
    Private Sub cboSource_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSource.SelectedValueChanged
        EnaTermsAndCond()
        If cboSource.Text = "Local" Then
            txtCurr.Text = Trim("INR") : txtCurr.Enabled = False
        Else
            txtCurr.Enabled = True
            If txtCurr.Enabled Then txtCurr.Focus()
        End If
    End Sub
    Private Sub txtTaxPer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    ''' <summary>
    ''' The Enter handlers below form a focus chain: port of origin, Ship2, Ship1, port in transit,
    ''' destination port, then other instructions. Each step skips a disabled target.
    ''' </summary>
    Private Sub txtPortOrigin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPortOrigin.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtShip2.Enabled Then txtShip2.Focus()
        End If
    End Sub
    Private Sub txtShip1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtShip1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtPortTransit.Enabled Then txtPortTransit.Focus()
        End If
    End Sub
    Private Sub txtShip2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtShip2.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtShip1.Enabled Then txtShip1.Focus()
        End If
    End Sub
    Private Sub txtPortTransit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPortTransit.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtPortDest.Enabled Then txtPortDest.Focus()
        End If
    End Sub
    Private Sub txtPortDest_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPortDest.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtOtherInst.Enabled Then txtOtherInst.Focus()
        End If
    End Sub
    Private Sub txtOtherInst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOtherInst.KeyDown
        ' Only Alt together with Enter moves on from the instructions box, and it focuses the
        ' exchange rate without checking that the box is enabled.
        If e.KeyCode = Keys.Enter And e.Alt Then
            txtExRate.Focus()
        End If
    End Sub
    Private Sub txtDays_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            If cboTransport.Enabled Then cboTransport.Focus()
        End If
    End Sub
    Private Sub cboTransport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboTransport.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtDetails.Enabled Then txtDetails.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Opens the currency search only for a non-"Local" source. A selection stores the currency
    ''' name, puts the country id in txtCurr.Tag, and fills the exchange rate to two decimals, then
    ''' focuses the first grid cell.
    ''' </summary>
    Private Sub currencyHelp()
        If cboSource.Text <> Trim("Local") Then
            Dim currHelp As Object = New clsGblSearch
            Dim currBox As clsGblSearch.CountryType
            ' currHelp is declared As Object, so this call is resolved at run time and its result
            ' is converted to CountryType.
            currBox = currHelp.CountryMaster("", "Currency Help", Trim(txtCurr.Text), 2)
            If Not currBox.Ret Then Exit Sub
            txtCurr.Text = Trim(currBox.Currency)
            txtCurr.Tag = Val(currBox.CountryId)
            If cboSource.Text = "Local" Then
                txtExRate.Text = 0
            Else
                txtExRate.Text = Format(Val(currBox.dblExchange), "#0.00")
            End If
            grdDetails.SetActiveCell(1, 1)
            grdDetails.Focus()
        Else : Exit Sub
        End If
    End Sub
    Private Sub Label8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label8.Click
        currencyHelp()
    End Sub
    Private Sub txtCurr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurr.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            currencyHelp()
        End If
    End Sub
    ''' <summary>
    ''' In "New" mode, every change to the order date sets the delivery date to thirty days later.
    ''' </summary>
    Private Sub txtPoDT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPoDT.TextChanged
        If OpType = "New" Then
            txtDelDt.Text = DateAdd(DateInterval.Day, 30, CDate(txtPoDT.Text))
        End If
    End Sub
    Private Sub cboSource_DisplayMemberChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSource.DisplayMemberChanged

    End Sub

    ''' <summary>
    ''' Adds one empty row to the end of the details grid.
    ''' </summary>
    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click
        grdDetails.MaxRows = grdDetails.MaxRows + 1
    End Sub

    Private Sub lblSampNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub txtTaxName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
        End If
    End Sub

    Private Sub Label29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Clicking the source combo also refreshes the terms and conditions state, as selection
    ''' changes and mouse-leave do.
    ''' </summary>
    Private Sub cboSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSource.Click
        EnaTermsAndCond()
    End Sub
    ''' <summary>
    ''' Recomputes every counted row's amount and rebuilds the totals. For example, row amounts of
    ''' 50 and 30 give a total of 80. With tax 8 and discount 3, txtNetAmt1 is 85. With "+" and a
    ''' plus value of 5, txtActNetAmt and txtnetAmt become 90; with any other sign they become 80.
    ''' </summary>
    Private Sub CalcTotal()
        Dim dblQty1, dblQty2, dblRate1, dblPQty1, dblRate2, dblRate As Double
        Dim lngRowNo, Total As Double
        Dim IntRow, i As Integer
        Total = 0
        IntRow = 1
        With grdDetails
            For i = IntRow To .MaxRows
                .Row = i
                .Col = 1
                ' A row counts when column 1 is 1 or reads "Close"; all other rows are neither
                ' recalculated nor added.
                If Val(.Text) = 1 Or .Text = "Close" Then
                    .Col = 7 : dblPQty1 = Val(.Text)
                    .Col = 5 : dblQty1 = Val(.Text)
                    .Col = 8 : .Text = Format(Val(dblPQty1 * dblQty1), "#0.0000")
                    ' The sum reads back the formatted cell text, so each row amount is cut to
                    ' four decimals before it is added.
                    Total += Val(.Text)
                End If
            Next
        End With
        txtTotAmt.Text = Format(Val(Total), "#0.0000")
        txtTotamt1.Text = Format(Val(Total), "#0.0000")
        ' These three fields all start as total plus tax minus discount; the plus/minus adjustment
        ' below then overwrites txtActNetAmt and txtnetAmt, and txtNetAmt1 keeps the unadjusted
        ' figure.
        txtnetAmt.Text = Format(Val(txtTotAmt.Text) + Val(txtTaxAmt.Text) - Val(txtDisAmt.Text), "#0.0000")
        txtNetAmt1.Text = Format(Val(txtTotAmt.Text) + Val(txtTaxAmt.Text) - Val(txtDisAmt.Text), "#0.0000")
        txtActNetAmt.Text = Format(Val(txtTotAmt.Text) + Val(txtTaxAmt.Text) - Val(txtDisAmt.Text), "#0.0000")
        If cboPlus.Text = "+" Then
            txtActNetAmt.Text = Format(Val(txtNetAmt1.Text) + Val(txtPlus.Text), "#0.0000")
            txtnetAmt.Text = Format(Val(txtActNetAmt.Text), "#0.0000")
        Else
            txtActNetAmt.Text = Format(Val(txtNetAmt1.Text) - Val(txtPlus.Text), "#0.0000")
            txtnetAmt.Text = Format(Val(txtActNetAmt.Text), "#0.0000")
        End If
    End Sub
    Private Sub txtSurCharge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Recomputes every row amount and the totals through CalcTotal.
    ''' </summary>
    Private Sub grdDetails_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        CalcTotal()
    End Sub

    ''' <summary>
    ''' Clearing column 2 or 3 by keyboard empties that cell's tag; for column 3 this lets TrimHelp
    ''' run its search again.
    ''' </summary>
    Private Sub grdDetails_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent)
        With grdDetails
            .Row = .ActiveRow
            Select Case .ActiveCol
                Case 2
                    .Col = 2
                    If Len(.Text) = 0 Then .CellTag = ""
                Case 3
                    .Col = 3
                    If Len(.Text) = 0 Then .CellTag = ""
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Browses existing orders only when OpType is not "New". The filter adds the vendor id and
    ''' company id when they are nonzero, and always adds PoType 'O'. A selection fills the header
    ''' and loads the order; a cancel resets the toolbar to its load state.
    ''' </summary>
    Private Sub TrimGenHelp()
        If OpType <> "New" Then
            Dim strTrimGenWhere As String
            If Val(txtVendor.Tag) <> 0 Then strTrimGenWhere = strTrimGenWhere & " And G.AccID = " & Val(txtVendor.Tag)
            If Val(lblCompany.Tag) <> 0 Then strTrimGenWhere = strTrimGenWhere & " And PH.CompanyID=" & Val(lblCompany.Tag)
            strTrimGenWhere = strTrimGenWhere & " And PoType='O'"
            Dim trimAcc As New clsGblSearch
            Dim trimgenpur As New clsGblSearch.TrimPoHelp
            trimgenpur = trimAcc.GTrimPOHelp(Trim(txtPoNo.Text), strTrimGenWhere, True)
            If trimgenpur.Ret Then
                txtPoNo.Text = Trim(trimgenpur.PurNo)
                txtPoNo.Tag = Val(trimgenpur.Pono)
                ' The order and delivery dates come back as text and go through CDate before they
                ' are assigned.
                txtPoDT.Value = CDate(Trim(trimgenpur.Podt))
                txtPoDT.Tag = Trim(trimgenpur.Podt)
                txtDelDt.Value = CDate(Trim(trimgenpur.DelDt))
                txtVendor.Text = Trim(trimgenpur.Vendor)
                txtVendor.Tag = Val(trimgenpur.Vendorid)
                lblCompany.Text = Trim(trimgenpur.Company)
                lblCompany.Tag = Val(trimgenpur.CompanyId)
                trimAcc = Nothing
                trimgenpur = Nothing
                ' RetBank and RetrieveEdit both read txtPoNo.Tag, so the tag must hold the new
                ' order id before they run.
                RetBank()
                RetrieveEdit(Val(txtPoNo.Tag))
            Else
                ToolbarWhenLoad(tbrGeneral)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks up the bank name and id for the order in txtPoNo.Tag by joining the order header to
    ''' the general master on BankID. Both Try blocks swallow errors, so a failed call or an empty
    ''' result leaves txtBank as it was.
    ''' </summary>
    Private Sub RetBank()
        Dim strTrimPurhdr As String
        Dim objTimPurhdr As New WovenServ.WovenService
        Dim dtsettTrimPurhdr As New Data.DataSet
        Dim strTrimPurhdrItem As String
        Try
            strTrimPurhdr = "Select AccName as Bank,AccID as BankID from tblTrimPurhdr B,tblGenMst G Where B.BankID = g.AccID And B.PoNo=" & Val(txtPoNo.Tag)
            ' The service result is turned into XML text with OuterXml and handed to GetDataSet;
            ' only the first row of its first table is used.
            strTrimPurhdrItem = objTimPurhdr.ExecuteQuery(Trim(strTrimPurhdr)).OuterXml
            dtsettTrimPurhdr = GetDataSet(strTrimPurhdrItem, "")
            Try
                txtBank.Text = Trim(dtsettTrimPurhdr.Tables(0).Rows(0)("Bank"))
                txtBank.Tag = Val(dtsettTrimPurhdr.Tables(0).Rows(0)("BankID"))
            Catch objException As Exception
            End Try
        Catch objException As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the whole order through KTrimGenPurRet and fills the header, then the grid, from the
    ''' same DataSet. It then loads tax lines, switches the toolbar to edit/delete mode, and runs
    ''' Calculate_TaxTotal.
    ''' </summary>
    Private Sub RetrieveEdit(ByVal lngPONO As Long)
        Dim lngRowCount As Integer
        Dim objTimPurhdr As New WovenServ.WovenService
        Dim strTrimRecvItem As String
        Dim dtsettTrimPurhdr As New Data.DataSet
        Dim strTrimPurhdrItem As String
        strTrimPurhdrItem = objTimPurhdr.KTrimGenPurRet(lngPONO).OuterXml
        dtsettTrimPurhdr = GetDataSet(strTrimPurhdrItem, "")
        RetreiveHdr(dtsettTrimPurhdr)
        LoadGrid(dtsettTrimPurhdr)
        ' GetPoTaxDetails adds the tax to whatever txtTotamt1 holds at this point, so it runs
        ' after the header and grid are loaded.
        GetPoTaxDetails(Val(lngPONO))
        ToolbarWhenEditOrDelete(tbrGeneral)
        Calculate_TaxTotal()

    End Sub
    ''' <summary>
    ''' Fills grdTaxDtl with one row per tax record and sets the tax and net amount fields. A
    ''' service failure, a missing table or zero rows exits without changing anything, and the
    ''' HasErrors branch also changes nothing.
    ''' </summary>
    Private Sub GetPoTaxDetails(ByVal lngPoNo As Long)
        Dim dblTotTaxAmt As Double
        Dim objPurTax As New WovenServ.WovenService
        Dim strPurTaxItem As String
        Dim dtsettTaxDet As New Data.DataSet
        Try
            strPurTaxItem = objPurTax.PoTaxDetRet(lngPoNo).OuterXml
            dtsettTaxDet = GetDataSet(strPurTaxItem, "")
        Catch ex As Exception
            Exit Sub
        End Try
        Dim drowIndex As DataRow
        If dtsettTaxDet.HasErrors Then
        ElseIf dtsettTaxDet.Tables.Count = 0 Then
            Exit Sub
        ElseIf dtsettTaxDet.Tables(0).Rows.Count = 0 Then
            Exit Sub
        Else
            ' Tab 1 is selected while the tax grid is filled, and tab 0 is selected again
            ' afterwards.
            TabControl1.SelectedIndex = 1
            Dim i As Long
            For i = 0 To dtsettTaxDet.Tables(0).Rows.Count - 1
                ' MaxRows is the record count plus ColRemarks; it is reassigned on every pass with
                ' the same value.
                grdTaxDtl.MaxRows = dtsettTaxDet.Tables(0).Rows.Count + ColRemarks
                drowIndex = dtsettTaxDet.Tables(0).Rows(i)
                ' Each row is marked 1 in column 1. Columns 3, 4 and 5 take the first tax's name,
                ' percent and amount, and columns 6, 7 and 8 take the second's.
                grdTaxDtl.Row = i + 1 : grdTaxDtl.Col = 1 : grdTaxDtl.Value = 1
                grdTaxDtl.Col = 2 : grdTaxDtl.Text = Trim(drowIndex("TaxType"))
                grdTaxDtl.Col = 5 : grdTaxDtl.Text = GetNumber(Val(drowIndex("TaxAmt1")), 2)
                grdTaxDtl.Col = 8 : grdTaxDtl.Text = GetNumber(Val(drowIndex("TaxAmt2")), 2)
                grdTaxDtl.Col = 4 : grdTaxDtl.Text = GetNumber(Val(drowIndex("TaxPer1")), 2)
                grdTaxDtl.Col = 7 : grdTaxDtl.Text = GetNumber(Val(drowIndex("TaxPer2")), 2)
                grdTaxDtl.Col = 3 : grdTaxDtl.Text = Trim(drowIndex("TaxName1"))
                grdTaxDtl.Col = 6 : grdTaxDtl.Text = Trim(drowIndex("TaxName2"))
                ' Both amounts of a row go into the running tax total; for example, amounts of 10
                ' and 5 add 15.
                dblTotTaxAmt += GetNumber(Val(drowIndex("TaxAmt1")) + Val(drowIndex("TaxAmt2")), 2)
                drowIndex = Nothing
            Next
            txtTaxAmt.Text = Format(Val(GetNumber(dblTotTaxAmt, 4)), "#0.0000")
            ' Net amount here is the tax total plus txtTotamt1. Unlike CalcTotal, no discount or
            ' plus/minus adjustment is applied.
            txtnetAmt.Text = Format(Val(GetNumber(Val(dblTotTaxAmt) + Val(txtTotamt1.Text), 3)), "#0.0000")
            txtNetAmt1.Text = Format(Val(GetNumber(Val(dblTotTaxAmt) + Val(txtTotamt1.Text), 3)), "#0.0000")
            txtActNetAmt.Text = Format(Val(GetNumber(Val(dblTotTaxAmt) + Val(txtTotamt1.Text), 3)), "#0.0000")
            TabControl1.SelectedIndex = 0
        End If
    End Sub

End Class
