' Validates the trim item details typed into this form and adds them as rows of the grdTrimDetails
' grid. It also offers lookups in QryTrimmst for the description, size, color and style boxes.
' BtnInsert_Click runs Valid_toInsert first, then raises the shared counter lngMaxno.
' T_InsertItems then sends the item either to the single-row writer or to the color/size path,
' which builds a dataset and hands it to LoadColorSize. Afterwards the quantity is reset, and the
' inputs are cleared if the user asked for that. The column constants fix where each value lands
' in the grid, so they must match the grid layout.
Partial Public Class FrmUnitConversion
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Grid column indexes used by the insert code. Columns 1 to 10 are also written by literal
    ''' number in T_InsertItemsWithNoOption, so renumbering the grid means updating both places.
    ''' COlItStyle (10) doubles as the scroll offset in BtnInsert_Click.
    ''' </summary>
    Private Const COlItStyle As Integer = 10
    Private Const ColCons As Integer = 11
    Private Const ColQty As Integer = 12
    Private Const ColAllow As Integer = 13
    ''' <summary>
    ''' Receives the rounded-up estimated quantity computed in T_InsertItemsWithNoOption.
    ''' </summary>
    Private Const ColEstQty As Integer = 17
    Private Const ColUnit As Integer = 18
    Private Const COlSOurce As Integer = 19
    Private Const ColProcess As Integer = 20
    Private Const ColNomVendor As Integer = 21
    Private Const ColType As Integer = 23
    Private Const Coltrimid As Integer = 24
    Private Const ColTspno As Integer = 25
    ''' <summary>
    ''' Receives the value of lngMaxno at the time of the insert, so rows from one button press
    ''' share an id.
    ''' </summary>
    Private Const ColInsertid As Integer = 27
    Private Const ColReqDt As Integer = 28
    ''' <summary>
    ''' Holds the divisor used for the estimate, or 0 when no divisor was entered.
    ''' </summary>
    Private Const ColDivide As Integer = 29

#Region "Code Change Private to Friend"
#End Region

#End Region
#Region "Code Change Private to Friend"
#End Region
#Region "Code Changed"
#End Region

    ''' <summary>
    ''' Opens a distinct-value lookup of trim descriptions on Enter or F2.
    ''' </summary>
    Private Sub txtItdesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItdesc.KeyDown
        Dim strCondt As String
        Dim Retval As clsGblSearch.GeneralDistinctHlp
        Dim objGblSearch As clsGblSearch
        ' The lookup runs only when BlnMstAuto is True. When it is False, Valid_toInsert instead
        ' requires an item picked from the master.
        If BlnMstAuto = False Then Exit Sub
        If e.KeyCode = Keys.Enter Or (e.KeyCode = Keys.F2) Then
            objGblSearch = New clsGblSearch
            Retval = New clsGblSearch.GeneralDistinctHlp
            ' The filter always excludes empty values and narrows by type and content only when
            ' their Tags hold a positive id. For example, an item tag of 5 and a content tag of 0
            ' give "len(ItemDesc)>0 and TypeId=5".
            strCondt = "len(ItemDesc)>0"
            If Val(txtItem.Tag) > 0 Then strCondt = strCondt & " and TypeId=" & Val(txtItem.Tag)
            If Val(txtContent.Tag) > 0 Then strCondt = strCondt & " and Contentid=" & Val(txtContent.Tag)

            ' Passes the column, a caption, the query name, the filter and the current trimmed
            ' text to GeneralDistinctHelp.
            Retval = objGblSearch.GeneralDistinctHelp("ItemDesc", "Trim Description", "QryTrimmst", strCondt, Trim(txtItdesc.Text))
            ' The box is overwritten only when Ret is True; otherwise whatever the user typed
            ' stays.
            If Retval.Ret = True Then txtItdesc.Text = Trim(Retval.RetVal)


            objGblSearch = Nothing : Retval = Nothing

        End If


    End Sub

    ''' <summary>
    ''' Same lookup as the description box, but over the ItSize column with the same type and
    ''' content filter.
    ''' </summary>
    Private Sub txtItSize_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItSize.KeyDown

        Dim strCondt As String
        Dim Retval As clsGblSearch.GeneralDistinctHlp
        Dim objGblSearch As clsGblSearch
        If BlnMstAuto = False Then Exit Sub
        If e.KeyCode = Keys.Enter Or (e.KeyCode = Keys.F2) Then
            objGblSearch = New clsGblSearch
            Retval = New clsGblSearch.GeneralDistinctHlp
            strCondt = "len(ItSize)>0"
            If Val(txtItem.Tag) > 0 Then strCondt = strCondt & " and TypeId=" & Val(txtItem.Tag)
            If Val(txtContent.Tag) > 0 Then strCondt = strCondt & " and Contentid=" & Val(txtContent.Tag)

            Retval = objGblSearch.GeneralDistinctHelp("ItSize", "Item Size", "QryTrimmst", strCondt, Trim(txtItSize.Text))
            If Retval.Ret = True Then txtItSize.Text = Trim(Retval.RetVal)

            objGblSearch = Nothing : Retval = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Same lookup pattern, over the ItColor column.
    ''' </summary>
    Private Sub txtITColor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtITColor.KeyDown
        Dim strCondt As String
        Dim Retval As clsGblSearch.GeneralDistinctHlp
        Dim objGblSearch As clsGblSearch
        If BlnMstAuto = False Then Exit Sub
        If e.KeyCode = Keys.Enter Or (e.KeyCode = Keys.F2) Then
            objGblSearch = New clsGblSearch
            Retval = New clsGblSearch.GeneralDistinctHlp
            strCondt = "len(ItColor)>0"
            If Val(txtItem.Tag) > 0 Then strCondt = strCondt & " and TypeId=" & Val(txtItem.Tag)
            If Val(txtContent.Tag) > 0 Then strCondt = strCondt & " and Contentid=" & Val(txtContent.Tag)

            Retval = objGblSearch.GeneralDistinctHelp("ItColor", "Item Color", "QryTrimmst", strCondt, Trim(txtITColor.Text))
            If Retval.Ret = True Then txtITColor.Text = Trim(Retval.RetVal)


            objGblSearch = Nothing : Retval = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Same lookup pattern, over the ItStyle column.
    ''' </summary>
    Private Sub txtItStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItStyle.KeyDown
        Dim strCondt As String
        Dim Retval As clsGblSearch.GeneralDistinctHlp
        Dim objGblSearch As clsGblSearch
        If BlnMstAuto = False Then Exit Sub
        If e.KeyCode = Keys.Enter Or (e.KeyCode = Keys.F2) Then
            objGblSearch = New clsGblSearch
            Retval = New clsGblSearch.GeneralDistinctHlp
            strCondt = "len(ItStyle)>0"
            If Val(txtItem.Tag) > 0 Then strCondt = strCondt & " and TypeId=" & Val(txtItem.Tag)
            If Val(txtContent.Tag) > 0 Then strCondt = strCondt & " and Contentid=" & Val(txtContent.Tag)

            Retval = objGblSearch.GeneralDistinctHelp("ItStyle", "Item Style", "QryTrimmst", strCondt, Trim(txtItStyle.Text))
            If Retval.Ret = True Then txtItStyle.Text = Trim(Retval.RetVal)


            objGblSearch = Nothing : Retval = Nothing

        End If

    End Sub


    ''' <summary>
    ''' Returns True when a check fails and False only when every check passes, so callers treat
    ''' True as "do not insert". The first failing check shows a message box, marks the control with
    ''' ShowError, focuses it if it is enabled, and exits while the result is still True. The checks
    ''' run in order: item, master code, description, consumption, color and size lists, process.
    ''' </summary>
    Public Function Valid_toInsert() As Boolean

        Valid_toInsert = True

        If Val(txtItem.Tag) = 0 Then
            MsgBox("Please Select the Item", MsgBoxStyle.Information, Me.Text)
            ShowError(txtItem, "Please Select the Item")
            If txtItem.Enabled = True Then txtItem.Focus()
            Exit Function
        ElseIf Len(Trim(TxtItCode.Tag)) = 0 And BlnMstAuto = False Then
            MsgBox("Please Select the Item From Master", MsgBoxStyle.Information, Me.Text)
            ShowError(TxtItCode, "Please Select the Item Code")
            If TxtItCode.Enabled = True Then TxtItCode.Focus()
            Exit Function
        ElseIf Len(Trim(txtItdesc.Text)) = 0 Then
            MsgBox("Please Enter the Item Description", MsgBoxStyle.Information, Me.Text)
            ShowError(txtItdesc, "Please Enter the Item Description")
            If txtItdesc.Enabled = True Then txtItdesc.Focus()
            Exit Function

        ElseIf Val(txtCons.Text) = 0 Then
            MsgBox("Please Enter the Consumption", MsgBoxStyle.Information, Me.Text)
            ShowError(txtCons, "Please Enter the Consumption")
            If txtCons.Enabled = True Then txtCons.Focus()
            Exit Function
        Else
            ' The list checks apply only when "varies" is ticked and a grouping other than
            ' RdoNoOpt is chosen. These match the cases where T_InsertItemWithColorOrSize builds
            ' an IN list from the checked items.
            If chkVaries.Checked And (RdoNoOpt.Checked) = False Then

                If RdoGColor.Checked Then
                    If LstDesign.CheckedIndices.Count = 0 Then
                        MsgBox("Select Atleast One Color", MsgBoxStyle.Information, Me.Text)
                        If LstDesign.Enabled = True Then LstDesign.Focus()
                        ShowError(LstDesign, "Select Atleast One Color")
                        Exit Function
                    End If
                ElseIf RdoGSize.Checked Then
                    If LstSize.CheckedIndices.Count = 0 Then
                        MsgBox("Select Atleast One Size", MsgBoxStyle.Information, Me.Text)
                        ShowError(LstSize, "Select Atleast One Size")
                        If LstSize.Enabled = True Then LstSize.Focus()
                        Exit Function
                    End If
                ElseIf RdoGColSize.Checked Then
                    If LstDesign.CheckedIndices.Count = 0 Then
                        MsgBox("Select Atleast One Color", MsgBoxStyle.Information, Me.Text)
                        ShowError(LstDesign, "Select Atleast One Color")
                        If LstDesign.Enabled = True Then LstDesign.Focus()
                        Exit Function
                    End If
                    If LstSize.CheckedIndices.Count = 0 Then
                        MsgBox("Select Atleast One Size", MsgBoxStyle.Information, Me.Text)
                        ShowError(LstSize, "Select Atleast One Size")
                        If LstSize.Enabled = True Then LstSize.Focus()
                        Exit Function
                    End If
                End If
            End If
            ' A process name is required only when ChkProcess is ticked.
            If ChkProcess.Checked Then
                If Len(TxtProcess.Text) = 0 Then
                    MsgBox("Please Enter Process Name", MsgBoxStyle.Information, Me.Text)
                    ShowError(TxtProcess, "Please Enter Process Name")
                    If TxtProcess.Enabled = True Then TxtProcess.Focus()
                    Exit Function
                End If
            End If
        End If

        ' Reached only when no check exited early, which marks the input as valid.
        Valid_toInsert = False
    End Function

    Private Sub BtnInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnInsert.Click

        Cursor.Current = Cursors.WaitCursor

        ' A True result from Valid_toInsert means a check failed, so nothing is inserted.
        If Valid_toInsert = True Then Exit Sub

        ' The counter is raised before inserting, so the new rows receive a fresh insert id
        ' through ColInsertid.
        lngMaxno = lngMaxno + 1
        ' Scrolls the grid back to its first column before rows are written.
        grdTrimDetails.LeftCol = 1
        Call T_InsertItems()

        ' Scrolls so the newest rows show. For example, with 25 rows TopRow becomes 25 - 10 = 15.
        If grdTrimDetails.MaxRows > 9 Then grdTrimDetails.TopRow = grdTrimDetails.MaxRows - COlItStyle

        Call MasterLock(BlnMstAuto)

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Puts the form into header-entry mode: clears it, enables the header, disables the details,
    ''' shows the company and focuses the order box.
    ''' </summary>
    Private Sub Init()
        ClearFrm()
        Ena_DisHdr(True)
        Ena_DisDtl(False)
        lblCompany.Text = gblCompDet.Company
        lblCompany.Tag = gblCompDet.CompanyId
        txtIpono.Focus()
    End Sub

    ''' <summary>
    ''' Writes one grid row from the current inputs, storing display text in cells and ids in
    ''' CellTag.
    ''' </summary>
    Sub T_InsertItemsWithNoOption()
        Dim I As Long
        Dim toDecimal As Double
        Dim dvHdr As Double
        With grdTrimDetails
            ' With ChkInsert ticked, a row is inserted at the active row and filled there;
            ' otherwise the new last row is filled.
            If ChkInsert.Checked = True Then
                .MaxRows = .MaxRows + 1
                I = .ActiveRow
                .InsertRows(I, 1)
                .Row = .ActiveRow
            Else
                .MaxRows = .MaxRows + 1
                .Row = .MaxRows
            End If
            ' Column 1 is always set to 1 for rows written here.
            .Col = 1 : .Text = 1
            .Col = 2 : .Text = Trim(TxtItCode.Text)
            .Col = Coltrimid : .Text = Val(TxtItCode.Tag)
            ' Item and content keep their ids in CellTag next to the display text.
            .Col = 3 : .Text = Trim(txtItem.Text) : .CellTag = Val(txtItem.Tag)
            .Col = 4 : .Text = Trim(txtContent.Text) : .CellTag = Val(txtContent.Tag)
            .Col = 5 : .Text = Trim(txtItdesc.Text)
            .Col = 6 : .Text = Trim(txtITColor.Text)
            .Col = 7 : .Text = ""
            .Col = 8 : .Text = Trim(txtItSize.Text)
            .Col = 9 : .Text = ""
            .Col = 10 : .Text = Trim(txtItStyle.Text)
            ' Consumption is stored with three decimals, the same value the estimate uses below.
            .Col = 11 : .Text = Format(Val(txtCons.Text), "#0.000")

            .Col = ColQty : .Text = Val(TxtTotqty.Text)
            .Col = 13 : .Text = Val(txtAllow.Text)
            ' The estimate is quantity times consumption plus the allowance percent. For example,
            ' quantity 100, consumption 0.25 and allowance 5 give 25 + 1.25 = 26.25.
            toDecimal = (Val(TxtTotqty.Text) * Format(Val(txtCons.Text), "#0.000")) : toDecimal = Val(toDecimal) + ((toDecimal * Val(txtAllow.Text) / 100))
            ' With a divisor, the result is rounded up at two-decimal precision. For example,
            ' 26.25 / 12 = 2.1875; Round gives 2, and 2 < 2.19, so the estimate becomes 3.
            If Val(txtdiv.Text) > 0 Then
                dvHdr = Math.Round(toDecimal / Val(txtdiv.Text), 0)
                If dvHdr < Math.Round((toDecimal / Val(txtdiv.Text)), 2) Then dvHdr = dvHdr + 1
                .Col = ColDivide : .Text = Val(txtdiv.Text)
            Else
                If Math.Round(toDecimal, 0) < Val(toDecimal) Then
                    toDecimal = Math.Round(toDecimal, 0) + 1
                Else
                    toDecimal = Math.Round(toDecimal)
                End If
                dvHdr = Val(toDecimal)
                .Col = ColDivide : .Text = 0
            End If
            .Col = ColEstQty : .Text = dvHdr
            .Col = COlSOurce : .Text = Trim(CboSource.Text)
            .Col = ColTspno : .Text = 0
            .Col = ColProcess : .Text = Trim(TxtProcess.Text)
            .Col = ColNomVendor : .Text = Trim(txtSupplier.Text) : .CellTag = Val(txtSupplier.Tag)
            ' Unit defaults to "Nos" when the unit box is empty.
            .Col = ColUnit : .Text = IIf(Len(Trim(cboUnit.Text)) = 0, "Nos", Trim(cboUnit.Text))
            ' The type comes from txtItStyle.Tag: "O" or "P" (case-insensitive) is kept, and
            ' anything else becomes "T".
            .Col = ColType : If UCase(txtItStyle.Tag) = "O" Then .Text = "O" Else If UCase(txtItStyle.Tag) = "P" Then .Text = "P" Else .Text = "T"
            .Col = ColInsertid : .Text = Val(lngMaxno)
            ' Required date is stored only when the date picker's checkbox is ticked; otherwise
            ' the cell is empty.
            .Col = ColReqDt : If DtReqDt.Checked = True Then .Text = Trim(DtReqDt.Text) Else .Text = ""
        End With
    End Sub

    ''' <summary>
    ''' Routes the insert by grouping: RdoNoOpt writes a single row, and any other choice expands by
    ''' color and/or size for the order in txtIpono.Tag.
    ''' </summary>
    Private Sub T_InsertItems()
        If RdoNoOpt.Checked = True Then
            T_InsertItemsWithNoOption()
        Else
            T_InsertItemWithColorOrSize(CLng(Val(txtIpono.Tag)))
        End If
        ' Restores the total quantity from its Tag, so a quantity edited for one insert does not
        ' carry over to the next.
        TxtTotqty.Text = Val(TxtTotqty.Tag)
        ' Inputs are cleared only when ChkClear is ticked, letting the user repeat similar items.
        If ChkClear.Checked = True Then
            Call ClearItems()
        End If

    End Sub

    ''' <summary>
    ''' Resets the detail inputs to their defaults, including grouping back to RdoNoOpt. Setting
    ''' SelectedIndex to 0 needs CboSource to hold at least one entry.
    ''' </summary>
    Sub ClearItems()
        txtAllow.Text = ""
        TxtItCode.Text = "" : TxtItCode.Tag = ""
        txtITColor.Text = "" : txtITColor.Tag = ""
        txtItem.Text = "" : txtItem.Tag = ""

        txtItStyle.Tag = ""
        txtItdesc.Text = ""
        txtItSize.Text = "" : txtItSize.Tag = ""
        txtItStyle.Text = ""
        txtContent.Tag = "" : txtContent.Text = ""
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
    End Sub
    ''' <summary>
    ''' Builds the color and/or size dataset for the chosen grouping and passes it to LoadColorSize
    ''' with mode 1 (color), 2 (size) or 3 (both).
    ''' </summary>
    Sub T_InsertItemWithColorOrSize(ByVal lngOrderid As Long)
        Dim Ds As New DataSet
        Dim StColorAll, StSizeAll, StWhere As String
        Dim I As Integer
        If RdoGColor.Checked = True Then
            If chkVaries.Checked = False Then
                ' Copy is needed because a DataTable already owned by ColSizeDs cannot be added to
                ' a second DataSet.
                Ds.Tables.Add(ColSizeDs.Tables("tblColor").Copy)
                Call LoadColorSize(Ds, 1)
            Else
                ' Only checked colors are used. Nothing is loaded when none is checked, a case
                ' Valid_toInsert already rejects.
                If LstDesign.CheckedIndices.Count > 0 Then
                    ' Builds an IN list from the ItemData of the checked entries. For example,
                    ' checked items with data 3 and 7 give "(3,7," and then "(3,7)" once the
                    ' trailing comma is cut.
                    StColorAll = "("
                    For I = 0 To LstDesign.Items.Count - 1
                        If LstDesign.GetItemChecked(I) = True Then
                            StColorAll = StColorAll & Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(LstDesign, I)) & ","
                        End If
                    Next
                    StColorAll = Microsoft.VisualBasic.Left(StColorAll, Len(StColorAll) - 1) & ")"
                    StWhere = " and ColorSlno in " & StColorAll
                    ' Loads only the checked colors for the order taken from txtIpono.Tag.
                    Ds = GetColorSizeDircect(Val(txtIpono.Tag), "Color", StWhere)
                    Call LoadColorSize(Ds, 1)
                End If
            End If
        ElseIf RdoGSize.Checked Then
            If Not chkVaries.Checked Then
                ' Without "varies", every size from ColSizeDs is used.
                Ds.Tables.Add(ColSizeDs.Tables("tblSize").Copy)
                Call LoadColorSize(Ds, 2)
            ElseIf LstSize.CheckedIndices.Count > 0 Then
                ' Same IN-list building as for colors, filtering on SizeSlno.
                StSizeAll = "("
                For I = 0 To LstSize.Items.Count - 1
                    If LstSize.GetItemChecked(I) = True Then
                        StSizeAll = StSizeAll & Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(LstSize, I)) & ","
                    End If
                Next
                StSizeAll = Microsoft.VisualBasic.Left(StSizeAll, Len(StSizeAll) - 1) & ")"
                StWhere = " and SizeSlno in " & StSizeAll
                Ds = GetColorSizeDircect(Val(txtIpono.Tag), "Size", StWhere)
                Call LoadColorSize(Ds, 2)
            End If
        ElseIf RdoGColSize.Checked Then
            If chkVaries.Checked = False Then
                ' Without "varies", the combined color-size table from ColSizeDs is used
                ' unfiltered.
                Ds.Tables.Add(ColSizeDs.Tables("tblColSize").Copy)
                Call LoadColorSize(Ds, 3)
            Else
                If LstDesign.CheckedIndices.Count > 0 Then
                    StWhere = ""
                    StColorAll = "("
                    For I = 0 To LstDesign.Items.Count - 1
                        If LstDesign.GetItemChecked(I) = True Then
                            StColorAll = StColorAll & Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(LstDesign, I)) & ","
                        End If
                    Next
                    StColorAll = Microsoft.VisualBasic.Left(StColorAll, Len(StColorAll) - 1) & ")"
                    StWhere = " and ColorSlno in " & StColorAll
                End If
                ' The size filter is appended after any color filter, so both restrictions apply
                ' together.
                If LstSize.CheckedIndices.Count > 0 Then
                    StSizeAll = "("
                    For I = 0 To LstSize.Items.Count - 1
                        If LstSize.GetItemChecked(I) = True Then
                            StSizeAll = StSizeAll & Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(LstSize, I)) & ","
                        End If
                    Next
                    StSizeAll = Microsoft.VisualBasic.Left(StSizeAll, Len(StSizeAll) - 1) & ")"
                    StWhere = StWhere & " and SizeSlno in " & StSizeAll
                End If
                ' Passes an empty kind with the combined filter to fetch color-size pairs.
                Ds = GetColorSizeDircect(Val(txtIpono.Tag), "", StWhere)
                Call LoadColorSize(Ds, 3)
            End If
        End If
    End Sub

End Class
