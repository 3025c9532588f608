' Handles entry of one trim item on the trim specification form: an item is looked up into the
' entry fields, the fields are validated, and they are written as rows into grdTrimDetails.
' BtnInsert_Click runs Valid_toInsert, bumps the shared counter lngMaxno, then calls
' T_InsertItems. T_InsertItems either writes a single row itself or hands off to
' T_InsertItemWithColorOrSize, and can then reset the fields through ClearItems. The quantity and
' amount in a written row come from QtyCalculations and AmountCalculations, which each read the
' UOM conversion table through the web service and apply a multiply or divide factor. Control Tag
' properties carry the selected IDs, and validation treats a zero or empty Tag as nothing
' selected.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports Microsoft.Office
Partial Public Class FrmTrimSpecification
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    
    ''' <summary>
    ''' Lookup runs only while txtItem.Tag holds no ID. Once an item is chosen, the box ignores keys
    ''' until txtItem_KeyUp clears the Tag after the text is emptied. Enter or F2 passes the typed
    ''' text to ItemCodeRet and spreads the returned record across the item, code, style, size and
    ''' UOM boxes, with IDs kept in each box's Tag.
    ''' </summary>
    Private Sub txtItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyDown
        If Val(txtItem.Tag) > 0 Then Exit Sub
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Dim objItCode As New clsGblSearch.ItemCodeType
            objItCode = clsObj.ItemCodeRet(Trim(txtItem.Text), "", True, 1, "O")
            txtItem.Text = Trim(objItCode.Fabric)
            txtItem.Tag = Val(objItCode.FabId)
            TxtItCode.Text = Trim(objItCode.ItemCode)
            txtItStyle.Text = Trim(objItCode.GSM)
            txtUOMRate.Text = objItCode.UOMCode
            txtUOMRate.Tag = Val(objItCode.UOMID)
            txtUOMQTY.Text = objItCode.RateUOMCode
            txtUOMQTY.Tag = Val(objItCode.RateUOMId)
            TxtItSize.Text = objItCode.Composition
            objItCode = Nothing
        End If
    End Sub
    
    ''' <summary>
    ''' Builds a synthetic F2 key event, so clicking the label runs the same lookup as pressing F2
    ''' in txtItem.
    ''' </summary>
    Private Sub Label9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label9.Click
        Dim E2 As New KeyEventArgs(Keys.F2)
        txtItem_KeyDown(sender, E2)
    End Sub
    
    ''' <summary>
    ''' Emptying txtItem resets the related Tags and texts. This also reopens the lookup in
    ''' txtItem_KeyDown, because its guard tests txtItem.Tag.
    ''' </summary>
    Private Sub txtItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyUp
        If Len(Trim(txtItem.Text)) = 0 Then
            txtItem.Tag = ""
            txtrate.Tag = ""
            txtcurrency.Tag = ""
            txtcurrency.Text = ""
            TxtItColor.Text = "" : TxtItColor.Tag = ""
            TxtItCode.Text = "" : TxtItCode.Tag = "" : TxtItSize.Text = "" : TxtItSize.Tag = ""
            txtItStyle.Text = "" : txtItStyle.Tag = ""
            txtrate.Text = "" : txtrate.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the entry is NOT valid, and False only after every check passes; callers
    ''' stop on True. The first failing check shows a message, marks the control with ShowError and
    ''' focuses it if enabled, so one problem is reported per attempt. Checks run in order: item,
    ''' consumption UOM, rate UOM, quantity UOM, orderwise or stylewise choice, non-zero
    ''' consumption, then colour and size lists, then supplier.
    ''' </summary>
    Function Valid_toInsert() As Boolean
        Valid_toInsert = True
        DisposeError()
        If Val(TxtItCode.Tag) = 0 Then
            MsgBox("Please Select the Item", MsgBoxStyle.Information, Me.Text)
            ShowError(TxtItCode, "Please Select the Item")
            If TxtItCode.Enabled Then TxtItCode.Focus()
        Else
            If Val(TextBoxConsUom.Tag) = 0 Then
                MsgBox("Please Select the UOM For Consumption", MsgBoxStyle.Information, Me.Text)
                ShowError(TextBoxConsUom, "Please Select the UOM For Consumption")
                If TextBoxConsUom.Enabled Then TextBoxConsUom.Focus()
            ElseIf Val(txtUOMRate.Tag) = 0 Then
                MsgBox("Please Select the UOM For Rate", MsgBoxStyle.Information, Me.Text)
                ShowError(txtUOMRate, "Please Select the UOM For Rate")
                If txtUOMRate.Enabled Then txtUOMRate.Focus()
            ElseIf Val(txtUOMQTY.Tag) = 0 Then
                MsgBox("Please Select the UOM For Qty", MsgBoxStyle.Information, Me.Text)
                ShowError(txtUOMQTY, "Please Select the UOM For Qty")
                If txtUOMQTY.Enabled Then txtUOMQTY.Focus()
            ElseIf rdoOrderwise.Checked = False And rdoStylewise.Checked = False Then
                MsgBox("Please Select the any one Option(Orderwise or Stylewise)", MsgBoxStyle.Information, Me.Text)
                ShowError(txtstylies, "Please Select the any one Option(Orderwise or Stylewise)")
                If txtstylies.Enabled Then txtstylies.Focus()
            ElseIf Val(txtCons.Text) = 0 Then
                MsgBox("Please Enter the Consumption", MsgBoxStyle.Information, Me.Text)
                ShowError(txtCons, "Please Enter the Consumption")
                If txtCons.Enabled Then txtCons.Focus()
            Else
                ' Lists are checked only when quantities vary and an option other than none is
                ' picked. Colour mode needs a checked colour, size mode needs a checked size, and
                ' colour-and-size mode needs both. Exit Function here keeps the True set at the
                ' top.
                If chkVaries.Checked = True And RdoNoOpt.Checked = False Then
                    If RdoGColor.Checked = True Then
                        If LstDesign.CheckedIndices.Count = 0 Then
                            MsgBox("Select Atleast One Color", MsgBoxStyle.Information, Me.Text)
                            If LstDesign.Enabled Then LstDesign.Focus()
                            ShowError(LstDesign, "Select Atleast One Color")
                            Exit Function
                        End If
                    ElseIf RdoGSize.Checked = True Then
                        If LstSize.CheckedIndices.Count = 0 Then
                            MsgBox("Select Atleast One Size", MsgBoxStyle.Information, Me.Text)
                            ShowError(LstSize, "Select Atleast One Size")
                            If LstSize.Enabled Then LstSize.Focus()
                            Exit Function
                        End If
                    ElseIf RdoGColSize.Checked = True Then
                        If LstDesign.CheckedIndices.Count = 0 Then
                            MsgBox("Select Atleast One Color", MsgBoxStyle.Information, Me.Text)
                            ShowError(LstDesign, "Select Atleast One Color")
                            If LstDesign.Enabled Then LstDesign.Focus()
                            Exit Function
                        End If
                        If LstSize.CheckedIndices.Count = 0 Then
                            MsgBox("Select Atleast One Size", MsgBoxStyle.Information, Me.Text)
                            ShowError(LstSize, "Select Atleast One Size")
                            If LstSize.Enabled Then LstSize.Focus()
                            Exit Function
                        End If
                    End If
                End If
                ' A supplier is required only when the Supplied By text is exactly Buyer.
                If cmbsuppliedby.Text = "Buyer" Then
                    If Val(txtSupplier.Tag) = 0 Then
                        MsgBox("Please Select the Supplier.", MsgBoxStyle.Information, Me.Text)
                        ShowError(txtSupplier, "Please Select the Supplier")
                        If txtSupplier.Enabled Then txtSupplier.Focus()
                        Exit Function
                    End If
                End If
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' A validation failure returns before lngMaxno is bumped, so the counter advances only when
    ''' insertion goes ahead. In the single-row path the new value lands in column 25's CellTag.
    ''' </summary>
    Private Sub BtnInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnInsert.Click
        Cursor.Current = Cursors.WaitCursor
        If Valid_toInsert() = True Then Exit Sub
        lngMaxno = lngMaxno + 1
        grdTrimDetails.LeftCol = 1
        T_InsertItems()
        ' Keeps the last rows in view: with 25 rows, TopRow becomes 15.
        If grdTrimDetails.MaxRows > 9 Then grdTrimDetails.TopRow = grdTrimDetails.MaxRows - 10
        Cursor.Current = Cursors.Default
    End Sub
   
    ''' <summary>
    ''' Puts the form in header-entry mode: header controls enabled, detail controls disabled,
    ''' company taken from gblCompDet and currency defaulted to USD.
    ''' </summary>
    Private Sub Init()
        ClearFrm()
        LabelTrackChanges.Tag = ""
        Ena_DisHdr(True) : Ena_DisDtl(False)
        lblCompany.Text = gblCompDet.Company
        lblCompany.Tag = gblCompDet.CompanyId
        txtIpono.Focus()
        txtcurrency.Text = "USD"

    End Sub
    ''' <summary>
    ''' Turns a quantity and a unit rate into an amount. It looks up IntBaseId as base and
    ''' IntTargetId as target in tblUOMConvertMst, which is fetched whole through the web service on
    ''' every call. A zero rate or quantity gives 0, and unit names that match with case ignored
    ''' give qty times rate. Otherwise operator x gives rate times factor times qty, and / gives
    ''' rate divided by factor times qty. Rate 2, factor 12, operator x and qty 100 give 2400.000. A
    ''' missing row or a zero factor gives 0.
    ''' </summary>
    Private Function AmountCalculations(ByVal strConsUnit As String, ByVal strCostUnit As String, ByVal IntBaseId As Integer, ByVal IntTargetId As Double, ByVal dblTotQty As Double, ByVal dblCostRate As Double) As Double
        Dim strSQLQuery As String, strOpr As String, strResult As String
        Dim dsUOM As New DataSet, MyRow() As DataRow, dblUOMConvValue As Double
        Dim obj As New WovenServ.WovenService
        strSQLQuery = " select UOMConverterId,Base_UOMID,Target_UOMId,ToConvertOpr,ToConvertValue  from tblUOMConvertMst "
        strResult = obj.ExecuteQuery(strSQLQuery).OuterXml
        dsUOM = GetDataSet(strResult, "")
        If dsUOM.Tables.Count > 0 Then
            With dsUOM.Tables(0)
                MyRow = .Select("Base_UOMID ='" & IntBaseId & "' And Target_UOMId='" & IntTargetId & "'")
                If MyRow.Length > 0 Then
                    dblUOMConvValue = MyRow(0)!ToConvertValue
                    strOpr = MyRow(0)!ToConvertOpr
                Else
                    dblUOMConvValue = 0
                    strOpr = ""
                End If
            End With
        End If
        ' These checks come after the lookup, so the table is fetched even when the result is
        ' zero.
        If dblCostRate = 0 Or dblTotQty = 0 Then Return 0
        ' Format returns a string rounded to three decimals, which VB converts back to Double on
        ' return.
        If LCase(strConsUnit) = LCase(strCostUnit) Then Return Format(Val(dblTotQty * dblCostRate), "0.000")
        If LCase(strOpr) = "x" And dblUOMConvValue <> 0 Then
            Return Format(Val(dblCostRate * dblUOMConvValue) * dblTotQty, "#0.000")
        ElseIf LCase(strOpr) = "/" And dblUOMConvValue <> 0 Then
            Return Format(Val(dblCostRate / dblUOMConvValue) * dblTotQty, "#0.000")
        End If
        Return Format(0, "0.000")
    End Function
    ''' <summary>
    ''' Multiplies consumption by total quantity, then converts from the consumption UOM (IntBaseId)
    ''' to the quantity UOM (IntTargetId) with the same table as AmountCalculations. Equal IDs, or a
    ''' base ID of 0, skip conversion. For example, consumption 0.5, quantity 1200, operator / and
    ''' factor 144 give 600 / 144 = 4.167. A missing row or a zero factor returns 0.
    ''' </summary>
    Private Function QtyCalculations(ByVal IntBaseId As Integer, ByVal IntTargetId As Double, ByVal dblTotQty As Double, ByVal dblCons As Double) As Double
        Dim strSQLQuery As String, strOpr As String, strResult As String
        Dim dsUOM As New DataSet, MyRow() As DataRow, dblUOMConvValue As Double
        Dim obj As New WovenServ.WovenService
        strSQLQuery = " select UOMConverterId,Base_UOMID,Target_UOMId,ToConvertOpr,ToConvertValue  from tblUOMConvertMst "
        strResult = obj.ExecuteQuery(strSQLQuery).OuterXml
        dsUOM = GetDataSet(strResult, "")
        If dsUOM.Tables.Count > 0 Then
            With dsUOM.Tables(0)
                MyRow = .Select("Base_UOMID ='" & IntBaseId & "' And Target_UOMId='" & IntTargetId & "'")
                If MyRow.Length > 0 Then
                    dblUOMConvValue = MyRow(0)!ToConvertValue
                    strOpr = MyRow(0)!ToConvertOpr
                Else
                    dblUOMConvValue = 0
                    strOpr = ""
                End If
            End With
        End If
        If dblCons = 0 Or dblTotQty = 0 Then Return 0
        If Val(IntBaseId) = Val(IntTargetId) Or Val(IntBaseId) = 0 Then Return Format(Val(dblTotQty * dblCons), "0.000")
        If LCase(strOpr) = "x" And dblUOMConvValue <> 0 Then
            Return Format((Val(dblCons * dblTotQty) * dblUOMConvValue), "#0.000")
        ElseIf LCase(strOpr) = "/" And dblUOMConvValue <> 0 Then
            Return Format((Val(dblCons * dblTotQty) / dblUOMConvValue), "#0.000")
        End If
        Return Format(0, "0.000")
    End Function

    ''' <summary>
    ''' Writes one grid row for the current entry with no colour or size split. With ChkInsert
    ''' checked, a blank row is inserted at the active row; otherwise the row is appended after the
    ''' last one. Column numbers are positional and must match the grid's layout.
    ''' </summary>
    Sub T_InsertItemsWithNoOption()
        Dim dblAmount As Double, dblRate As Double, dblQty As Double, dblAllow As Double, lngSpno As Long
        Dim IntTargetId1 As Integer, IntTargetId As Integer, dblTargetID As Double, strTargetId As String, strTargetId1 As String
        With grdTrimDetails
            If ChkInsert.Checked = True Then
                .MaxRows = .MaxRows + 1
                lngSpno = .ActiveRow
                .InsertRows(lngSpno, 1)
                .Row = .ActiveRow
            Else
                .MaxRows = .MaxRows + 1
                .Row = .MaxRows
            End If
            ' Column 1 is set to 1 for every new row.
            .Col = 1 : .Text = 1
            .Col = 2 : .Text = Trim(txtItem.Text) : .CellTag = Val(TxtItCode.Tag)
            .Col = 3 : .Text = Trim(TxtItSize.Text)
            .Col = 4 : .Text = Trim(TxtItColor.Text)
            .Col = 5 : .Text = Trim(txtItStyle.Text)
            .Col = 6 : .Text = Trim(txtstylies.Text) : .CellTag = Val(txtstylies.Tag)
            .Col = 7 : .Text = Trim(txtStyle.Text)
            .Col = 8 : .Text = ""
            .Col = 9 : .Text = "" : .CellTag = 0
            .Col = 10 : .Text = "" : .CellTag = 0 ''Gar Size
            ' Column 11 is selected but left unwritten.
            .Col = 11 '' Position
            .Col = 12 : .Text = Val(TxtTotqty.Text)   'Order Qty
            .Col = 13 : .Text = Format(Val(txtCons.Text), "#0.000")  'Consumption Qty
            .Col = 14 : .Text = Trim(TextBoxConsUom.Text) : .CellTag = Val(TextBoxConsUom.Tag)
            IntTargetId1 = Val(TextBoxConsUom.Tag)
            .Col = 15 : .Text = Format(Val(txtAllow.Text), "#0.00")
            .Col = 17 : .Text = Trim(txtUOMQTY.Text) : .CellTag = Val(txtUOMQTY.Tag)
            dblTargetID = Val(txtUOMQTY.Tag)
            strTargetId = Trim(txtUOMQTY.Text)
            ' The required quantity is consumption times order quantity, converted to the quantity
            ' UOM, plus the allowance percent, then rounded up to a whole number. For example,
            ' 4.167 with a 5 percent allowance gives 4.167 + 0.208 = 4.375, and the ceiling is 5.
            dblQty = QtyCalculations(IntTargetId1, dblTargetID, Val(TxtTotqty.Text), Val(txtCons.Text))
            dblQty = Val(dblQty) + (dblQty * Val(txtAllow.Text) / 100)
            dblQty = System.Math.Round(Math.Ceiling(dblQty), 2)
            ' Column 16 is filled after column 17 because the quantity needs the quantity UOM ID
            ' read there.
            .Col = 16 : .Text = Format(dblQty, "#0.00")

            .Col = 19 : .Text = txtUOMRate.Text : .CellTag = Val(txtUOMRate.Tag)
            IntTargetId = Val(txtUOMRate.Tag)
            strTargetId1 = Trim(txtUOMRate.Text)
            .Col = 18 : .Text = Val(txtrate.Text)
            dblRate = Val(txtrate.Text)

            ' The amount uses the allowance-adjusted, rounded-up quantity rather than the order
            ' quantity, rounded to 2 decimals. The rate UOM ID is the conversion base and the
            ' quantity UOM ID the target, while the two unit names decide whether conversion is
            ' skipped.
            dblAmount = System.Math.Round(Val(AmountCalculations(strTargetId, strTargetId1, IntTargetId, dblTargetID, dblQty, dblRate)), 2)  'amount

            .Col = 20 : .Text = Format(dblAmount, "#0.00")
            .Col = 21 : .Text = Trim(txtcurrency.Text)  'Curr
            .Col = 22 : .Text = Trim(CboSource.Text)
            ' Column 22's CellTag holds txtRemarks.Tag, while its text holds the source.
            .CellTag = Trim(txtRemarks.Tag)
            .Col = 23 : .Text = Trim(cmbsuppliedby.Text)  'Supplied
            .Col = 24 : .Text = Trim(txtSupplier.Text) : .CellTag = Val(txtSupplier.Tag)
            .Col = 25 : .Text = Trim(txtRemarks.Text)
            ' Column 25's CellTag takes the lngMaxno value bumped in BtnInsert_Click.
            .CellTag = Val(lngMaxno)
            .Col = 26
            ' The required date is stored only when the date picker is checked; otherwise the cell
            ' is left empty.
            If DtReqDt.Checked = True Then .Text = Trim(DtReqDt.Text) Else .Text = ""
            ' Each new row starts with CellTag N and text 0 in column 27.
            .Col = 27 : .CellTag = "N" : .Text = 0
            TxtItCode.Focus()
        End With
    End Sub


    ''' <summary>
    ''' A single row is written only when no colour or size option is chosen and the entry is
    ''' stylewise. Every other combination goes to T_InsertItemWithColorOrSize with the ID from
    ''' txtIpono.Tag.
    ''' </summary>
    Private Sub T_InsertItems()
        If RdoNoOpt.Checked = True And rdoStylewise.Checked = True Then
            T_InsertItemsWithNoOption()
        Else
            T_InsertItemWithColorOrSize(Val(txtIpono.Tag))
        End If

        ' TxtTotqty is reset from its Tag after each insert, so a quantity typed for this item
        ' does not carry over.
        TxtTotqty.Text = Val(TxtTotqty.Tag)
        If ChkClear.Checked = True Then ClearItems()
    End Sub
    ''' <summary>
    ''' Resets the item-entry fields for the next item. chkVaries is unchecked and RdoNoOpt checked,
    ''' so Valid_toInsert skips the colour and size checks until they are changed again. The
    ''' consumption UOM, quantity UOM, currency, style and supplied-by fields are not cleared and
    ''' carry over.
    ''' </summary>
    Public Sub ClearItems()
        txtAllow.Text = ""
        TxtItCode.Text = "" : TxtItCode.Tag = "" : txtItStyle.Text = "" : txtItStyle.Tag = ""
        txtItem.Text = "" : txtItem.Tag = "" : txtrate.Tag = "" : TxtItColor.Text = "" : TxtItColor.Tag = ""
        TxtItSize.Text = "" : TxtItSize.Tag = ""
        txtrate.Text = ""
        txtCons.Text = "" : chkVaries.Checked = False : RdoNoOpt.Checked = True
        ChkSameColor.Enabled = False
        txtSupplier.Text = "" : txtSupplier.Tag = "" : txtUOMRate.Text = "" : txtUOMRate.Tag = ""
        txtRemarks.Text = ""
        BtnInsert.Tag = ""
        PanelConsCalc.Visible = False
        TextBoxTotalQty.Text = ""
        TextBoxQtyPerCtn.Text = ""
        TextBoxEstQty.Text = ""
        TextBoxTotalQty1.Text = ""
        TextBoxCalculatedCons.Text = ""
        TextBoxTrimCategory.Text = ""
        TextBoxTrimCategory.Tag = ""
    End Sub

#End Region

End Class
