' Validates the item-entry fields of the fabric specification form and appends the entered fabric
' item to grdFabricDetails. BtnInsert_Click runs Valid_toInsert, raises the running counter
' lngMaxno, then calls T_InsertItems. T_InsertItems either writes one grid row directly through
' T_InsertItemsWithNoOption, or goes through T_InsertItemWithColorOrSize, which collects an order,
' color, size or color-size table and passes it to LoadColorSize. Afterwards the total quantity
' box is reset from its tag, and ClearItems empties the per-item fields when ChkClear is ticked.
' Init separately returns the form to header-entry mode.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class FrmFabricSpec1
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Returns True when the input is not acceptable and False only after every check passes, so
    ''' callers exit on True. Checks run in a fixed order and stop at the first failure. A failure
    ''' shows a message box, marks the control through ShowError and focuses it when it is enabled.
    ''' Selections are judged by Val of the control's Tag, so a tag whose numeric value is zero
    ''' counts as nothing picked.
    ''' </summary>
    Public Function Valid_toInsert() As Boolean
        Dim flag As Boolean = True
        Valid_toInsert = flag
        ' Clears error marks left by an earlier failed attempt before any new one is set.
        DisposeError()
        ''ITEM CHECK'
        If Val((txtItem.Tag)) = 0 Then

            MsgBox("Please Select the Item", MsgBoxStyle.Information, Me.Text)
            ShowError(txtItem, "Please Select the Item")
            If txtItem.Enabled Then
                txtItem.Focus()
            End If
            Exit Function
        End If

        ''COLOR CHECK'
        If Val(txtcolor.Tag) = 0 And Not (ChkSameColor.Checked) Then

            ' Reached only when no color id is set and ChkSameColor is unticked; ticking that box
            ' lets the item pass without its own color.
            MsgBox("Please Select the Item Color", MsgBoxStyle.Information, Me.Text)
            ShowError(txtcolor, "Please Select the Item Color")
            If txtcolor.Enabled Then
                txtcolor.Focus()
            End If
            Exit Function
        End If

        If Val(txtUOMRate.Tag) = 0 Then
            MsgBox("Please Select the UOM For Rate", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            ShowError(txtUOMRate, "Please Select the UOM For Rate")
            If txtUOMRate.Enabled Then
                txtUOMRate.Focus()
            End If
            Exit Function
        End If


        If Val(txtUOMQTY.Tag) = 0 Then
            MsgBox("Please Select the UOM For Qty", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            ShowError(txtUOMQTY, "Please Select the UOM For Qty")
            If txtUOMQTY.Enabled Then
                txtUOMQTY.Focus()
            End If
            Exit Function
        End If

        If Len((txtposition.Text)) = 0 Then
            MsgBox("Please Enter the Position", MsgBoxStyle.Information, Me.Text)
            ShowError(txtposition, "Please Enter the Position")
            If txtposition.Enabled Then
                txtposition.Focus()
            End If
            Exit Function
        End If

        ' The error mark goes on txtstylies rather than on the Orderwise and Stylewise option
        ' buttons.
        If rdoOrderwise.Checked = False And rdoStylewise.Checked = False Then


            MsgBox("Please Select the any one Option(Orderwise or Stylewise)", MsgBoxStyle.Information, Me.Text)
            ShowError(txtstylies, "Please Select the any one Option(Orderwise or Stylewise)")
            If txtstylies.Enabled Then
                txtstylies.Focus()
            End If
            Exit Function
        End If


        ' Val reads only a leading number, so text that does not start with one gives 0 and is
        ' refused just like a literal zero.
        If Val(txtCons.Text) = 0 Then
            MsgBox("Please Enter the Consumption", MsgBoxStyle.Information, Me.Text)
            ShowError(txtCons, "Please Enter the Consumption")
            If txtCons.Enabled Then
                txtCons.Focus()
            End If
            Exit Function
        End If


        If Len((txtcurrency.Text)) = 0 Then
            MsgBox("Please Enter the Currency", MsgBoxStyle.Information, Me.Text)
            ShowError(txtcurrency, "Please Enter the Currency")
            If txtcurrency.Enabled Then
                txtcurrency.Focus()
            End If
            Exit Function
        End If


        ' The list checks apply only when chkVaries is ticked and RdoNoOpt is off; RdoGColSize
        ' needs both lists. T_InsertItemWithColorOrSize depends on this when it joins its color
        ' and size filters.
        If (chkVaries.Checked = True) And (RdoNoOpt.Checked = False) Then
            If RdoGColor.Checked = True Then

                If LstDesign.CheckedIndices.Count = 0 Then
                    MsgBox("Select Atleast One Color", MsgBoxStyle.Information, Me.Text)
                    If LstDesign.Enabled = True Then
                        LstDesign.Focus()
                    End If
                    ShowError(LstDesign, "Select Atleast One Color")
                    Exit Function
                End If
            ElseIf RdoGSize.Checked = True Then
                If LstSize.CheckedIndices.Count = 0 Then
                    MsgBox("Select Atleast One Size", MsgBoxStyle.Information, Me.Text)
                    ShowError(LstSize, "Select Atleast One Size")
                    If LstSize.Enabled = True Then
                        LstSize.Focus()
                    End If
                    Exit Function
                End If
            ElseIf RdoGColSize.Checked = True Then
                If LstDesign.CheckedIndices.Count = 0 Then
                    MsgBox("Select Atleast One Color", MsgBoxStyle.Information, Me.Text)
                    ShowError(LstDesign, "Select Atleast One Color")
                    If LstDesign.Enabled = True Then
                        LstDesign.Focus()
                    End If
                    Exit Function
                End If
                If LstSize.CheckedIndices.Count = 0 Then
                    MsgBox("Select Atleast One Size", MsgBoxStyle.Information, Me.Text)
                    ShowError(LstSize, "Select Atleast One Size")
                    If LstSize.Enabled = True Then
                        LstSize.Focus()
                    End If
                    Exit Function
                End If
            End If
        End If
        ' Reaching here means every check passed.
        flag = False
        Valid_toInsert = flag
    End Function


    ''' <summary>
    ''' Inserts the entered item only when Valid_toInsert returns False. lngMaxno is raised before
    ''' the insert, so T_InsertItemsWithNoOption tags the new row with the new number.
    ''' </summary>
    Private Sub BtnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInsert.Click
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        If Valid_toInsert = True Then Exit Sub

        lngMaxno = lngMaxno + 1
        ' Scrolls the grid back to its first column before rows are written.
        grdFabricDetails.LeftCol = 1
        T_InsertItems()
        ' Once the grid holds more than nine rows, TopRow is set to MaxRows less COLGARSIZE,
        ' bringing the bottom of the grid into view because new rows are appended there.
        If grdFabricDetails.MaxRows > 9 Then
            grdFabricDetails.TopRow = grdFabricDetails.MaxRows - COLGARSIZE
        End If
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub


    ''' <summary>
    ''' Puts the form back into header entry. It clears the fields, enables the header and disables
    ''' the detail section, copies the current company name and id from gblCompDet, and leaves the
    ''' cursor in txtIpono.
    ''' </summary>
    Private Sub Init()
        LabelTrackChanges.Tag = ""
        ClearFrm()
        Ena_DisHdr(True)
        Ena_DisDtl(False)
        lblCompany.Text = gblCompDet.Company
        lblCompany.Tag = gblCompDet.CompanyId

        txtIpono.Focus()
    End Sub
    ''' <summary>
    ''' Appends exactly one row at the bottom of grdFabricDetails from the current entry fields,
    ''' with no per-order, color or size breakdown. Ids go in CellTag beside the visible text. Only
    ''' T_InsertItems calls it, and only when RdoNoOpt and rdoStylewise are both checked.
    ''' </summary>
    Sub T_InsertItemsWithNoOption()
        Dim tprValue As Double
        Dim Pp As Long, Pc As Long
        Dim Prc As Double, Pam As Double
        Dim cOrderId As String

        With grdFabricDetails

            ' Growing MaxRows and then moving to it makes the new last row current for every .Col
            ' and .Text pair that follows.
            .MaxRows = .MaxRows + 1
            .Row = .MaxRows

            .Col = 1
            .Text = 1

            .Col = 2
            .Text = Trim(txtItem.Text) & "/" & Trim(txtcomposition.Text)
            .CellTag = Val(TxtItCode.Tag)

            .Col = 3
            .Text = Trim(txtGSM.Text)

            .Col = 4
            .Text = Trim(txtcolor.Text)
            .CellTag = Val(txtcolor.Tag)
            .Col = 5
            .Text = Trim(txtreference.Text)

            .Col = 6
            .Text = Trim(txtstylies.Text)
            .CellTag = Val(txtstylies.Tag)

            .Col = 7
            .Text = Trim(txtStyle.Text)

            ' Columns 8 and 9 and the size column stay blank with zero tags, since this row is not
            ' split by color or size.
            .Col = 8
            .Text = ""

            .Col = 9
            .Text = ""
            .CellTag = 0

            .Col = COLGARSIZE
            .Text = ""
            .CellTag = 0
            .Col = COLPOSITION
            .Text = Trim(txtposition.Text)

            .Col = COLORDERQTY
            .Text = Val(TxtTotqty.Text)
            'Added
            .Col = COLCONS
            .Text = Format(Val(txtCons.Text), "#0.000")

            .Col = COLALLOW
            .Text = Format(Val(txtAllow.Text), "#0.00")

            ' Total quantity is order quantity times consumption, using consumption as rounded to
            ' three places for display. That product is divided by 12 and rounded to three places,
            ' then raised by the allowance percent and rounded to two. For quantity 120,
            ' consumption 1.5 and allowance 5, the steps give 180, then 15, then 15.75.
            tprValue = Val(TxtTotqty.Text) * Format(Val(txtCons.Text), "#0.000")
            tprValue = Math.Round(tprValue / 12, 3)
            tprValue = Val(tprValue) + ((tprValue * Val(txtAllow.Text)) / 100)
            tprValue = Math.Round(tprValue, 2)

            .Col = COLTOTALQTY
            .Text = Format(tprValue, "#0.00")

            .Col = 16
            .Text = Trim(txtUOMQTY.Text)
            .CellTag = Val(txtUOMQTY.Tag)

            .Col = COLRATEUOM
            .Text = txtUOMRate.Text
            .CellTag = Val(txtUOMRate.Tag)

            .Col = COLRATE
            .Text = Val((txtrate.Text))
            ' Amount is total quantity times rate, rounded to two places. With 15.75 and a rate of
            ' 4 it is 63.00.
            Prc = Format(Math.Round(Val(tprValue) * Val(txtrate.Text), 2), "#0.00")
            .Col = COLAMOUNT
            .Text = Format(Prc, "#0.00")
            .Col = ColCurrc
            .Text = Trim(txtcurrency.Text)

            .Col = COLSOURCE
            .Text = Trim(CboSource.Text)

            .Col = ColSuppliedby
            .Text = Trim(cmbsuppliedby.Text)

            .Col = ColSupplier
            .Text = Trim(txtSupplier.Text)
            .CellTag = Val(txtSupplier.Tag)

            .Col = COLREMARKS
            .Text = Trim(txtRemarks.Text)

            ' The current column is still COLREMARKS, so the running number lngMaxno is stored as
            ' the remarks cell's tag.
            .CellTag = Val(lngMaxno)
            .Col = COLREQDT
            ' The required date is written only when its checkbox is ticked; otherwise the cell is
            ' left blank.
            If DtReqDt.Checked = True Then
                .Text = Trim(DtReqDt.Text)
            Else
                .Text = ""
            End If

            .Col = Colspno
            .CellTag = "N"
            .Text = 0
        End With
        TxtItCode.Focus()
    End Sub
    ''' <summary>
    ''' The single-row path needs both RdoNoOpt and rdoStylewise. Every other combination, including
    ''' Orderwise with no grouping, goes through T_InsertItemWithColorOrSize with the order id held
    ''' in txtIpono's tag.
    ''' </summary>
    Private Sub T_InsertItems()
        If RdoNoOpt.Checked = True And rdoStylewise.Checked = True Then
            T_InsertItemsWithNoOption()
        Else
            T_InsertItemWithColorOrSize(Val(txtIpono.Tag))
        End If

        ''---------- ADDED ON 17 JULY
        TxtTotqty.Text = Val(TxtTotqty.Tag)

        ' TxtTotqty has already been reset from its tag whether or not clearing happens. The
        ' remaining item fields are emptied only when ChkClear is ticked.
        If ChkClear.Checked = True Then
            ClearItems()
        End If

    End Sub
    ''' <summary>
    ''' Empties the per-item inputs and their id tags, and resets the grouping to RdoNoOpt with
    ''' chkVaries off. txtUOMQTY, txtcurrency, txtstylies, txtStyle, the source and supplied-by
    ''' boxes, the required date and the Orderwise or Stylewise choice keep their values, so the
    ''' next Valid_toInsert finds them still filled.
    ''' </summary>
    Sub ClearItems()
        txtAllow.Text = ""
        TxtItCode.Text = ""
        TxtItCode.Tag = ""
        txtGSM.Text = ""
        txtGSM.Tag = ""
        txtItem.Text = ""
        txtItem.Tag = ""
        txtrate.Tag = ""
        txtcolor.Text = ""
        txtcolor.Tag = ""
        txtcomposition.Text = ""
        txtcomposition.Tag = ""
        txtrate.Text = ""
        txtCons.Text = ""
        chkVaries.Checked = False
        ' With RdoNoOpt back on, the next Stylewise insert takes the single-row path unless a
        ' grouping is chosen again.
        RdoNoOpt.Checked = True
        ChkSameColor.Enabled = False
        txtposition.Text = ""
        txtreference.Text = ""
        txtSupplier.Text = ""
        txtSupplier.Tag = ""
        txtUOMRate.Text = ""
        txtUOMRate.Tag = ""
        txtRemarks.Text = ""
        BtnInsert.Tag = ""

    End Sub
    ''' <summary>
    ''' Builds the data table for a grouped insert and passes it to LoadColorSize. The mode is 0 for
    ''' the order list, 1 for colors, 2 for sizes and 3 for color with size. Without chkVaries the
    ''' whole matching table is copied from Ds. With chkVaries, a filter is built from the checked
    ''' list items and the rows come from GetColorSizeDircectDS. Stylewise uses the Style tables and
    ''' Orderwise the Order tables.
    ''' </summary>
    Public Sub T_InsertItemWithColorOrSize(ByVal lngOrderid As Long)
        Dim ctr As Integer
        Dim rst As New DataSet
        Dim sOrderList As String, sOrders As String, sColor As String, sSize As String
        If rdoOrderwise.Checked = True And RdoNoOpt.Checked = True Then

            If chkVaries.Checked = False Then 'No Varies
                ' Copy is needed because a DataTable that already belongs to Ds cannot be added to
                ' a second DataSet.
                rst.Tables.Add(Ds.Tables("OrderList").Copy())
                If Not rst Is Nothing Then Call LoadColorSize(rst, 0)
            Else ' With Varies
                ' An empty filter is passed when no order is checked.
                sOrderList = ""
                If LstOrderNo.CheckedIndices.Count > 0 Then
                    sOrders = "("
                    For ctr = 0 To LstOrderNo.Items.Count - 1
                        If LstOrderNo.GetItemChecked(ctr) = True Then sOrders = sOrders & Val(VB6.GetItemData(LstOrderNo, ctr)) & ","
                    Next
                    ' Each checked order's item data is added to a comma list, and Left drops the
                    ' trailing comma before the closing bracket. Checked ids 12 and 15 give
                    ' (12,15).
                    sOrders = Microsoft.VisualBasic.Left(sOrders, Len(sOrders) - 1) & ")"
                    sOrderList = " Orderid in " & sOrders
                End If
                rst = GetColorSizeDircectDS("OrderList", sOrderList)
                If Not rst Is Nothing Then Call LoadColorSize(rst, 0)
            End If
        ElseIf RdoGColor.Checked = True Then
            If chkVaries.Checked = False Then
                If rdoStylewise.Checked Then
                    rst.Tables.Add(Ds.Tables("StyleColor").Copy())
                Else
                    rst.Tables.Add(Ds.Tables("OrderColor").Copy())
                End If

                If Not rst Is Nothing Then Call LoadColorSize(rst, 1)

            Else
                ' Nothing is inserted when chkVaries is ticked but no color is checked.
                ' Valid_toInsert requires a checked color in this mode when RdoNoOpt is off.
                If LstDesign.CheckedIndices.Count > 0 Then
                    sOrderList = ""
                    If LstOrderNo.CheckedIndices.Count > 0 Then
                        sOrders = "("
                        For ctr = 0 To LstOrderNo.Items.Count - 1
                            If LstOrderNo.GetItemChecked(ctr) = True Then sOrders = sOrders & Val(VB6.GetItemData(LstOrderNo, ctr)) & ","
                        Next
                        sOrders = Microsoft.VisualBasic.Left(sOrders, Len(sOrders) - 1) & ")"
                        ' The order clause ends in " and " so the color clause can follow it
                        ' directly.
                        sOrderList = " Orderid in " & sOrders & " and "
                    End If

                    sColor = "("
                    For ctr = 0 To LstDesign.Items.Count - 1
                        If LstDesign.GetItemChecked(ctr) = True Then sColor = sColor & Val(VB6.GetItemData(LstDesign, ctr)) & ","
                    Next
                    sColor = Microsoft.VisualBasic.Left(sColor, Len(sColor) - 1) & ")"
                    sOrderList = sOrderList & " ColorId in " & sColor

                    If rdoStylewise.Checked Then
                        rst = GetColorSizeDircectDS("StyleColor", sOrderList)
                    Else
                        rst = GetColorSizeDircectDS("OrderColor", sOrderList)
                    End If

                    If Not rst Is Nothing Then Call LoadColorSize(rst, 1)

                End If
            End If
        ElseIf RdoGSize.Checked = True Then


            If chkVaries.Checked = False Then

                If rdoStylewise.Checked Then
                    rst.Tables.Add(Ds.Tables("StyleSize").Copy())
                Else
                    rst.Tables.Add(Ds.Tables("OrderSize").Copy())
                End If

                If Not rst Is Nothing Then Call LoadColorSize(rst, 2)
            Else
                ' As with colors, an empty size list means nothing is inserted.
                If LstSize.CheckedIndices.Count > 0 Then
                    sOrderList = ""
                    If LstOrderNo.CheckedIndices.Count > 0 Then
                        sOrders = "("
                        For ctr = 0 To LstOrderNo.Items.Count - 1
                            If LstOrderNo.GetItemChecked(ctr) = True Then sOrders = sOrders & Val(VB6.GetItemData(LstOrderNo, ctr)) & ","
                        Next
                        sOrders = Microsoft.VisualBasic.Left(sOrders, Len(sOrders) - 1) & ")"
                        sOrderList = " Orderid in " & sOrders & " and "
                    End If
                    sSize = "("
                    For ctr = 0 To LstSize.Items.Count - 1
                        If LstSize.GetItemChecked(ctr) = True Then sSize = sSize & Val(VB6.GetItemData(LstSize, ctr)) & ","
                    Next
                    sSize = Microsoft.VisualBasic.Left(sSize, Len(sSize) - 1) & ")"
                    sOrderList = sOrderList & " SizeId In " & sSize

                    If rdoStylewise.Checked Then
                        rst = GetColorSizeDircectDS("StyleSize", sOrderList)
                    Else
                        rst = GetColorSizeDircectDS("OrderSize", sOrderList)
                    End If

                    If Not rst Is Nothing Then Call LoadColorSize(rst, 2)

                End If
            End If
        ElseIf RdoGColSize.Checked = True Then

            If chkVaries.Checked = False Then
                If rdoStylewise.Checked Then
                    rst.Tables.Add(Ds.Tables("StyleColorSize").Copy())
                Else
                    rst.Tables.Add(Ds.Tables("OrderColorSize").Copy())
                End If

                If Not rst Is Nothing Then Call LoadColorSize(rst, 3)
            Else

                ' The order, color and size clauses are each built only when their list has
                ' checks, and the size clause carries its own leading " and ". Valid_toInsert has
                ' already required at least one checked color and one checked size here, so the
                ' pieces join into one condition.
                sOrderList = ""
                If LstOrderNo.CheckedIndices.Count > 0 Then
                    sOrders = "("
                    For ctr = 0 To LstOrderNo.Items.Count - 1
                        If LstOrderNo.GetItemChecked(ctr) = True Then sOrders = sOrders & Val(VB6.GetItemData(LstOrderNo, ctr)) & ","
                    Next
                    sOrders = Microsoft.VisualBasic.Left(sOrders, Len(sOrders) - 1) & ")"
                    sOrderList = " Orderid in " & sOrders & " and "
                End If
                If LstDesign.CheckedIndices.Count > 0 Then
                    sColor = "("
                    For ctr = 0 To LstDesign.Items.Count - 1
                        If LstDesign.GetItemChecked(ctr) = True Then sColor = sColor & Val(VB6.GetItemData(LstDesign, ctr)) & ","
                    Next
                    sColor = Microsoft.VisualBasic.Left(sColor, Len(sColor) - 1) & ")"
                    sOrderList = sOrderList & " ColorId in " & sColor
                End If

                If LstSize.CheckedIndices.Count > 0 Then
                    sSize = "("
                    For ctr = 0 To LstSize.Items.Count - 1
                        If LstSize.GetItemChecked(ctr) = True Then sSize = sSize & Val(VB6.GetItemData(LstSize, ctr)) & ","
                    Next
                    sSize = Microsoft.VisualBasic.Left(sSize, Len(sSize) - 1) & ")"
                    sOrderList = sOrderList & " and SizeId in " & sSize
                End If

                If rdoStylewise.Checked Then
                    rst = GetColorSizeDircectDS("StyleColorSize", sOrderList)
                Else
                    rst = GetColorSizeDircectDS("OrderColorSize", sOrderList)
                End If

                If Not rst Is Nothing Then Call LoadColorSize(rst, 3)

            End If
        End If
        TxtItCode.Focus()
    End Sub


End Class
