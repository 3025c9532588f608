' Copies the checked rows of grdOrder into grdDetails and converts each detail row's PO quantity
' into purchase units through a one-step or two-step conversion panel. It also toggles row
' selection and manages the tax grid with a tax lookup. Conversion factors, unit names and a "Y"
' flag are kept in CellTags of the target grdDetails row, whose number comes from txtEstimate.Tag
' or txtSndEst.Tag. The order is: the Add button validates the panel, writes the tags, then calls
' PostActualQty, which reads those tags back and puts the actual quantity in the COLUNIT tag.
' Every CellTag and Text access acts on the grid's current Row/Col cursor, so each read or write
' is preceded by setting both.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Partial Public Class frmTrimPurchaseOrder
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Appends one grdDetails row for each grdOrder row whose column 1 evaluates to 1, copying
    ''' text, tags and formatted quantities column by column. Existing detail rows are kept, so
    ''' every call adds to what is already there.
    ''' </summary>
    Private Sub SetDetails()

        Dim lngRow As Integer
        ' Serial numbering continues from GetMaxPoslno and is incremented before each appended
        ' row, e.g. a maximum of 4 and two checked rows gives 5 and 6.
        lngPoSlNo = GetMaxPoslno()
        For lngRow = 1 To grdOrder.MaxRows

            grdOrder.Row = lngRow
            ' Markers such as "Locked", "Close" or "NA" in column 1 give Val = 0, so those rows
            ' are skipped just like unchecked ones.
            grdOrder.Col = 1
            'To Get the Item
            If Val(grdOrder.Text) = 1 Then
                ' The grid grows first so that MaxRows is the index of the new row for every
                ' SetText and CellTag below.
                grdDetails.MaxRows = grdDetails.MaxRows + 1
                lngPoSlNo = lngPoSlNo + 1
                grdDetails.Row = grdDetails.MaxRows
                'Item Head
                grdOrder.Col = 1
                grdDetails.SetText(1, grdDetails.MaxRows, Trim(grdOrder.Text))
                grdDetails.Row = grdDetails.MaxRows
                grdDetails.Col = 1
                ' SetText takes explicit coordinates, but CellTag works on the cursor cell, so Row
                ' and Col are set before each tag copy.
                grdDetails.CellTag = Trim(grdOrder.CellTag)
                'Ref By
                grdOrder.Col = 2
                grdDetails.SetText(2, grdDetails.MaxRows, Val(grdOrder.Text))
                grdDetails.Col = 2
                ' Unlike the other columns, the column 2 tag holds the new PO serial number rather
                ' than a tag copied from grdOrder.
                grdDetails.CellTag = Val(lngPoSlNo)
                'Dia
                grdOrder.Col = 3
                grdDetails.SetText(3, grdDetails.MaxRows, Trim(grdOrder.Text))
                grdDetails.Col = 3
                grdDetails.CellTag = Trim(grdOrder.CellTag)
                'Item Spec Head
                grdOrder.Col = 4
                grdDetails.SetText(4, grdDetails.MaxRows, Trim(grdOrder.Text))
                grdDetails.Col = 4
                grdDetails.CellTag = Trim(grdOrder.CellTag)
                'Item Spec Gren 
                grdOrder.Col = 5
                grdDetails.SetText(5, grdDetails.MaxRows, Trim(grdOrder.Text))
                'Item Spec Yarn
                grdOrder.Col = 6
                grdDetails.SetText(6, grdDetails.MaxRows, Trim(grdOrder.Text))
                grdDetails.Row = grdDetails.MaxRows
                grdDetails.Col = 6
                grdDetails.CellTag = Trim(grdOrder.CellTag)
                'Item Spec Mill
                grdOrder.Col = 7
                grdDetails.SetText(7, grdDetails.MaxRows, Trim(grdOrder.Text))
                ' The column 5 tag is copied here, after column 7's text, and passes through Val,
                ' so a non-numeric source tag becomes 0.
                grdDetails.Col = 5
                grdOrder.Col = 5
                grdDetails.CellTag = Val(grdOrder.CellTag)
                'Fin Type
                grdOrder.Col = 8
                grdDetails.SetText(8, grdDetails.MaxRows, Trim(grdOrder.Text))
                grdDetails.Row = grdDetails.MaxRows
                grdDetails.Col = 8
                grdDetails.CellTag = Trim(grdOrder.CellTag)
                'Width 
                grdOrder.Col = 9
                grdDetails.SetText(9, grdDetails.MaxRows, Trim(grdOrder.Text))
                grdDetails.Col = 9
                grdDetails.CellTag = Trim(grdOrder.CellTag)
                ' Size
                grdOrder.Col = COLSIZE
                grdDetails.SetText(COLSIZE, grdDetails.MaxRows, Trim(grdOrder.Text))
                grdDetails.Col = COLSIZE
                grdDetails.CellTag = Trim(grdOrder.CellTag)
                'Stock Qty
                grdOrder.Col = COLSTOCK
                ' Quantities go through Val and a two-decimal format, so a blank source cell
                ' becomes "0.00".
                grdDetails.SetText(COLSTOCK, grdDetails.MaxRows, Format(Val(grdOrder.Text), "#0.00"))
                'Estimate Qty
                grdOrder.Col = COLESTQTY
                grdDetails.SetText(COLESTQTY, grdDetails.MaxRows, Format(Val(grdOrder.Text), "#0.00"))
                'Allowance
                grdOrder.Col = COLALLOW
                grdDetails.SetText(COLALLOW, grdDetails.MaxRows, Format(Val(grdOrder.Text), "#0.00"))
                'Total Req
                grdOrder.Col = COLTOTQTY
                grdDetails.SetText(COLTOTQTY, grdDetails.MaxRows, Format(Val(grdOrder.Text), "#0.00"))
                'Quotation
                grdOrder.Col = 16
                grdDetails.SetText(16, grdDetails.MaxRows, Format(Val(grdOrder.Text), "#0.00"))

                'Unit
                grdOrder.Col = COLUNIT
                ' Unit is copied only when the source has text, leaving the detail cell as it was
                ' otherwise.
                If Len(grdOrder.Text) <> 0 Then grdDetails.SetText(COLUNIT, grdDetails.MaxRows, Trim(grdOrder.Text))
                'Rate
                grdOrder.Col = COLRATE
                ' Rate and amount keep four decimals, unlike the two-decimal quantity columns.
                grdDetails.SetText(COLRATE, grdDetails.MaxRows, Format(Val(grdOrder.Text), "#0.0000"))
                'Amount
                grdOrder.Col = COLAMT
                grdDetails.SetText(COLAMT, grdDetails.MaxRows, Format(Val(grdOrder.Text), "#0.0000"))
                'ReqDt
                grdOrder.Col = COLReqDt
                grdDetails.SetText(COLReqDt, grdDetails.MaxRows, Format(Val(grdOrder.Text), "#0.000"))

            End If

        Next lngRow
        ' Runs once, after all checked rows have been copied.
        chkApproved()
    End Sub

    Private Sub txtPlus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlus.TextChanged
        CalcTotal()

    End Sub
    ''' <summary>
    ''' Resets the conversion state of one detail row: factor tags to 0, unit-name tags to "", the
    ''' column 16 text and tag, the actual-quantity tag in COLUNIT, and the "Y" flag in COLRATE.
    ''' </summary>
    Private Sub ClearAllConversion(ByVal lngActRow As Long)
        With grdDetails
            .Row = lngActRow
            .Col = COLITSTYLE
            .CellTag = 0
            .Col = COLSTOCK
            .CellTag = ""
            .Col = COLESTQTY
            .CellTag = 0
            .Col = COLALLOW
            .CellTag = 0
            .Col = COLTOTQTY
            .CellTag = ""
            .Col = 16
            .CellTag = 0
            .Text = ""
            .Col = COLUNIT
            .CellTag = ""
            .Col = COLRATE
            .CellTag = ""
        End With
    End Sub
    ''' <summary>
    ''' Stores a one-step conversion: factor in the COLITSTYLE tag, unit name in the COLSTOCK tag,
    ''' converted quantity in the COLESTQTY tag, PO quantity as column 16 text, and the "Y" flag in
    ''' COLRATE.
    ''' </summary>
    Private Sub PostFirstConvertedQty()

        If Not Valid_FirstConvert() Then Exit Sub

        With grdDetails
            ' The target row comes from txtEstimate.Tag; an empty Tag gives Val = 0.
            .Row = Val(txtEstimate.Tag)
            .Col = COLITSTYLE
            .CellTag = Val(txtFstPer.Text)
            .Col = COLSTOCK
            .CellTag = Trim(cboFstUnit.Text)
            .Col = COLESTQTY
            .CellTag = Val(txtFstQty.Text)
            .Col = 16
            ' PO quantity is kept as cell text, which PostActualQty reads back as the quantity to
            ' be multiplied.
            .Text = Val(txtFstPoQty.Text)
            .Col = COLRATE
            .CellTag = "Y"
            ' Must come after the tag writes above, because PostActualQty reads these same tags.
            PostActualQty(Val(txtEstimate.Tag))

        End With
        ' Reached only after validation passes; a failed check exits earlier, leaving the panel's
        ' entries in place for correction.
        Convert_First(False)
    End Sub
    ''' <summary>
    ''' Close keeps whatever has already been posted to the row, whereas Cancel clears it.
    ''' </summary>
    Private Sub btnFstClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFstClose.Click

        Convert_First(False)

    End Sub

    Private Sub btnFstCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFstCancel.Click
        ' Cancel wipes every conversion tag of the row, including any earlier posted actual
        ' quantity.
        ClearAllConversion(Val(txtEstimate.Tag))
        Convert_First(False)
    End Sub

    Private Sub btnFstAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFstAdd.Click

        PostFirstConvertedQty()

    End Sub
    ''' <summary>
    ''' Stores a two-step conversion: first factor and unit in the COLITSTYLE/COLSTOCK tags,
    ''' intermediate quantity in COLESTQTY, second factor and unit in the COLALLOW/COLTOTQTY tags,
    ''' and the final converted quantity as the column 16 tag beside the PO quantity in its text.
    ''' </summary>
    Private Sub PostSecondConvertedQty()
        If Not Valid_SecConvert() Then Exit Sub
        With grdDetails
            .Row = Val(txtSndEst.Tag)
            .Col = COLITSTYLE
            .CellTag = Val(txtFstUnitPer.Text)
            .Col = COLSTOCK
            .CellTag = Trim(cboFstUnitPer.Text)
            .Col = COLESTQTY
            .CellTag = Val(txtFstConvQty.Text)
            .Col = COLALLOW
            .CellTag = Val(txtSndUnitPer.Text)
            .Col = COLTOTQTY
            .CellTag = Trim(cboSndUnitPer.Text)
            .Col = 16
            .Text = Val(txtConvPoQty.Text)
            .CellTag = Val(txtSndConvQty.Text)
            .Col = COLRATE
            .CellTag = "Y"
            PostActualQty(Val(txtSndEst.Tag))
        End With
        Convert_Sec(False)

    End Sub
    Private Sub btnSndCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSndCancel.Click

        ClearAllConversion(Val(txtSndEst.Tag))
        Convert_Sec(False)


    End Sub

    Private Sub btnSndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSndClose.Click

        Convert_Sec(False)

    End Sub

    ''' <summary>
    ''' Recomputes the first-conversion quantity on every keystroke in the factor box.
    ''' </summary>
    Private Sub txtFstPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFstPer.TextChanged
        Calc_FirstConv()
    End Sub

    Private Sub Calculate_Conversion()
        Dim dblCalc As Double

        If Val(txtFstPer.Text) <> 0 Then
            dblCalc = Format(Val(txtTotalQty.Text) / Val(txtFstPer.Text), "#0.00")
            If CInt(dblCalc) = Val(dblCalc) Then
                dblCalc = CInt(dblCalc)
            Else
                dblCalc = CInt(dblCalc) + 1
            End If
        End If
    End Sub

    Private Sub grdRate_ClickEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_ClickEvent) Handles grdRate.ClickEvent
        Costing(False)
    End Sub

    Private Sub grpCostPnl_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpCostPnl.DoubleClick
        Costing(False)
    End Sub

    Private Sub cboFstUnitPer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFstUnitPer.SelectedIndexChanged
        ' A blank selection leaves the label's previous text unchanged.
        If Trim(cboFstUnitPer.Text) <> "" Then lblUnitPer.Text = "Unit Per " & Trim(cboFstUnitPer.Text)
    End Sub
    ''' <summary>
    ''' Rounds total divided by the factor up to a whole number, after the quotient has first been
    ''' rounded to two decimals. E.g. 25 / 10 = 2.50, Int 2 ≠ 2.5, giving 3; 20 / 10 = 2.00 gives 2;
    ''' 100.4 / 10 = 10.04 gives 11. A zero factor leaves txtFstQty unchanged.
    ''' </summary>
    Private Sub Calc_FirstConv()
        Dim dblCalc As Double
        'Estimate 
        If Val(txtFstPer.Text) <> 0 Then
            ' Format returns text that Option Strict Off converts back to Double, so dblCalc holds
            ' the two-decimal value.
            dblCalc = Format(Val(txtTotalQty.Text) / Val(txtFstPer.Text), "#0.00")
            If Int(dblCalc) = Val(dblCalc) Then
                txtFstQty.Text = Int(dblCalc)
            Else
                txtFstQty.Text = Int(dblCalc) + 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' The unit does not enter the formula; choosing it just refreshes the computed quantity.
    ''' </summary>
    Private Sub cboFstUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFstUnit.SelectedIndexChanged
        Calc_FirstConv()
    End Sub

    ''' <summary>
    ''' Enter (key code 13) or F2 moves focus along txtEstimate, cboFstUnit, txtFstPer, txtFstPoQty,
    ''' then btnFstAdd.
    ''' </summary>
    Private Sub txtEstimate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEstimate.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = VB6.KeyCodeConstants.vbKeyF2 Then cboFstUnit.Focus()
    End Sub

    Private Sub cboFstUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFstUnit.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = VB6.KeyCodeConstants.vbKeyF2 Then txtFstPer.Focus()
    End Sub

    Private Sub txtFstPer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFstPer.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = VB6.KeyCodeConstants.vbKeyF2 Then txtFstPoQty.Focus()
    End Sub

    Private Sub txtFstPoQty_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFstPoQty.KeyDown
        If e.KeyCode = VB6.KeyCodeConstants.vbKeyF2 Or e.KeyCode = 13 Then btnFstAdd.Focus()
    End Sub
    ''' <summary>
    ''' Two chained round-up divisions. E.g. total 250 with first factor 12 gives 20.83, so 21; then
    ''' 21 with second factor 6 gives 3.50, so 4. The second step runs only when both factors are
    ''' non-zero, and it reads the txtFstConvQty value just written.
    ''' </summary>
    Private Sub Calc_SecondConv()
        Dim dblCalc As Double

        'Convert
        If Val(txtFstUnitPer.Text) <> 0 Then
            dblCalc = Format(Val(txtSndTotalQty.Text) / Val(txtFstUnitPer.Text), "#0.00")

            If Val(dblCalc) <> Int(dblCalc) Then
                txtFstConvQty.Text = Int(dblCalc) + 1
            Else
                txtFstConvQty.Text = Int(dblCalc)
            End If

            If Val(txtSndUnitPer.Text) <> 0 Then
                dblCalc = Format(Val(txtFstConvQty.Text) / Val(txtSndUnitPer.Text), "#0.00")
                If Val(dblCalc) <> Int(dblCalc) Then
                    txtSndConvQty.Text = Int(dblCalc) + 1
                Else
                    txtSndConvQty.Text = Int(dblCalc)
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Returns False (the default) at the first failed check, after showing a message and focusing
    ''' the offending box. It returns True only when both factors and the PO quantity are non-zero
    ''' and the PO quantity does not exceed the converted quantity.
    ''' </summary>
    Private Function Valid_SecConvert() As Boolean
        If Val(txtFstUnitPer.Text) = 0 Then
            MsgBox("Please Enter the Unit Per Qty", MsgBoxStyle.Critical, Text)
            txtFstUnitPer.Focus()
            Exit Function
        End If
        If Val(txtSndUnitPer.Text) = 0 Then
            MsgBox("Please Enter the Unit Per Qty", MsgBoxStyle.Critical, Text)
            txtSndUnitPer.Focus()
            Exit Function
        End If
        If Val(txtConvPoQty.Text) = 0 Then
            MsgBox("Please Enter the Po Qty", MsgBoxStyle.Critical, Text)
            txtConvPoQty.Focus()
            Exit Function
        End If
        ' Equality is allowed: with a converted quantity of 4, a PO quantity of 4 passes and 5 is
        ' rejected.
        If Val(txtConvPoQty.Text) > Val(txtSndConvQty.Text) Then
            MsgBox("Po Qty Should be Less than the Converted Qty", MsgBoxStyle.Critical, Text)
            txtConvPoQty.Focus()
            Exit Function
        End If
        Valid_SecConvert = True


    End Function
    ''' <summary>
    ''' Checks in order: factor, unit name, PO quantity, then PO quantity not above the converted
    ''' quantity. This path requires a unit name, but Valid_SecConvert checks neither unit combo.
    ''' </summary>
    Private Function Valid_FirstConvert() As Boolean


        If Val(txtFstPer.Text) = 0 Then
            MsgBox(" Please Enter the Unit Per Quantity", MsgBoxStyle.Critical, Text)
            txtFstPer.Focus()
            Exit Function
        End If
        If Trim(cboFstUnit.Text) = "" Then
            MsgBox(" Please Enter the Unit ", MsgBoxStyle.Critical, Text)
            cboFstUnit.Focus()
            Exit Function
        End If
        If Val(txtFstPoQty.Text) = 0 Then
            MsgBox("Please Enter the Po Qty", MsgBoxStyle.Critical, Text)
            txtFstPoQty.Focus()
            Exit Function
        End If
        ' On this failure focus goes to the converted-quantity box, not the PO box.
        If Val(txtFstQty.Text) < Val(txtFstPoQty.Text) Then
            MsgBox("Po Qty Should be Less than the Converted Qty", MsgBoxStyle.Critical, Text)
            txtFstQty.Focus()
            Exit Function
        End If
        Valid_FirstConvert = True

    End Function
    Private Sub btnSndAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSndAdd.Click

        PostSecondConvertedQty()

    End Sub

    Private Sub txtFstUnitPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFstUnitPer.TextChanged
        Calc_SecondConv()
    End Sub

    Private Sub txtSndUnitPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSndUnitPer.TextChanged
        Calc_SecondConv()
    End Sub

    Private Sub cboFstUnitPer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFstUnitPer.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = VB6.KeyCodeConstants.vbKeyF2 Then txtFstUnitPer.Focus()
    End Sub

    Private Sub txtFstUnitPer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFstUnitPer.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = VB6.KeyCodeConstants.vbKeyF2 Then cboSndUnitPer.Focus()
    End Sub

    Private Sub cboSndUnitPer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSndUnitPer.SelectedIndexChanged

    End Sub

    Private Sub cboSndUnitPer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSndUnitPer.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = VB6.KeyCodeConstants.vbKeyF2 Then txtSndUnitPer.Focus()
    End Sub

    Private Sub txtSndUnitPer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSndUnitPer.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = VB6.KeyCodeConstants.vbKeyF2 Then txtConvPoQty.Focus()
    End Sub

    Private Sub txtConvPoQty_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtConvPoQty.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = VB6.KeyCodeConstants.vbKeyF2 Then btnSndAdd.Focus()
    End Sub

    Private Sub txtPlus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPlus.KeyPress
        ' Setting e.Handled to CheckNumber's result suppresses the typed character whenever it
        ' returns True.
        e.Handled = CheckNumber(txtPlus.Text, 3, e, txtPlus.SelectionStart)
    End Sub

    ''' <summary>
    ''' Computes the row's actual quantity into the COLUNIT tag based on the style letter in the
    ''' column 6 tag. "F": PO quantity × first factor, e.g. 3 × 10 = "30.00". "S": PO quantity ×
    ''' first × second factor, e.g. 4 × 12 × 6 = "288.00". Any other style copies the PO quantity
    ''' unformatted. A zero or missing factor counts as 1. It returns no value.
    ''' </summary>
    Private Function PostActualQty(ByVal lngActRow As Long)


        Dim dblConv As Double
        Dim dblNormal As Double
        Dim strUnitSty As String
        Dim dblAllow As Double

        With grdDetails
            .Row = lngActRow
            .Col = 6
            strUnitSty = Trim(.CellTag)
            If strUnitSty = "F" Then
                .Col = COLITSTYLE
                If Val(.CellTag) <> 0 Then
                    dblConv = Val(.CellTag)
                Else
                    dblConv = 1
                End If
                .Col = 16
                dblNormal = Val(.Text)
                .Col = COLUNIT
                ' The unit name shown comes from the panel combo, not from the stored tag, and is
                ' written only when the combo has text.
                If Len(cboFstUnit.Text) <> 0 Then .Text = Trim(cboFstUnit.Text)
                .CellTag = Format(Val(dblNormal) * Val(dblConv), "#0.00")
            ElseIf strUnitSty = "S" Then
                .Col = COLITSTYLE
                If Val(.CellTag) <> 0 Then
                    dblConv = Val(.CellTag)
                Else
                    dblConv = 1
                End If

                ' In the "S" case, the COLALLOW tag holds the second factor written by
                ' PostSecondConvertedQty.
                .Col = COLALLOW
                If Val(.CellTag) <> 0 Then
                    dblAllow = Val(.CellTag)
                Else
                    dblAllow = 1
                End If

                .Col = 16
                dblNormal = Val(.Text)
                .Col = COLUNIT
                If Len(cboSndUnitPer.Text) <> 0 Then .Text = Trim(cboSndUnitPer.Text)
                .CellTag = Format(Val(dblNormal) * Val(dblConv) * Val(dblAllow), "#0.00")

            Else
                ' Rows without a conversion style keep their unit text; only the tag is set.
                .Col = 16
                dblNormal = Val(.Text)
                .Col = COLUNIT
                .CellTag = Val(dblNormal)
            End If

        End With

    End Function

    Private Sub cboPlus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPlus.SelectedIndexChanged
        CalcTotal()
    End Sub

    Private Sub chkCombSelect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCombSelect.CheckedChanged

        ' Does nothing until blnLoad is True, so setting the checkbox during loading does not
        ' change the grid.
        If Not blnLoad Then Exit Sub
        If chkCombSelect.Checked = True Then
            chkCombSelect.Text = "All Selected"
            SelectAll(grdOrder, True)
        Else
            chkCombSelect.Text = "Check For All"
            SelectAll(grdOrder, False)

        End If

    End Sub

    ''' <summary>
    ''' Writes 1 or 0 into column 1 of every data row except rows whose column 1 text is "Locked",
    ''' "Close" or "NA". The loop starts at 1, so the header row is untouched.
    ''' </summary>
    Private Sub SelectAll(ByVal grd As AxFPSpread.AxvaSpread, ByVal blnCheck As Boolean)

        Dim lngRow As Long

        With grd
            For lngRow = 1 To .MaxRows
                .Row = lngRow
                .Col = 1
                If .Text <> "Locked" And .Text <> "Close" And .Text <> "NA" Then
                    If blnCheck Then .Text = 1 Else .Text = 0
                End If
            Next lngRow
        End With

    End Sub

    Private Sub grdDetails_DblClick(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grdDetails.DblClick
        ' Only a double-click on the column 1 header cell (row 0) toggles selection; blnSelectAll
        ' makes successive double-clicks alternate between select and clear.
        If e.row = 0 Then
            If e.col = 1 Then
                If blnSelectAll Then
                    SelectAll(grdDetails, False)
                    blnSelectAll = False
                Else
                    SelectAll(grdDetails, True)
                    blnSelectAll = True
                End If
            End If
        End If
    End Sub

    Private Sub txtFstPer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFstPer.KeyPress
        e.Handled = CheckNumber(txtFstPer.Text, 0, e, txtFstPer.SelectionStart)
    End Sub

    Private Sub txtFstPoQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFstPoQty.KeyPress
        e.Handled = CheckNumber(txtFstPoQty.Text, 0, e, txtFstPoQty.SelectionStart)
    End Sub

    Private Sub txtFstUnitPer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFstUnitPer.KeyPress
        e.Handled = CheckNumber(txtFstUnitPer.Text, 0, e, txtFstUnitPer.SelectionStart)
    End Sub

    Private Sub txtSndUnitPer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSndUnitPer.KeyPress
        e.Handled = CheckNumber(txtSndUnitPer.Text, 0, e, txtSndUnitPer.SelectionStart)
    End Sub

    Private Sub txtConvPoQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConvPoQty.KeyPress
        e.Handled = CheckNumber(txtConvPoQty.Text, 0, e, txtConvPoQty.SelectionStart)
    End Sub
    ''' <summary>
    ''' Grows the tax grid by one row; when a row is active, a blank row is also inserted at that
    ''' position.
    ''' </summary>
    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click
        grdTaxDtl.MaxRows = grdTaxDtl.MaxRows + 1
        If grdTaxDtl.ActiveRow <> 0 Then grdTaxDtl.InsertRows(grdTaxDtl.ActiveRow, 1)
    End Sub

    Private Sub btColorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColorSub.Click

        With grdTaxDtl
            ' Shrinking and then regrowing MaxRows leaves the row count where Delete_Row left it.
            Call Delete_Row(.ActiveRow, grdTaxDtl, 1)
            .MaxRows = .MaxRows - 1
            .MaxRows = .MaxRows + 1
        End With

    End Sub


    ''' <summary>
    ''' Only F2 in column 1 opens the tax search; other keys and columns fall through without
    ''' action.
    ''' </summary>
    Private Sub grdTaxDtl_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdTaxDtl.KeyDownEvent
        With grdTaxDtl
            If e.keyCode = VB6.KeyCodeConstants.vbKeyF2 Then
                If .ActiveCol = 1 Then
                    GridTaxHelp(Val(grdTaxDtl.ActiveRow))
                Else
                    Exit Sub
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Uses the column 4 text as the search key for TaxMaster. When a tax is returned, it fills
    ''' name and percentage in columns 2 and 3, then recalculates tax totals. Columns 5 and 6 are
    ''' filled only when SubType is "Y", so otherwise any earlier sub-tax values there stay in
    ''' place. If nothing is returned, the row is left unchanged.
    ''' </summary>
    Private Sub GridTaxHelp(ByVal lngActRow As Long)
        Dim objGblSearch As New clsGblSearch
        Dim strTaxSearch As clsGblSearch.TaxType
        With grdTaxDtl
            .Row = lngActRow
            .Col = 4
            strTaxSearch = objGblSearch.TaxMaster(Trim(.Text))
            If strTaxSearch.Ret = True Then
                .Row = lngActRow
                .Col = 2
                .Text = Trim(strTaxSearch.TaxName)
                .Col = 3
                .Text = Trim(strTaxSearch.taxPer)
                If strTaxSearch.SubType = "Y" Then
                    .Col = 5
                    .Text = Trim(strTaxSearch.SubTaxName)
                    .Col = 6
                    .Text = Trim(strTaxSearch.SurCharge)
                End If
                Calculate_TaxTotal()
            End If
        End With
    End Sub
#Region " Windows Form Designer generated code "
#End Region 
End Class
