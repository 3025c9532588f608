' Adds trim-specification rows to the grdTrimDetails spread grid from the item-entry fields on
' this form. When BlnMstAuto is set, key handlers on the description, size, colour and style boxes
' open a distinct-value lookup over QryTrimmst and write the chosen value back. BtnInsert_Click
' runs Valid_toInsert, increments lngMaxno and then calls T_InsertItems. T_InsertItems either
' writes one row directly or builds a colour/size dataset that it hands to LoadColorSize. After
' each insert the total quantity is reset from its Tag, and the entry fields are cleared when
' ChkClear is ticked.
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class FrmTrimSpec
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "
#End Region

    Private Sub txtItdesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItdesc.KeyDown
        ' Lookups run only in auto mode; otherwise Enter and F2 reach the textbox unchanged.
        If BlnMstAuto = False Then Exit Sub
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Dim objSearch As New clsGblSearch
            Dim sRetvalue As clsGblSearch.GeneralDistinctHlp
            ' Blank descriptions are excluded, and a type or content filter is appended only when
            ' that Tag holds a positive id, e.g. txtItem.Tag "4" with an empty txtContent.Tag
            ' gives "len(ItemDesc)>0 and TypeId=4".
            Dim strCondition As String = "len(ItemDesc)>0"
            If Val(txtItem.Tag) > 0 Then
                strCondition = strCondition & " and TypeId=" & Val(txtItem.Tag)
            End If
            If Val(txtContent.Tag) > 0 Then
                strCondition = strCondition & " and Contentid=" & Val(txtContent.Tag)
            End If
            ' The trimmed current text is passed as the starting search value, and the textbox is
            ' overwritten only when Ret is True, so a cancelled lookup keeps what was typed.
            sRetvalue = objSearch.GeneralDistinctHelp("ItemDesc", "Trim Description", "QryTrimmst", strCondition, Trim(txtItdesc.Text))
            If sRetvalue.Ret = True Then txtItdesc.Text = Trim(sRetvalue.RetVal)
            objSearch = Nothing
            sRetvalue = Nothing
        End If

    End Sub

    Private Sub txtItSize_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItSize.KeyDown
        If BlnMstAuto = False Then Exit Sub
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Dim objSearch As New clsGblSearch
            Dim sRetvalue As clsGblSearch.GeneralDistinctHlp
            ' Same filter-building pattern as the description lookup, applied to the size column.
            Dim strCondition As String = "len(ItSize)>0"
            If Val(txtItem.Tag) > 0 Then
                strCondition = strCondition & " and TypeId=" & Val(txtItem.Tag)
            End If
            If Val(txtContent.Tag) > 0 Then
                strCondition = strCondition & " and Contentid=" & Val(txtContent.Tag)
            End If
            sRetvalue = objSearch.GeneralDistinctHelp("ItSize", "Item Size", "QryTrimmst", strCondition, Trim(txtItSize.Text))
            If sRetvalue.Ret = True Then txtItSize.Text = Trim(sRetvalue.RetVal)
            objSearch = Nothing
            sRetvalue = Nothing
        End If
    End Sub

    Private Sub txtITColor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtITColor.KeyDown
        If BlnMstAuto = False Then Exit Sub
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Dim objSearch As New clsGblSearch
            Dim sRetvalue As clsGblSearch.GeneralDistinctHlp
            ' Same filter-building pattern, applied to the colour column.
            Dim strCondition As String = "len(ItColor)>0"
            If Val(txtItem.Tag) > 0 Then
                strCondition = strCondition & " and TypeId=" & Val(txtItem.Tag)
            End If
            If Val(txtContent.Tag) > 0 Then
                strCondition = strCondition & " and Contentid=" & Val(txtContent.Tag)
            End If
            sRetvalue = objSearch.GeneralDistinctHelp("ItColor", "Item Color", "QryTrimmst", strCondition, Trim(txtITColor.Text))
            If sRetvalue.Ret = True Then txtITColor.Text = Trim(sRetvalue.RetVal)
            objSearch = Nothing
            sRetvalue = Nothing
        End If


    End Sub

    Private Sub txtItStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItStyle.KeyDown
        If BlnMstAuto = False Then Exit Sub
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Dim objSearch As New clsGblSearch
            Dim sRetvalue As clsGblSearch.GeneralDistinctHlp
            ' Same filter-building pattern, applied to the style column.
            Dim strCondition As String = "len(ItStyle)>0"
            If Val(txtItem.Tag) > 0 Then
                strCondition = strCondition & " and TypeId=" & Val(txtItem.Tag)
            End If
            If Val(txtContent.Tag) > 0 Then
                strCondition = strCondition & " and Contentid=" & Val(txtContent.Tag)
            End If
            sRetvalue = objSearch.GeneralDistinctHelp("ItStyle", "Item Style", "QryTrimmst", strCondition, Trim(txtItStyle.Text))
            If sRetvalue.Ret = True Then txtItStyle.Text = Trim(sRetvalue.RetVal)
            objSearch = Nothing
            sRetvalue = Nothing
        End If


    End Sub
    ''' <summary>
    ''' Returns True when a check fails and False only when every check passes, so BtnInsert_Click
    ''' exits on True. Checks stop at the first failure in this order: item, item code (non-auto
    ''' mode only), description, consumption, colour/size list selections, then process name. Each
    ''' failure shows a message, marks the control with ShowError and focuses it when enabled.
    ''' </summary>
    Function Valid_toInsert() As Boolean
        ' Starts as True so that every Exit Function below reports failure; only the final step
        ' sets False.
        Valid_toInsert = True
        If Val(txtItem.Tag) = 0 Then
            MsgBox("Please Select the Item", MsgBoxStyle.Information, Text)
            ShowError(txtItem, "Please Select the Item")
            If txtItem.Enabled = True Then txtItem.Focus()
        ElseIf Microsoft.VisualBasic.Len(Trim(TxtItCode.Tag)) = 0 And BlnMstAuto = False Then
            MsgBox("Please Select the Item From Master", MsgBoxStyle.Information, Text)
            ShowError(TxtItCode, "Please Select the Item Code")
            If TxtItCode.Enabled = True Then TxtItCode.Focus()
        ElseIf Microsoft.VisualBasic.Len(Trim(txtItdesc.Text)) = 0 Then
            MsgBox("Please Enter the Item Description", MsgBoxStyle.Information, Text)
            ShowError(txtItdesc, "Please Enter the Item Description")
            If txtItdesc.Enabled = True Then txtItdesc.Focus()
        ElseIf Val(txtCons.Text) = 0 Then
            MsgBox("Please Enter the Consumption", MsgBoxStyle.Information, Text)
            ShowError(txtCons, "Please Enter the Consumption")
            If txtCons.Enabled = True Then txtCons.Focus()
        Else
            ' List selections are checked only when chkVaries is ticked and a grouping other than
            ' RdoNoOpt is chosen; the colour-and-size grouping needs both lists, and colour is
            ' checked first.
            If chkVaries.Checked = True And RdoNoOpt.Checked = False Then
                If RdoGColor.Checked = True Then
                    If LstDesign.CheckedIndices.Count = 0 Then
                        MsgBox("Select Atleast One Color", MsgBoxStyle.Information, Text)
                        If LstDesign.Enabled = True Then LstDesign.Focus()
                        ShowError(LstDesign, "Select Atleast One Color")
                        Exit Function
                    End If
                ElseIf RdoGSize.Checked = True Then
                    If LstSize.CheckedIndices.Count = 0 Then
                        MsgBox("Select Atleast One Size", MsgBoxStyle.Information, Text)
                        ShowError(LstSize, "Select Atleast One Size")
                        If LstSize.Enabled = True Then LstSize.Focus()
                        Exit Function
                    End If
                ElseIf RdoGColSize.Checked = True Then
                    If LstDesign.CheckedIndices.Count = 0 Then
                        MsgBox("Select Atleast One Color", MsgBoxStyle.Information, Text)
                        ShowError(LstDesign, "Select Atleast One Color")
                        If LstDesign.Enabled = True Then LstDesign.Focus()
                        Exit Function
                    End If
                    If LstSize.CheckedIndices.Count = 0 Then
                        MsgBox("Select Atleast One Size", MsgBoxStyle.Information, Text)
                        ShowError(LstSize, "Select Atleast One Size")
                        If LstSize.Enabled = True Then LstSize.Focus()
                        Exit Function
                    End If
                End If
            End If
            ' The process name is required only when ChkProcess is ticked; its length is taken
            ' untrimmed, so text made only of spaces passes.
            If ChkProcess.Checked = True Then
                If Microsoft.VisualBasic.Len(TxtProcess.Text) = 0 Then
                    MsgBox("Please Enter Process Name", MsgBoxStyle.Information, Text)
                    ShowError(TxtProcess, "Please Enter Process Name")
                    If TxtProcess.Enabled = True Then TxtProcess.Focus()
                    Exit Function
                End If
            End If
            Valid_toInsert = False
        End If
    End Function
    Private Sub BtnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInsert.Click
        Cursor.Current = Cursors.WaitCursor

        If Valid_toInsert() = True Then Exit Sub
        ' The counter is raised before any row is written, so the row added by
        ' T_InsertItemsWithNoOption carries the new value in ColInsertid.
        lngMaxno = lngMaxno + 1

        With grdTrimDetails
            .LeftCol = 1
            Call T_InsertItems()
            ' Scrolls so the newest rows stay visible, e.g. with MaxRows 25 the top row becomes
            ' 15; with 9 or fewer rows nothing scrolls.
            If .MaxRows > 9 Then .TopRow = .MaxRows - 10
            Call MasterLock(BlnMstAuto)
        End With
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Clears the form, enables the header and disables the detail area, shows the company name and
    ''' stores its id in the label Tag, then focuses the order field.
    ''' </summary>
    Private Sub Init()

        Call ClearFrm()

        Call Ena_DisHdr(True)
        Call Ena_DisDtl(False)
        lblCompany.Text = gblCompDet.Company

        lblCompany.Tag = gblCompDet.CompanyId

        txtIpono.Focus()
    End Sub

    ''' <summary>
    ''' Writes one grid row straight from the entry fields, with no colour or size breakdown.
    ''' </summary>
    Sub T_InsertItemsWithNoOption()
        With grdTrimDetails
            Dim lngRow As Long
            ' MaxRows grows by one in both branches; with ChkInsert ticked a blank row is inserted
            ' at the active row, otherwise the new last row is used.
            If ChkInsert.Checked = True Then
                .MaxRows = .MaxRows + 1
                lngRow = .ActiveRow
                .InsertRows(lngRow, 1)
                .Row = .ActiveRow
            Else
                .MaxRows = .MaxRows + 1
                .Row = .MaxRows
            End If
            Dim dblCalc, dblFigure As Double
            .Col = 1 : .Text = 1
            .Col = 2 : .Text = Trim(TxtItCode.Text)
            .Col = Coltrimid : .Text = Val(TxtItCode.Tag)
            .Col = 3 : .Text = Trim(txtItem.Text) : .CellTag = Val(txtItem.Tag)
            .Col = 4 : .Text = Trim(txtContent.Text) : .CellTag = Val(txtContent.Tag)
            .Col = 5 : .Text = Trim(txtItdesc.Text)
            ' Outside auto mode, the descriptive cells become static text, so they cannot be
            ' edited in the grid; in auto mode they keep their default type.
            If BlnMstAuto = False Then .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            .Col = 6 : .Text = Trim(txtITColor.Text)
            If BlnMstAuto = False Then .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            .Col = 7 : .Text = ""
            .Col = 8 : .Text = Trim(txtItSize.Text)
            If BlnMstAuto = False Then .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            .Col = 9 : .Text = ""
            .Col = 10 : .Text = Trim(txtItStyle.Text)
            If BlnMstAuto = False Then .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            ' Consumption is stored to three decimals, and the estimate below uses that same
            ' rounded value.
            .Col = 11 : .Text = Format(Val(txtCons.Text), "#0.000")
            .Col = 12 : .Text = Val(TxtTotqty.Text)
            .Col = 13 : .Text = Val(txtAllow.Text)
            ' The estimate is quantity times consumption plus the allowance percentage, e.g. qty
            ' 500, consumption 0.125, allowance 4: 62.5 + 2.5 = 65.
            dblFigure = Val(TxtTotqty.Text) * CDbl(Format(Val(txtCons.Text), "#0.000"))
            dblFigure = Val(dblFigure) + ((dblFigure * Val(txtAllow.Text)) / 100)
            ' With a divisor the result is divided and rounded up to a whole number: 65/12 =
            ' 5.4167 rounds to 5, 5 < 5.42, so 6. A fraction that rounds to .00 is not bumped,
            ' e.g. 60.03/12 = 5.0025 stays 5.
            If Val(txtdiv.Text) > 0 Then
                dblCalc = Math.Round(dblFigure / Val(txtdiv.Text), 0)
                If dblCalc < Math.Round(dblFigure / Val(txtdiv.Text), 2) Then
                    dblCalc = dblCalc + 1
                End If
                .Col = ColDivide : .Text = Val(txtdiv.Text)
            Else
                ' Without a divisor the figure is rounded up to a whole number: 65.2 becomes 66,
                ' 65.7 becomes 66, and 65 stays 65. The divide column is stored as 0.
                If Math.Round(dblFigure, 0) < Val(dblFigure) Then
                    dblFigure = Math.Round(dblFigure, 0) + 1
                Else
                    dblFigure = Math.Round(dblFigure)
                End If
                dblCalc = Val(dblFigure)
                .Col = ColDivide : .Text = 0
            End If
            .Col = ColEstQty : .Text = Val(dblCalc)
            .Col = 16 : .Text = Trim(CboSource.Text)
            .Col = ColTspno : .Text = 0
            .Col = ColProcess : .Text = Trim(TxtProcess.Text)
            .Col = ColNomVendor : .Text = Trim(txtSupplier.Text) : .CellTag = Val(txtSupplier.Tag)
            ' An empty unit combobox defaults the unit to "Nos".
            .Col = ColUnit : .Text = IIf(Microsoft.VisualBasic.Len(Trim(cboUnit.Text)) = 0, "Nos", Trim(cboUnit.Text))
            .Col = ColType
            ' The type comes from the style Tag: "O" or "P" (any case) are kept, and anything
            ' else, including an empty Tag, becomes "T".
            If UCase(txtItStyle.Tag) = "O" Then
                .Text = "O"
            ElseIf UCase(txtItStyle.Tag) = "P" Then
                .Text = "P"
            Else
                .Text = "T"
            End If
            .Col = ColInsertid : .Text = Val(lngMaxno)
            .Col = ColReqDt
            ' A required date is written only when the date picker's checkbox is ticked; otherwise
            ' the cell is empty.
            If DtReqDt.Checked = True Then
                .Text = Trim(DtReqDt.Text)
            Else
                .Text = ""
            End If
        End With
    End Sub

    Private Sub T_InsertItems()
        ' RdoNoOpt selects the single-row writer; any other grouping goes through the colour/size
        ' path, which is passed the order id held in txtIpono.Tag.
        If RdoNoOpt.Checked = True Then
            Call T_InsertItemsWithNoOption()
        Else
            Call T_InsertItemWithColorOrSize(Val(txtIpono.Tag))
        End If
        ' The total quantity is restored from its Tag after every insert, whether or not the
        ' fields are cleared.
        TxtTotqty.Text = Val(TxtTotqty.Tag)
        ' Entry fields are cleared only when ChkClear is ticked, so repeated inserts of the same
        ' item are possible.
        If ChkClear.Checked = True Then Call ClearItems()
    End Sub

    ''' <summary>
    ''' Resets the item-entry fields to the no-option state; allowance text is cleared, but divisor,
    ''' unit, supplier and required date are left for the next item. Setting CboSource.SelectedIndex
    ''' to 0 needs at least one entry in that combobox.
    ''' </summary>
    Public Sub ClearItems()
        txtAllow.Text = ""
        TxtItCode.Text = ""
        TxtItCode.Tag = ""
        txtITColor.Text = ""
        txtITColor.Tag = ""
        txtItem.Text = ""
        txtItem.Tag = ""
        txtItStyle.Tag = ""
        txtItdesc.Text = ""
        txtItSize.Text = ""
        txtItSize.Tag = ""
        txtItStyle.Text = ""
        txtContent.Tag = ""
        txtContent.Text = ""
        txtCons.Text = ""
        CboSource.SelectedIndex = 0
        chkVaries.Checked = False
        RdoNoOpt.Checked = True
        ChkInsert.Checked = False
        ChkSameColor.Checked = False
        ChkSameColor.Enabled = False
        chkSameSize.Checked = False
        chkSameSize.Enabled = False
        ChkProcess.Checked = False
        TxtProcess.Text = ""
        TxtProcess.Enabled = False
        BtnInsert.Tag = ""
    End Sub

    ''' <summary>
    ''' Builds a dataset of colours (mode 1), sizes (mode 2) or colour-size pairs (mode 3) and
    ''' passes it to LoadColorSize. When chkVaries is unticked, the whole matching table from
    ''' ColSizeDs is used; when ticked, GetColorSizeDircect is queried with an IN filter of the
    ''' checked list ids.
    ''' </summary>
    Sub T_InsertItemWithColorOrSize(ByVal lngOrderid As Long)

        Dim ItWhere As String
        Dim dsTemp As New DataSet
        Dim strclr, strsize As String
        Dim intLp As Integer
        If RdoGColor.Checked = True Then
            ' This parses as (Checked = True) = False, so the branch runs when chkVaries is
            ' unticked.
            If chkVaries.Checked = True = False Then
                ' The table is copied because a DataTable can belong to only one DataSet.
                dsTemp.Tables.Add(ColSizeDs.Tables("tblColor").Copy)
                Call LoadColorSize(dsTemp, 1)
            ElseIf LstDesign.CheckedIndices.Count > 0 Then
                ' Builds a list such as "(3,7,12," and then replaces the trailing comma to give
                ' "(3,7,12)"; the CheckedIndices test above guarantees at least one id, so the cut
                ' removes a comma rather than the bracket.
                strclr = "("
                For intLp = 0 To LstDesign.Items.Count - 1
                    If LstDesign.GetItemChecked(intLp) = True Then strclr = strclr & Val(VB6.GetItemData(LstDesign, intLp)) & ","
                Next
                strclr = Microsoft.VisualBasic.Left(strclr, Microsoft.VisualBasic.Len(strclr) - 1) & ")"
                ItWhere = " and ColorSlno in " & strclr
                dsTemp = GetColorSizeDircect(Val(txtIpono.Tag), "Color", ItWhere)
                Call LoadColorSize(dsTemp, 1)
            End If
        ElseIf RdoGSize.Checked = True Then
            If chkVaries.Checked = True = False Then
                dsTemp.Tables.Add(ColSizeDs.Tables("tblSize").Copy)
                Call LoadColorSize(dsTemp, 2)
            ElseIf LstSize.CheckedIndices.Count > 0 Then
                ' Same IN-list construction as for colours, using the size item data.
                strsize = "("
                For intLp = 0 To LstSize.Items.Count - 1
                    If LstSize.GetItemChecked(intLp) = True Then strsize = strsize & Val(VB6.GetItemData(LstSize, intLp)) & ","
                Next
                strsize = Microsoft.VisualBasic.Left(strsize, Microsoft.VisualBasic.Len(strsize) - 1) & ")"
                ItWhere = " and SizeSlno in " & strsize
                dsTemp = GetColorSizeDircect(Val(txtIpono.Tag), "Size", ItWhere)
                Call LoadColorSize(dsTemp, 2)
            End If
        ElseIf RdoGColSize.Checked = True Then
            If chkVaries.Checked = False Then
                dsTemp.Tables.Add(ColSizeDs.Tables("tblColSize").Copy)
                Call LoadColorSize(dsTemp, 3)
            Else
                ' Each list adds its filter only when it has checked entries, and the size filter
                ' is appended after any colour filter; an empty type string is passed for combined
                ' colour-size data.
                If LstDesign.CheckedIndices.Count > 0 Then
                    ItWhere = ""
                    strclr = "("
                    For intLp = 0 To LstDesign.Items.Count - 1
                        If LstDesign.GetItemChecked(intLp) = True Then strclr = strclr & Val(VB6.GetItemData(LstDesign, intLp)) & ","
                    Next
                    strclr = Microsoft.VisualBasic.Left(strclr, Microsoft.VisualBasic.Len(strclr) - 1) & ")"
                    ItWhere = " and ColorSlno in " & strclr
                End If
                If LstSize.CheckedIndices.Count > 0 Then
                    strsize = "("
                    For intLp = 0 To LstSize.Items.Count - 1
                        If LstSize.GetItemChecked(intLp) = True Then strsize = strsize & Val(VB6.GetItemData(LstSize, intLp)) & ","
                    Next
                    strsize = Microsoft.VisualBasic.Left(strsize, Microsoft.VisualBasic.Len(strsize) - 1) & ")"
                    ItWhere = ItWhere & " and SizeSlno in " & strsize
                End If
                dsTemp = GetColorSizeDircect(Val(txtIpono.Tag), "", ItWhere)
                Call LoadColorSize(dsTemp, 3)
            End If
        End If
    End Sub
End Class
