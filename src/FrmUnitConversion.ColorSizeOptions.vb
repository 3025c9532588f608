' Expands the item typed into the form into one row of the trim-details grid for each dataset row
' with a positive OrdQty. The rows vary by color, by size or by both. The radio buttons and check
' boxes decide which values vary, and OptSelect and SetOpt keep those controls and the size and
' design lists consistent with each other. Retitem fills the tags and fields that LoadColorSize
' later reads: item type, unit and divisor. The estimated quantity is order quantity times
' consumption plus an allowance percent, optionally divided and then rounded up. The grid edit
' handler recomputes it for one row, and btnSizeSub_Click deletes a row unless it is locked.
Option Strict Off
Option Explicit On

Partial Public Class FrmUnitConversion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid column holding PO status; any positive value there blocks deleting the row.
    ''' </summary>
    Const ColPostatus As Integer = 26
    ''' <summary>
    ''' Grid column holding the request-received flag; the value "Y" blocks deleting the row.
    ''' </summary>
    Const ColReqrcd As Integer = 30

    ''' <summary>
    ''' Inttype picks which dataset columns vary per row: 1 reads Color, 2 reads ASize, 3 reads
    ''' both. Rows with OrdQty of zero or less are skipped.
    ''' </summary>
    Function LoadColorSize(ByVal ds As DataSet, ByVal Inttype As Integer)
        Dim lngrows As Long
        Dim Introw As Integer
        Dim GrdSprd As AxFPSpread.AxvaSpread
        Dim dblAOQty As Double
        Dim dblQty As Double
        GrdSprd = grdTrimDetails
        ' A dataset with no tables leaves the grid unchanged.
        If Ds.Tables.Count() = 0 Then Exit Function

        ' Insert mode opens a block at the active row sized by CountPositiveQty. Append mode
        ' starts after the last row and grows MaxRows once per written row inside the loop.
        If ChkInsert.Checked = True Then
            lngrows = GrdSprd.ActiveRow
            GrdSprd.MaxRows = GrdSprd.MaxRows + CountPositiveQty(Ds.Tables(0))
            GrdSprd.InsertRows(lngrows, CountPositiveQty(Ds.Tables(0)))
            GrdSprd.Row = GrdSprd.ActiveRow
        Else
            lngrows = GrdSprd.MaxRows + 1
            GrdSprd.Row = lngrows
        End If

        For Introw = 0 To Ds.Tables(0).Rows.Count - 1
            ' This must stay the same test as in CountPositiveQty. Otherwise, in insert mode,
            ' writing more rows than were inserted would overwrite the existing rows that follow
            ' the block.
            If Val(Ds.Tables(0).Rows(Introw)("OrdQty")) > 0 Then
                If Not ChkInsert.Checked Then GrdSprd.MaxRows = GrdSprd.MaxRows + 1
                GrdSprd.Col = 1 : GrdSprd.Text = CStr(1)
                GrdSprd.Col = 2 : GrdSprd.Text = Trim(TxtItCode.Text)
                GrdSprd.Col = Coltrimid : GrdSprd.Text = CStr(Val(TxtItCode.Tag))
                GrdSprd.Col = 3 : GrdSprd.Text = Trim(txtItem.Text)
                GrdSprd.CellTag = CStr(Val(txtItem.Tag))
                GrdSprd.Col = 4 : GrdSprd.Text = Trim(txtContent.Text)
                GrdSprd.CellTag = CStr(Val(txtContent.Tag))

                GrdSprd.Col = 5 : GrdSprd.Text = Trim(txtItdesc.Text)
                ' Columns 6 and 8 take the dataset's Color or ASize only when the matching "same"
                ' check box is ticked for a type that varies that value. Otherwise they take the
                ' form's own color and size text.
                If ChkSameColor.Checked = True And Inttype = 1 Then
                    GrdSprd.Col = 6 : GrdSprd.Text = Ds.Tables(0).Rows(Introw)("Color")
                    GrdSprd.Col = 8 : GrdSprd.Text = Trim(txtItSize.Text)
                ElseIf chkSameSize.Checked = True And Inttype = 2 Then
                    GrdSprd.Col = 6 : GrdSprd.Text = Trim(txtITColor.Text)
                    GrdSprd.Col = 8 : GrdSprd.Text = Ds.Tables(0).Rows(Introw)("ASize")
                ElseIf Inttype = 3 Then
                    If ChkSameColor.Checked = True Then
                        GrdSprd.Col = 6 : GrdSprd.Text = Ds.Tables(0).Rows(Introw)("Color")
                    Else
                        GrdSprd.Col = 6 : GrdSprd.Text = Trim(txtITColor.Text)
                    End If
                    If chkSameSize.Checked = True Then
                        GrdSprd.Col = 8 : GrdSprd.Text = Ds.Tables(0).Rows(Introw)("ASize")
                    Else
                        GrdSprd.Col = 8 : GrdSprd.Text = Trim(txtItSize.Text)


                    End If
                Else
                    ' Reached for type 1 without ChkSameColor, type 2 without chkSameSize, and any
                    ' other type.
                    GrdSprd.Col = 6 : GrdSprd.Text = Trim(txtITColor.Text)
                    GrdSprd.Col = 8 : GrdSprd.Text = Trim(txtItSize.Text)

                End If
                GrdSprd.Col = COlItStyle : GrdSprd.Text = Trim(txtItStyle.Text)
                ' Columns 7 and 9 always get the varying value, and the value that does not vary
                ' is blanked. For an Inttype outside 1 to 3, these columns are not written.
                If Inttype = 1 Then
                    GrdSprd.Col = 7 : GrdSprd.Text = Ds.Tables(0).Rows(Introw)("Color")
                    GrdSprd.Col = 9 : GrdSprd.Text = ""
                ElseIf Inttype = 2 Then
                    GrdSprd.Col = 7 : GrdSprd.Text = ""
                    GrdSprd.Col = 9 : GrdSprd.Text = Ds.Tables(0).Rows(Introw)("ASize")
                ElseIf Inttype = 3 Then
                    GrdSprd.Col = 7 : GrdSprd.Text = Ds.Tables(0).Rows(Introw)("Color")
                    GrdSprd.Col = 9 : GrdSprd.Text = Ds.Tables(0).Rows(Introw)("ASize")
                End If
                GrdSprd.Col = ColCons : GrdSprd.Text = Format(Val(txtCons.Text), "#0.000")
                GrdSprd.Col = ColQty : GrdSprd.Text = Val(Ds.Tables(0).Rows(Introw)("OrdQty"))

                GrdSprd.Col = ColAllow : GrdSprd.Text = Val(txtAllow.Text)
                ' Consumption is rounded to three decimals before multiplying, matching the text
                ' written to ColCons. Example: OrdQty 120, cons 0.25 and allowance 5 give 30 + 1.5
                ' = 31.5.
                dblAOQty = Val(Ds.Tables(0).Rows(Introw)("OrdQty")) * CDbl(Format(Val(txtCons.Text), "#0.000"))

                dblAOQty = Val(dblAOQty) + (dblAOQty * Val(txtAllow.Text) / 100)
                If Val(txtdiv.Text) > 0 Then
                    ' Rounds up, but only to two-decimal precision. With a divisor of 12, 31.5 /
                    ' 12 = 2.625 rounds to 3, which stays 3. A quotient of 2.004 rounds to 2 and
                    ' equals 2.00, so it stays 2.
                    dblQty = Math.Round(dblAOQty / Val(txtdiv.Text), 0)
                    If dblQty < Math.Round(dblAOQty / Val(txtdiv.Text), 2) Then dblQty = dblQty + 1
                    GrdSprd.Col = ColDivide : GrdSprd.Text = Val(txtdiv.Text)
                Else
                    ' With no divisor, any fraction rounds up because the comparison uses the
                    ' unrounded value. For example, 31.2 becomes 32, and 31.5 also ends at 32.
                    If Math.Round(dblAOQty, 0) < Val(dblAOQty) Then
                        dblAOQty = Math.Round(dblAOQty, 0) + 1
                    Else
                        dblAOQty = Math.Round(dblAOQty)
                    End If
                    dblQty = Val(dblAOQty)
                    GrdSprd.Col = ColDivide : GrdSprd.Text = CStr(0)
                End If

                GrdSprd.Col = ColEstQty : GrdSprd.Text = Val(dblQty)


                GrdSprd.Col = COlSOurce : GrdSprd.Text = Trim(CboSource.Text)
                ' A Tspno of 0 marks a new row; btnSizeSub_Click queues only positive Tspno values
                ' for deletion.
                GrdSprd.Col = ColTspno : GrdSprd.Text = CStr(0)
                GrdSprd.Col = ColProcess : GrdSprd.Text = Trim(TxtProcess.Text)
                GrdSprd.Col = ColNomVendor : GrdSprd.Text = Trim(txtSupplier.Text)
                GrdSprd.CellTag = CStr(Val(txtSupplier.Tag))
                ' A blank unit defaults to "Nos", the same default that Retitem applies.
                GrdSprd.Col = ColUnit : GrdSprd.Text = CStr(IIf(Len(Trim(cboUnit.Text)) = 0, "Nos", Trim(cboUnit.Text)))

                GrdSprd.Col = ColType
                ' The tag comes from ItemType in Retitem and is compared case-insensitively. O and
                ' P are kept, and anything else, blank included, becomes T.
                If UCase((txtItStyle.Tag)) = "O" Then
                    GrdSprd.Text = "O"
                ElseIf UCase((txtItStyle.Tag)) = "P" Then
                    GrdSprd.Text = "P"
                Else
                    GrdSprd.Text = "T"
                End If
                ' Every row written in one call gets the same lngMaxno value.
                GrdSprd.Col = ColInsertid : GrdSprd.Text = Val(lngMaxno)
                GrdSprd.Col = ColReqDt
                ' The required date is written only when the date picker is checked; otherwise the
                ' cell is blank.
                If DtReqDt.Checked = True Then
                    GrdSprd.Text = Trim(DtReqDt.Text)
                Else
                    GrdSprd.Text = ""
                End If

                ' Moves to the next grid row. In insert mode this walks through the inserted
                ' block, starting at the active row.
                GrdSprd.Row = GrdSprd.Row + 1
            End If
        Next
    End Function

    ''' <summary>
    ''' Reads tbltrimmst by Trimid. ItemType goes into txtItStyle.Tag, Unit goes into txtITColor.Tag
    ''' and cboUnit, and ConvCalc becomes the divisor in txtdiv. When no table or row comes back,
    ''' these fields keep their previous values.
    ''' </summary>
    Function Retitem(ByVal lngTrimid As Long) As DataSet
        Dim dsItTrim As Object = New DataSet
        Dim StrQuery As String
        StrQuery = "Select * from tbltrimmst where Trimid=" & Val(lngTrimid)
        dsItTrim = ExecuateQuery(StrQuery)
        If Not dsItTrim.tables.count = 0 Then
            If Not dsItTrim.Tables(0).Rows.Count = 0 Then
                txtItStyle.Tag = Trim(dsItTrim.tables(0).rows(0).item("ItemType"))
                txtITColor.Tag = Trim(dsItTrim.tables(0).rows(0).item("Unit"))
                txtdiv.Text = Val(dsItTrim.tables(0).rows(0).item("ConvCalc"))
                If Len(Trim(dsItTrim.tables(0).rows(0).item("Unit"))) > 0 Then
                    cboUnit.Text = Trim(dsItTrim.tables(0).rows(0).item("Unit"))
                Else
                    cboUnit.Text = "Nos"
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Clicking this label acts like pressing the insert button.
    ''' </summary>
    Private Sub Label26_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label26.Click
        Call BtnInsert_Click(sender, e)

    End Sub

    Private Sub RdoNoOpt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoNoOpt.CheckedChanged
        Call OptSelect()
    End Sub

    ''' <summary>
    ''' Maps the checked radio button to OptSel 1 to 4 and enables only the "same" check boxes for
    ''' the dimension that varies. Both "same" check boxes are always cleared. When no button is
    ''' checked, setting RdoNoOpt raises its CheckedChanged event and runs this method again. A
    ''' switch between buttons also runs it twice, once for each button's change.
    ''' </summary>
    Private Sub OptSelect()
        If RdoNoOpt.Checked = True Then
            OptSel = 1
            ChkSameColor.Enabled = False : ChkSameColor.Checked = False
            chkSameSize.Enabled = False : chkSameSize.Checked = False
        ElseIf RdoGColor.Checked = True Then
            OptSel = 2
            ChkSameColor.Enabled = True : ChkSameColor.Checked = False
            chkSameSize.Enabled = False : chkSameSize.Checked = False
        ElseIf RdoGSize.Checked = True Then
            OptSel = 3
            chkSameSize.Enabled = True : chkSameSize.Checked = False
            ChkSameColor.Enabled = False : ChkSameColor.Checked = False
        ElseIf RdoGColSize.Checked = True Then
            ChkSameColor.Enabled = True : ChkSameColor.Checked = False
            chkSameSize.Enabled = True : chkSameSize.Checked = False
            OptSel = 4
        Else
            RdoNoOpt.Checked = True
            OptSel = 1
            ChkSameColor.Enabled = False : ChkSameColor.Checked = False
            chkSameSize.Enabled = False : chkSameSize.Checked = False
        End If

        SetOpt(OptSel)
    End Sub

    Private Sub RdoGSize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoGSize.CheckedChanged
        Call OptSelect()
    End Sub

    Private Sub RdoGColor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoGColor.CheckedChanged
        Call OptSelect()
    End Sub

    Private Sub RdoGColSize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoGColSize.CheckedChanged
        Call OptSelect()
    End Sub
    ''' <summary>
    ''' Option 1 disables chkVaries and clears and disables both lists. Clearing chkVaries can
    ''' re-enter through chkVaries_CheckedChanged, but the second pass finds it already false, so no
    ''' further event is raised.
    ''' </summary>
    Public Sub SetOpt(ByVal OptSel As Short)
        If OptSel = 1 Then
            chkVaries.Checked = False
            chkVaries.Enabled = False

            With LstSize
                For Intcount = 0 To .Items.Count - 1
                    .SetItemChecked(Intcount, False)
                Next
            End With
            With LstDesign
                For Intcount = 0 To .Items.Count - 1
                    .SetItemChecked(Intcount, False)
                Next
            End With
            LstSize.Enabled = False
            LstDesign.Enabled = False
            Exit Sub
        End If
        chkVaries.Enabled = True
        ' With chkVaries ticked, option 2 enables LstDesign, option 3 enables LstSize, and option
        ' 4 enables both. Option 4 keeps the existing check marks; the other options clear the
        ' disabled list.
        If chkVaries.Checked = True Then
            Select Case OptSel
                Case 2
                    With LstSize
                        For Intcount = 0 To .Items.Count - 1
                            .SetItemChecked(Intcount, False)
                        Next
                    End With
                    LstSize.Enabled = False
                    LstDesign.Enabled = True
                Case 3
                    With LstDesign
                        For Intcount = 0 To .Items.Count - 1
                            .SetItemChecked(Intcount, False)
                        Next
                    End With
                    LstSize.Enabled = True
                    LstDesign.Enabled = False
                Case 4
                    LstSize.Enabled = True
                    LstDesign.Enabled = True
            End Select
        Else
            With LstSize
                For Intcount = 0 To .Items.Count - 1
                    .SetItemChecked(Intcount, False)
                Next
            End With
            With LstDesign
                For Intcount = 0 To .Items.Count - 1
                    .SetItemChecked(Intcount, False)
                Next
            End With
            LstSize.Enabled = False
            LstDesign.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Re-running the option logic here also clears ChkSameColor and chkSameSize.
    ''' </summary>
    Private Sub chkVaries_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVaries.CheckedChanged
        Call OptSelect()
    End Sub

    Private Sub lblDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDesign.Click
        If LstDesign.Enabled = False Or LstDesign.Items.Count = 0 Then Exit Sub
        ' Toggles every item to the opposite of the first item's state. An empty list is left as
        ' it is.
        If LstDesign.GetItemChecked(0) Then
            FindSel = False
        Else
            FindSel = True
        End If
        With LstDesign
            For Intcount = 0 To .Items.Count - 1
                .SetItemChecked(Intcount, FindSel)
            Next
        End With
    End Sub

    Private Sub lblDesign_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDesign.DoubleClick
    End Sub

    ''' <summary>
    ''' The same select-all or select-none toggle as lblDesign_Click, applied to the size list.
    ''' </summary>
    Private Sub lblSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSize.Click
        If LstSize.Enabled = False Or LstSize.Items.Count = 0 Then Exit Sub
        If LstSize.GetItemChecked(0) Then
            FindSel = False
        Else
            FindSel = True
        End If
        With LstSize
            For Intcount = 0 To .Items.Count - 1
                .SetItemChecked(Intcount, FindSel)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Does nothing when Optype is empty. The filter starts from an unassigned string, which
    ''' concatenates as empty, and limits AccType to T or P. The current supplier text is used as
    ''' the search, and the returned name and id overwrite the text and tag.
    ''' </summary>
    Private Sub SupplierHelp()
        Dim rsResultstr As clsGblSearch
        Dim rsResult As clsGblSearch.GenMasterType
        If Optype = "" Then Exit Sub
        Dim stritcode As String
        rsResultstr = New clsGblSearch

        rsResult = New clsGblSearch.GenMasterType

        stritcode = stritcode & " And AccType in ('" & "T" & "'"
        stritcode = stritcode & ",'" & "P" & "')"
        rsResult = rsResultstr.GeneralMaster(stritcode, "Suppliers", Trim(txtSupplier.Text))
        txtSupplier.Text = Trim(rsResult.AccName)
        txtSupplier.Tag = Val(rsResult.AccId)
    End Sub
    Private Sub txtSupplier_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtSupplier_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSupplier.Validated
    End Sub

    Private Sub txtSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Skips the lookup for any key when a supplier id is already set or when no item code id
        ' is set.
        If Val(txtSupplier.Tag) > 0 Or Val(TxtItCode.Tag) = 0 Then Exit Sub
        Call SupplierHelp()
    End Sub

    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' txtSupplier_KeyDown never reads its event args, so the F2 key only labels this call.
        Dim eventArgs As New System.Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F2)
        Call txtSupplier_KeyDown(sender, eventArgs)

    End Sub

    Private Sub txtIpono_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpono.TextChanged

    End Sub

    Private Sub txtSupplier_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Clearing the text clears the id tag, so the next KeyDown can run the supplier lookup
        ' again.
        If Len(txtSupplier.Text) = 0 Then
            txtSupplier.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the estimated quantity for the active row when consumption, allowance, quantity
    ''' or divisor is edited. The allowance is read from column 13, and the product is rounded to
    ''' two decimals before the allowance is added. Example: 120 × 0.25 = 30, plus 5% gives 31.5,
    ''' which becomes 32 with no divisor. dblQty, dblCons and dblallow are not declared in this
    ''' method, so these assignments change values shared across the class.
    ''' </summary>
    Private Sub grdTrimDetails_EditModeEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdTrimDetails.EditModeEvent
        With grdTrimDetails
            Select Case e.col
                Case ColCons, ColAllow, ColQty, ColDivide
                    .Row = .ActiveRow
                    .Col = ColQty : dblQty = Val(.Text)
                    .Col = ColCons : dblCons = Math.Round(Val(.Text), 3)
                    .Col = 13 : dblallow = Val(.Text)

                    dblQty = Math.Round(dblQty * Math.Round(dblCons, 3), 2)
                    dblQty = Math.Round(dblQty + dblQty * (dblallow / 100), 2)
                    Dim Lbldivide As Double
                    Dim dblEstQty As Double
                    .Col = ColDivide : Lbldivide = Val(.Text)
                    If Val(Lbldivide) > 0 Then
                        dblEstQty = Math.Round(dblQty / Val(Lbldivide), 0)
                        If dblEstQty < Math.Round(dblQty / Val(Lbldivide), 2) Then dblEstQty = dblEstQty + 1
                    Else
                        If Math.Round(dblQty, 0) < Val(dblQty) Then
                            dblEstQty = Math.Round(dblQty, 0) + 1
                        Else
                            dblEstQty = Math.Round(dblQty)
                        End If
                    End If
                    .Col = ColEstQty : .Text = dblEstQty

                Case 16
            End Select
        End With
    End Sub


    ''' <summary>
    ''' Refuses to delete when PO status is positive or the request flag is "Y". Otherwise, a saved
    ''' row's Tspno is appended to DelStr with a trailing comma before the row is removed. For
    ''' example, deleting Tspno 15 and then 22 leaves "15,22,".
    ''' </summary>
    Private Sub btnSizeSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizeSub.Click
        Dim IntRowNo As Integer
        With grdTrimDetails
            If .MaxRows = 0 Then Exit Sub
            .Row = .ActiveRow
            .Col = ColPostatus : IntRowNo = .ActiveRow
            If Val(.Text) > 0 Then
                MsgBox("Po raised for this Item,Can't Delete - Row No=" & IntRowNo, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            .Col = ColReqrcd : IntRowNo = .ActiveRow
            If Trim(.Text) = "Y" Then
                MsgBox("Request Received for this Item,Can't Delete - Row No=" & IntRowNo, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            .Row = .ActiveRow
            .Col = ColTspno
            If Val(.Text) > 0 Then DelStr = DelStr & Val(.Text) & ","
            Call Delete_Row(grdTrimDetails.ActiveRow, grdTrimDetails, 1)
            .MaxRows = .MaxRows - 1
        End With
    End Sub

    ''' <summary>
    ''' Counts the rows that LoadColorSize will write, using the same Val(OrdQty) &gt; 0 test.
    ''' Non-numeric text gives 0 through Val, so such rows are not counted.
    ''' </summary>
    Private Function CountPositiveQty(ByVal dt As DataTable) As Integer
        Dim n As Integer = 0
        For Each dr As DataRow In dt.Rows
            If Val(dr("OrdQty")) > 0 Then n = n + 1
        Next
        Return n
    End Function


End Class
