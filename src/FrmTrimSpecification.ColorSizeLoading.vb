' Fills the trim-specification grid with one row per order, colour, size or colour-size
' combination that has a positive order quantity, using item details from the form's entry fields.
' T_InsertItemWithColorOrSize picks a source from the grouping radio buttons and the style-wise or
' order-wise choice. With chkVaries unchecked it copies a table already loaded in Ds; otherwise it
' builds an Orderid, ColorId or SizeId filter from the checked list items and fetches through
' GetColorSizeDircectDS. The dataset then goes to LoadColorSize with a type code from 0 to 3.
' OptSelect keeps OptSel and the same-colour and same-size check boxes in step with the grouping
' radio buttons.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support

Partial Public Class FrmTrimSpecification
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Grid column indexes used by LoadColorSize. Columns 1 to 9 and 16 are addressed by literal
    ''' numbers instead, and column 16 receives the computed required quantity.
    ''' </summary>
    Private Const COLGARSIZE As Integer = 10
    Private Const COLPOSITION As Integer = 11
    Private Const COLORDERQTY As Integer = 12
    Private Const COLCONS As Integer = 13
    Private Const COLCONSUOM As Integer = 14
    Private Const COLALLOW As Integer = 15
    Private Const COLUOM As Integer = 17
    Private Const COLRATE As Integer = 18
    Private Const COLRATEUOM As Integer = 19
    Private Const COLAMOUNT As Integer = 20
    Private Const ColCurrc As Integer = 21
    Private Const COLSOURCE As Integer = 22
    Private Const ColSuppliedby As Integer = 23
    Private Const ColSupplier As Integer = 24
    Private Const COLREMARKS As Integer = 25
    Private Const COLREQDT As Integer = 26
    Private Const Colspno As Integer = 27

    ''' <summary>
    ''' Chooses the source rows and the LoadColorSize type code from the form's option state: 0 for
    ''' orders, 1 for colours, 2 for sizes and 3 for colour-size pairs. Nothing is loaded when a
    ''' branch's required list has no checked item.
    ''' </summary>
    Public Sub T_InsertItemWithColorOrSize(ByVal lngOrderid As Long)
        Dim i As Integer
        Dim Dsx As New DataSet()
        Dim strCriteriaOrderNos As String
        Dim strCriteriaColorids As String
        Dim SCriteria As String
        Dim strCriteriaSizeids As String
        Dim IY As Integer
        Dim IOrd As Integer, IDs As Integer, IDz As Integer

        ' The ungrouped branch runs only when order-wise is selected. With style-wise selected and
        ' no grouping, no branch matches, and only the focus changes.
        If rdoOrderwise.Checked = True And RdoNoOpt.Checked = True Then
            If chkVaries.Checked = False Then
                ' The table is copied because a DataTable can belong to only one DataSet, so
                ' adding Ds's own table to Dsx would throw.
                Dsx.Tables.Add(Ds.Tables("OrderList").Copy)
                If Not Dsx Is Nothing Then
                    LoadColorSize(Dsx, 0)
                End If
            Else
                SCriteria = ""
                ' The count guard ensures at least one id is appended, so trimming the last
                ' character removes a comma rather than the opening bracket.
                If LstOrderNo.CheckedIndices.Count > 0 Then
                    strCriteriaOrderNos = "("
                    For i = 0 To LstOrderNo.Items.Count - 1
                        If LstOrderNo.GetItemChecked(i) = True Then
                            strCriteriaOrderNos = strCriteriaOrderNos _
                            & Val(VB6.GetItemData(LstOrderNo, i)) & ","
                        End If
                    Next
                    ' Example: checked items with ItemData 12 and 15 give "(12,15," and then
                    ' "(12,15)". Val keeps each id numeric in the filter text.
                    strCriteriaOrderNos = Microsoft.VisualBasic.Left(strCriteriaOrderNos, Len(strCriteriaOrderNos) - 1) & ")"
                    SCriteria = " Orderid in " & strCriteriaOrderNos
                End If
                ' If no order is checked, SCriteria stays empty and the whole OrderList source is
                ' requested unfiltered.
                Dsx = GetColorSizeDircectDS("OrderList", SCriteria)
                If Not Dsx Is Nothing Then LoadColorSize(Dsx, 0)
            End If
        ElseIf RdoGColor.Checked = True Then
            If chkVaries.Checked = False Then
                If rdoStylewise.Checked = True Then
                    Dsx.Tables.Add(Ds.Tables("StyleColor").Copy)
                Else
                    Dsx.Tables.Add(Ds.Tables("OrderColor").Copy)
                End If

                If Not Dsx Is Nothing Then
                    LoadColorSize(Dsx, 1)
                End If
            Else
                ' In colour mode with varying selection, at least one colour must be checked;
                ' otherwise nothing is fetched or loaded.
                If LstDesign.CheckedIndices.Count > 0 Then
                    SCriteria = ""
                    If LstOrderNo.CheckedIndices.Count > 0 Then
                        strCriteriaOrderNos = "("
                        For i = 0 To LstOrderNo.Items.Count - 1
                            If LstOrderNo.GetItemChecked(i) = True Then
                                strCriteriaOrderNos = strCriteriaOrderNos _
                                & Val(VB6.GetItemData(LstOrderNo, i)) & ","
                            End If
                        Next
                        strCriteriaOrderNos = Microsoft.VisualBasic.Left(strCriteriaOrderNos, Len(strCriteriaOrderNos) - 1) & ")"
                        ' The trailing " and " lets the colour clause follow directly, giving for
                        ' example " Orderid in (12) and  ColorId in (3,7)".
                        SCriteria = " Orderid in " & strCriteriaOrderNos & " and "
                    End If
                    strCriteriaColorids = "("
                    For IY = 0 To LstDesign.Items.Count - 1
                        If LstDesign.GetItemChecked(IY) = True Then
                            strCriteriaColorids = strCriteriaColorids _
                            & Val(VB6.GetItemData(LstDesign, IY)) & ","
                        End If
                    Next

                    strCriteriaColorids = Microsoft.VisualBasic.Left(strCriteriaColorids, Len(strCriteriaColorids) - 1) & ")"
                    SCriteria = SCriteria & " ColorId in " & strCriteriaColorids

                    ' The style-wise or order-wise choice only selects which colour table is
                    ' filtered. The criteria text is the same for both.
                    If rdoStylewise.Checked = True Then
                        Dsx = GetColorSizeDircectDS("StyleColor", SCriteria)
                    Else
                        Dsx = GetColorSizeDircectDS("OrderColor", SCriteria)
                    End If
                    If Not Dsx Is Nothing Then
                        LoadColorSize(Dsx, 1)
                    End If
                End If
            End If
        ElseIf RdoGSize.Checked = True Then
            If chkVaries.Checked = False Then
                If rdoStylewise.Checked = True Then
                    Dsx.Tables.Add(Ds.Tables("StyleSize").Copy)
                Else
                    Dsx.Tables.Add(Ds.Tables("OrderSize").Copy)
                End If
                If Not Dsx Is Nothing Then
                    LoadColorSize(Dsx, 2)
                End If
            Else
                ' Size mode mirrors colour mode: at least one size must be checked, and the order
                ' clause is optional.
                If LstSize.CheckedIndices.Count > 0 Then
                    SCriteria = ""
                    If LstOrderNo.CheckedIndices.Count > 0 Then
                        strCriteriaOrderNos = "("
                        For IOrd = 0 To LstOrderNo.Items.Count - 1
                            If LstOrderNo.GetItemChecked(IOrd) = True Then
                                strCriteriaOrderNos = strCriteriaOrderNos _
                                & Val(VB6.GetItemData(LstOrderNo, IOrd)) & ","
                            End If
                        Next
                        strCriteriaOrderNos = Microsoft.VisualBasic.Left(strCriteriaOrderNos, Len(strCriteriaOrderNos) - 1) & ")"
                        SCriteria = " Orderid in " & strCriteriaOrderNos & " and "
                    End If
                    strCriteriaSizeids = "("
                    For IDs = 0 To LstSize.Items.Count - 1
                        If LstSize.GetItemChecked(IDs) = True Then
                            strCriteriaSizeids = strCriteriaSizeids _
                            & Val(VB6.GetItemData(LstSize, IDs)) & ","
                        End If
                    Next
                    strCriteriaSizeids = Microsoft.VisualBasic.Left(strCriteriaSizeids, Len(strCriteriaSizeids) - 1) & ")"
                    ' Example: sizes with ItemData 4 and 5 and no checked order give " SizeId In
                    ' (4,5)".
                    SCriteria = SCriteria & " SizeId In " & strCriteriaSizeids


                    If rdoStylewise.Checked = True Then
                        Dsx = GetColorSizeDircectDS("StyleSize", SCriteria)
                    Else
                        Dsx = GetColorSizeDircectDS("OrderSize", SCriteria)
                    End If
                    If Not Dsx Is Nothing Then
                        LoadColorSize(Dsx, 2)
                    End If
                End If
            End If
        ElseIf RdoGColSize.Checked = True Then
            If chkVaries.Checked = False Then
                If rdoStylewise.Checked = True Then
                    Dsx.Tables.Add(Ds.Tables("StyleColorSize").Copy)
                Else
                    Dsx.Tables.Add(Ds.Tables("OrderColorSize").Copy)
                End If
                If Not Dsx Is Nothing Then
                    LoadColorSize(Dsx, 3)
                End If
            Else
                ' In the combined mode each of the order, colour and size clauses is added only
                ' when its list has a checked item. The size clause carries its own leading " and
                ' " to join the colour clause.
                SCriteria = ""
                If LstOrderNo.CheckedIndices.Count > 0 Then
                    strCriteriaOrderNos = "("
                    For IOrd = 0 To LstOrderNo.Items.Count - 1
                        If LstOrderNo.GetItemChecked(IOrd) = True Then
                            strCriteriaOrderNos = strCriteriaOrderNos _
                            & Val(VB6.GetItemData(LstOrderNo, IOrd)) & ","
                        End If
                    Next
                    strCriteriaOrderNos = Microsoft.VisualBasic.Left(strCriteriaOrderNos, Len(strCriteriaOrderNos) - 1) & ")"
                    SCriteria = " Orderid in " & strCriteriaOrderNos & " and "
                End If

                If LstDesign.CheckedIndices.Count > 0 Then
                    strCriteriaColorids = "("
                    For IDz = 0 To LstDesign.Items.Count - 1
                        If LstDesign.GetItemChecked(IDz) = True Then
                            strCriteriaColorids = strCriteriaColorids _
                            & Val(VB6.GetItemData(LstDesign, IDz)) & ","
                        End If
                    Next
                    strCriteriaColorids = Microsoft.VisualBasic.Left(strCriteriaColorids, Len(strCriteriaColorids) - 1) & ")"
                    SCriteria = SCriteria & " ColorId in " & strCriteriaColorids
                End If

                If LstSize.CheckedIndices.Count > 0 Then
                    strCriteriaSizeids = "("
                    For IDs = 0 To LstSize.Items.Count - 1
                        If LstSize.GetItemChecked(IDs) = True Then
                            strCriteriaSizeids = strCriteriaSizeids _
                            & Val(VB6.GetItemData(LstSize, IDs)) & ","
                        End If
                    Next
                    strCriteriaSizeids = Microsoft.VisualBasic.Left(strCriteriaSizeids, Len(strCriteriaSizeids) - 1) & ")"
                    SCriteria = SCriteria & " and SizeId in " & strCriteriaSizeids
                End If
                If rdoStylewise.Checked = True Then
                    Dsx = GetColorSizeDircectDS("StyleColorSize", SCriteria)
                Else
                    Dsx = GetColorSizeDircectDS("OrderColorSize", SCriteria)
                End If
                If Not Dsx Is Nothing Then
                    LoadColorSize(Dsx, 3)
                End If
            End If
        End If
        ' Returns focus to the item code field for the next entry, whichever branch ran.
        TxtItCode.Focus()
    End Sub

    ''' <summary>
    ''' Writes one grid row per source row whose OrdQty is above zero. Item, style, UOM, rate,
    ''' supplier and remark values come from the entry controls, and order, colour, size and
    ''' quantity come from the source row. Inttype 1 fills only colour column 9, 2 only COLGARSIZE,
    ''' 3 both, and 0 writes neither. The pattern throughout is display text in .Text with an id in
    ''' .CellTag.
    ''' </summary>
    Public Function LoadColorSize(ByVal LCODS As DataSet, ByVal Inttype As Integer)
        Dim ItemRate As Double
        Dim Dblamount As Double
        Dim Qty As Double
        Dim intUomclr As Integer
        Dim intUomszs As Integer
        Dim dblUomQty As Double
        Dim dblUomrate As Double
        Dim dblRate As Double
        Dim lngRow As Long
        Dim i As Integer
        Dim strUomClr As String
        Dim strUomSzs As String
        With grdTrimDetails
            intUomclr = 0
            dblUomQty = 0
            dblUomrate = 0
            ' A dataset without tables leaves the grid untouched.
            If LCODS.Tables.Count = 0 Then Exit Function
            ' Insert mode makes room up front, at the active row, for every source row with a
            ' positive order quantity. The loop then moves .Row only past the rows it fills.
            If ChkInsert.Checked = True Then
                lngRow = .ActiveRow
                Dim IntIns As Integer = 0
                For i = 0 To LCODS.Tables(0).Rows.Count - 1
                    If Val(LCODS.Tables(0).Rows(i).Item("OrdQty")) > 0 Then IntIns = IntIns + 1
                Next
                .MaxRows = .MaxRows + IntIns
                .InsertRows(lngRow, IntIns)
                .Row = .ActiveRow
            Else
                ' Append mode starts one past the last row. The grid then grows by one row per
                ' filled source row inside the loop.
                lngRow = .MaxRows + 1
                .Row = lngRow
            End If

            For i = 0 To LCODS.Tables(0).Rows.Count - 1
                If Val(LCODS.Tables(0).Rows(i).Item("OrdQty")) > 0 Then
                    ' In append mode the grid grows just before each row is written, so .Row never
                    ' points past MaxRows.
                    If ChkInsert.Checked = False Then .MaxRows = .MaxRows + 1
                    .Col = 1
                    .Text = CStr(1)
                    .Col = 2
                    .Text = Trim(txtItem.Text)
                    .CellTag = CStr(Val(TxtItCode.Tag))
                    .Col = 3
                    .Text = Trim(TxtItSize.Text)
                    .Col = 4
                    .Text = Trim(TxtItColor.Text)
                    .Col = 5
                    .Text = Trim(txtItStyle.Text)
                    .Col = 7
                    .Text = Trim(txtStyle.Text)
                    .Col = 6
                    .Text = Trim(txtstylies.Text)
                    .CellTag = Val(txtstylies.Tag)
                    .Col = COLPOSITION
                    .Col = COLCONS
                    .Text = Format(Val(txtCons.Text), "#0.000")
                    .Col = COLCONSUOM
                    .Text = Trim(TextBoxConsUom.Text)
                    .CellTag = Val(TextBoxConsUom.Tag)
                    ' The consumption UOM id and the quantity UOM tag are kept for the
                    ' QtyCalculations call below. The quantity UOM text is kept for
                    ' AmountCalculations.
                    intUomszs = Val(TextBoxConsUom.Tag)
                    .Col = COLUOM
                    .Text = Trim(txtUOMQTY.Text)
                    .CellTag = Val(txtUOMQTY.Tag)
                    dblUomQty = Val(txtUOMQTY.Tag)
                    strUomSzs = Trim(txtUOMQTY.Text)
                    .Col = ColCurrc
                    .Text = Trim(txtcurrency.Text)
                    .Col = COLSOURCE
                    .Text = Trim(CboSource.Text)
                    .CellTag = Trim(txtRemarks.Tag)
                    .Col = ColSuppliedby
                    .Text = Trim(cmbsuppliedby.Text)
                    .Col = ColSupplier
                    .Text = Trim(txtSupplier.Text)
                    .CellTag = Val(txtSupplier.Tag)
                    .Col = COLREMARKS
                    .Text = Trim(txtRemarks.Text)
                    .Col = COLREQDT
                    If DtReqDt.Checked = True Then
                        .Text = Trim(DtReqDt.Text)
                    Else : .Text = ""
                    End If
                    ' Same-size overrides column 3, written earlier from TxtItSize, with the
                    ' source row's Sizes. When it is off, the entry-field value is written again.
                    If ChkSameSize.Checked = True Then
                        .Col = 3
                        .Text = Trim(LCODS.Tables(0).Rows(i).Item("Sizes"))
                    Else
                        .Col = 3
                        .Text = Trim(TxtItSize.Text)
                    End If
                    ' Same-colour likewise replaces column 4 with the source row's code and name,
                    ' joined as "code-name".
                    If ChkSameColor.Checked = True Then
                        .Col = 4
                        .Text = Trim(LCODS.Tables(0).Rows(i).Item("ColorCode")) & "-" & Trim(LCODS.Tables(0).Rows(i).Item("Color"))
                    Else
                        .Col = 4
                        .Text = Trim(TxtItColor.Text)
                    End If
                    ' Column 8 holds the order number and its id only for order-wise loading. The
                    ' style-wise source rows are not read for an order.
                    If rdoOrderwise.Checked = True Then
                        .Col = 8
                        .Text = Trim(LCODS.Tables(0).Rows(i).Item("OrderNo"))
                        .CellTag = Trim(LCODS.Tables(0).Rows(i).Item("OrderId"))
                    Else
                        .Col = 8
                        .Text = ""
                    End If

                    ' Columns not used by the chosen type get empty text and a "0" tag, so
                    ' colour-only rows carry no size id and size-only rows carry no colour id.
                    If Inttype = 1 Then
                        .Col = 9
                        .Text = Trim(LCODS.Tables(0).Rows(i).Item("ColorCode")) & "-" & Trim(LCODS.Tables(0).Rows(i).Item("Color"))
                        .CellTag = Val(LCODS.Tables(0).Rows(i).Item("ColorId"))
                        .Col = COLGARSIZE
                        .Text = ""
                        .CellTag = CStr(0)
                    ElseIf Inttype = 2 Then
                        .Col = 9
                        .Text = ""
                        .CellTag = CStr(0)
                        .Col = COLGARSIZE
                        .Text = Trim(LCODS.Tables(0).Rows(i).Item("Sizes"))
                        .CellTag = Val(LCODS.Tables(0).Rows(i).Item("SizeId"))
                    ElseIf Inttype = 3 Then
                        .Col = 9
                        .Text = Trim(LCODS.Tables(0).Rows(i).Item("ColorCode")) & "-" & Trim(LCODS.Tables(0).Rows(i).Item("Color"))
                        .CellTag = Val(LCODS.Tables(0).Rows(i).Item("ColorId"))
                        .Col = COLGARSIZE
                        .Text = Trim(LCODS.Tables(0).Rows(i).Item("Sizes"))
                        .CellTag = Val(LCODS.Tables(0).Rows(i).Item("SizeId"))
                    End If
                    .Col = COLORDERQTY
                    .Text = Val(LCODS.Tables(0).Rows(i).Item("OrdQty"))
                    .Col = COLALLOW
                    .Text = Format(Val(txtAllow.Text), "#0.00")
                    ' The base quantity from the UOM, order quantity and consumption is raised by
                    ' the allowance percentage and then rounded up to a whole number. Example: a
                    ' base of 10.2 with 5 allowance gives 10.2 + 0.51 = 10.71, and Ceiling makes
                    ' it 11. Rounding to 2 places afterwards leaves that whole number unchanged.
                    Qty = QtyCalculations(intUomszs, dblUomQty, Val(LCODS.Tables(0).Rows(i).Item("OrdQty")), Val(txtCons.Text))
                    Qty = Val(Qty) + (Qty * Val(txtAllow.Text)) / 100
                    Qty = System.Math.Round(System.Math.Ceiling(Qty), 2)
                    ' Column 16 shows the rounded-up required quantity that also feeds the amount.
                    .Col = 16
                    .Text = Format(Qty, "#0.00")
                    .Col = COLRATEUOM
                    .Text = txtUOMRate.Text
                    .CellTag = Val(txtUOMRate.Tag)
                    intUomclr = Val(txtUOMRate.Tag)
                    strUomClr = Trim(txtUOMRate.Text)
                    .Col = COLRATE
                    .Text = Val(txtrate.Text)
                    dblRate = Val(txtrate.Text)
                    ' The amount comes from AmountCalculations using both UOM texts, the rate UOM
                    ' id, the quantity UOM tag, the required quantity and the rate. It is rounded
                    ' to 2 decimals for display.
                    Dblamount = System.Math.Round(Val(AmountCalculations(strUomSzs, strUomClr, intUomclr, dblUomQty, Qty, dblRate)), 2)

                    .Col = COLAMOUNT
                    .Text = Format(Dblamount, "#0.00")
                    .Col = COLREMARKS
                    ' The remarks cell tag receives lngMaxno, so every row added in one call
                    ' carries the same value.
                    .CellTag = Val(lngMaxno)
                    .Col = Colspno
                    .CellTag = "N"
                    .Text = CStr(0)
                    ' The row advances only after a row is filled. Skipped zero-quantity rows use
                    ' no grid row, which matches the IntIns count made in insert mode.
                    .Row = .Row + 1
                End If
            Next
        End With
    End Function
    ''' <summary>
    ''' Reads the trim master row for lngTrimid and stores its ItemType in txtrate.Tag and its Unit
    ''' in txtItStyle.Tag. DsTrimDetails is typed Object, so its members are resolved at run time.
    ''' </summary>
    Public Function Retitem(ByVal lngTrimid As Long) As DataSet
        Dim StrQuery As String
        Dim DsTrimDetails As Object = New DataSet()
        ' Val turns the id into a number before it is placed in the query text.
        StrQuery = "Select * from tbltrimmst where Trimid=" & Val(lngTrimid)
        DsTrimDetails = ExecuateQuery(StrQuery)
        ' Both checks are needed: with no table or no row, the two tags keep their previous
        ' values.
        If DsTrimDetails.tables.count <> 0 Then
            If DsTrimDetails.tables(0).rows.count <> 0 Then
                With DsTrimDetails.tables(0).rows(0)
                    txtrate.Tag = Trim(.item("ItemType"))
                    txtItStyle.Tag = Trim(.item("Unit"))
                End With
            End If
        End If
    End Function

    ''' <summary>
    ''' Forwards the click to BtnInsert_Click with the same sender and event arguments.
    ''' </summary>
    Private Sub Label26_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        BtnInsert_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Each grouping radio button's CheckedChanged calls OptSelect. The event fires for both the
    ''' button being cleared and the one being set, so OptSelect can run twice per switch. It reads
    ''' only current states, so the second run reaches the same result.
    ''' </summary>
    Private Sub RdoNoOpt_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdoNoOpt.CheckedChanged
        OptSelect()
    End Sub
    ''' <summary>
    ''' Maps the grouping buttons to OptSel codes: none 1, colour 2, size 3, colour and size 4. It
    ''' enables only the same-colour or same-size boxes that apply and always clears both, so an
    ''' earlier tick cannot carry over.
    ''' </summary>
    Private Sub OptSelect()
        If RdoNoOpt.Checked = True Then
            OptSel = 1
            ChkSameColor.Enabled = False
            ChkSameColor.Checked = False
            ChkSameSize.Enabled = False
            ChkSameSize.Checked = False
        ElseIf RdoGColor.Checked = True Then
            OptSel = 2
            ChkSameColor.Enabled = True
            ChkSameColor.Checked = False
            ChkSameSize.Enabled = False
            ChkSameSize.Checked = False
        ElseIf RdoGSize.Checked = True Then
            OptSel = 3
            ChkSameSize.Enabled = True
            ChkSameSize.Checked = False
            ChkSameColor.Enabled = False
            ChkSameColor.Checked = False
        ElseIf RdoGColSize.Checked = True Then
            ChkSameColor.Enabled = True
            ChkSameColor.Checked = False
            ChkSameSize.Enabled = True
            ChkSameSize.Checked = False
            OptSel = 4
        Else
            ' When no grouping button is checked, checking RdoNoOpt raises its CheckedChanged,
            ' which calls OptSelect again through the first branch. The assignments here then
            ' repeat that branch's state.
            RdoNoOpt.Checked = True
            OptSel = 1
            ChkSameColor.Enabled = False
            ChkSameColor.Checked = False
            ChkSameSize.Enabled = False
            ChkSameSize.Checked = False
        End If
        ' SetOpt receives the code just chosen, after the check boxes are set.
        SetOpt(OptSel)
    End Sub

    Private Sub RdoGSize_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdoGSize.CheckedChanged
        OptSelect()
    End Sub
    Private Sub RdoGColor_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdoGColor.CheckedChanged
        OptSelect()
    End Sub

    Private Sub RdoGColSize_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdoGColSize.CheckedChanged
        OptSelect()
    End Sub
End Class
