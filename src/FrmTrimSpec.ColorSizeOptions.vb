' Builds and edits rows of the grdTrimDetails spread grid for trim items, and manages the
' colour/size option controls that decide how those rows are filled. LoadColorSize turns each
' dataset row with a positive OrdQty into one grid row. It copies item fields from the form's text
' boxes, takes Color and ASize from the dataset, and derives an estimated quantity from order
' quantity, consumption, allowance and divisor. Retitem fills tags and text boxes from tbltrimmst
' that LoadColorSize reads for type, divisor and unit. The radio buttons and chkVaries all go
' through OptSelect, which sets OptSel and calls SetOpt to enable or clear LstSize and LstDesign.
' The grid's edit handler recalculates the estimate, and btnSizeSub removes a row while collecting
' ids in DelStr and DelTrimId.
Imports VB = Microsoft.VisualBasic
Imports FPSpread
Partial Public Class FrmTrimSpec
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes grid rows from ds.Tables(0), using Inttype (1, 2 or 3) to choose whether Color, ASize
    ''' or both come from the dataset. Rows whose OrdQty is zero, blank or not numeric (Val gives 0)
    ''' are skipped and do not move the grid row.
    ''' </summary>
    Public Function LoadColorSize(ByVal ds As DataSet, ByVal Inttype As Int32)
        ' Only ever set to True and never reset inside the loop. After the first row that takes a
        ' same-colour or same-size path, every later row in the same call also goes through
        ' CreateTrimMaster when BlnMstAuto is False.
        Dim BlnAuto As Boolean
        With grdTrimDetails
            ' A dataset with no tables leaves the grid untouched.
            If ds.Tables.Count = 0 Then
            Else
                Dim Introw As Long
                Dim dblqty1 As Double, dblests2 As Double
                Dim ll As Integer
                If ChkInsert.Checked = True Then
                    ' Insert mode opens space for every dataset row with a positive OrdQty at the
                    ' active row. MaxRows is enlarged first so the inserted block fits. Append mode
                    ' instead grows MaxRows one written row at a time.
                    Introw = .ActiveRow
                    Dim IntIns As Integer = 0
                    For r2 As Integer = 0 To ds.Tables(0).Rows.Count - 1
                        If Val(ds.Tables(0).Rows(r2).Item("OrdQty")) > 0 Then IntIns = IntIns + 1
                    Next
                    .MaxRows = .MaxRows + IntIns
                    If IntIns > 0 Then .InsertRows(Introw, IntIns)
                    ' Writing starts at the grid's active row, where the inserted block was
                    ' opened.
                    .Row = .ActiveRow
                Else
                    ' Append mode starts one past the last row; the loop raises MaxRows before
                    ' each write so the target row exists.
                    Introw = .MaxRows + 1
                    .Row = Introw
                End If
                For r As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    If Val(ds.Tables(0).Rows(r).Item("OrdQty")) > 0 Then
                        If ChkInsert.Checked = False Then
                            .MaxRows = .MaxRows + 1
                        End If
                        ' Columns 1 to 5 and Coltrimid take the current item from the form; the
                        ' ids held in the text boxes' Tags are stored as numbers in Coltrimid and
                        ' in the CellTags of columns 3 and 4.
                        .Col = 1
                        .Text = 1
                        .Col = 2
                        .Text = Trim(TxtItCode.Text)
                        .Col = Coltrimid
                        .Text = CStr(Val(TxtItCode.Tag))
                        .Col = 3
                        .Text = Trim(txtItem.Text)
                        .CellTag = CStr(Val(txtItem.Tag))
                        .Col = 4
                        .Text = Trim(txtContent.Text)
                        .CellTag = CStr(Val(txtContent.Tag))
                        .Col = 5
                        .Text = Trim(txtItdesc.Text)
                        ' When BlnMstAuto is False, each descriptive cell is made static text
                        ' after it is written, so it cannot be edited in the grid.
                        If BlnMstAuto = False Then
                            .CellType = CellTypeConstants.CellTypeStaticText
                        End If
                        ' Column 6 (colour) and column 8 (size) come from the dataset only where
                        ' the matching same-colour or same-size box is checked; otherwise they
                        ' come from txtITColor and txtItSize. For example, Inttype 3 with
                        ' ChkSameColor checked and chkSameSize unchecked gives column 6 = row
                        ' Color, column 8 = txtItSize, and sets BlnAuto.
                        If ChkSameColor.Checked = True And Inttype = 1 Then
                            .Col = 6
                            .Text = ds.Tables(0).Rows(r).Item("Color")
                            If BlnMstAuto = False Then
                                .CellType = CellTypeConstants.CellTypeStaticText
                            End If
                            .Col = 8
                            .Text = Trim(txtItSize.Text)
                            If BlnMstAuto = False Then
                                .CellType = CellTypeConstants.CellTypeStaticText
                            End If
                            BlnAuto = True
                        ElseIf chkSameSize.Checked = True And Inttype = 2 Then
                            .Col = 6
                            .Text = Trim(txtITColor.Text)
                            If BlnMstAuto = False Then
                                .CellType = CellTypeConstants.CellTypeStaticText
                            End If
                            .Col = 8
                            .Text = ds.Tables(0).Rows(r).Item("ASize")
                            If BlnMstAuto = False Then
                                .CellType = CellTypeConstants.CellTypeStaticText
                            End If
                            BlnAuto = True
                        ElseIf Inttype = 3 Then
                            If ChkSameColor.Checked = True Then
                                .Col = 6
                                .Text = ds.Tables(0).Rows(r).Item("Color")
                                If BlnMstAuto = False Then
                                    .CellType = CellTypeConstants.CellTypeStaticText
                                End If
                                BlnAuto = True
                            Else
                                .Col = 6
                                .Text = Trim(txtITColor.Text)
                                If BlnMstAuto = False Then
                                    .CellType = CellTypeConstants.CellTypeStaticText
                                End If
                            End If
                            If chkSameSize.Checked = True Then
                                .Col = 8
                                .Text = ds.Tables(0).Rows(r).Item("ASize")
                                If BlnMstAuto = False Then
                                    .CellType = CellTypeConstants.CellTypeStaticText
                                End If
                                BlnAuto = True
                            Else
                                .Col = 8
                                .Text = Trim(txtItSize.Text)
                                If BlnMstAuto = False Then
                                    .CellType = CellTypeConstants.CellTypeStaticText
                                End If
                            End If
                        Else
                            .Col = 6
                            .Text = Trim(txtITColor.Text)
                            If BlnMstAuto = False Then
                                .CellType = CellTypeConstants.CellTypeStaticText
                            End If
                            .Col = 8
                            .Text = Trim(txtItSize.Text)
                            If BlnMstAuto = False Then
                                .CellType = CellTypeConstants.CellTypeStaticText
                            End If
                        End If
                        .Col = COlItStyle
                        .Text = Trim(txtItStyle.Text)
                        If BlnMstAuto = False Then
                            .CellType = CellTypeConstants.CellTypeStaticText
                        End If
                        ' Columns 7 and 9 follow Inttype alone, whatever the check boxes say: 1
                        ' fills 7 with Color and blanks 9, 2 does the reverse, and 3 fills both.
                        ' Any other Inttype leaves both as they are.
                        If Inttype = 1 Then
                            .Col = 7
                            .Text = ds.Tables(0).Rows(r).Item("Color")
                            .Col = 9
                            .Text = ""
                        ElseIf Inttype = 2 Then
                            .Col = 7
                            .Text = ""
                            .Col = 9
                            .Text = ds.Tables(0).Rows(r).Item("ASize")
                        ElseIf Inttype = 3 Then
                            .Col = 7
                            .Text = ds.Tables(0).Rows(r).Item("Color")
                            .Col = 9
                            .Text = ds.Tables(0).Rows(r).Item("ASize")
                        End If
                        .Col = ColCons
                        ' Consumption is shown with three decimals, and the same three-decimal
                        ' value feeds the quantity calculation below.
                        .Text = VB.Format(Val(txtCons.Text), "#0.000")
                        .Col = ColQty
                        .Text = Val(ds.Tables(0).Rows(r).Item("OrdQty"))
                        .Col = ColAllow
                        .Text = Val(txtAllow.Text)

                        ' Required quantity is OrdQty times consumption, plus the allowance
                        ' percent. For example, OrdQty 100, consumption 0.25 and allowance 10 give
                        ' 25 + 2.5 = 27.5.
                        dblqty1 = Val(ds.Tables(0).Rows(r).Item("OrdQty")) * CDbl(Format(Val(txtCons.Text), "#0.000"))
                        dblqty1 = Val(dblqty1) + dblqty1 * Val(txtAllow.Text) / 100
                        ' With a divisor, the estimate is the quotient rounded up, and fractions
                        ' under 0.005 are dropped. For example, 27.5 / 12 = 2.29 rounds to 2;
                        ' since 2 < 2.29, it becomes 3. By contrast, 24.004 / 12 rounds to 2.00 at
                        ' two places and stays 2.
                        If Val(txtdiv.Text) > 0 Then
                            dblests2 = dblqty1 / Val(txtdiv.Text)
                            dblests2 = Math.Round(dblests2, 0)
                            If dblests2 < Math.Round(dblqty1 / Val(txtdiv.Text), 2) Then
                                dblests2 = dblests2 + 1
                            End If
                            .Col = ColDivide
                            .Text = Val(txtdiv.Text)
                        Else
                            ' Without a divisor, the quantity is rounded up to a whole number.
                            ' Math.Round uses banker's rounding, so 26.5 first rounds to 26; the
                            ' comparison then lifts it to 27, and 27.5 rounds to 28 and stays
                            ' there.
                            If Math.Round(dblqty1, 0) < Val(dblqty1) Then
                                dblqty1 = Math.Round(dblqty1, 0) + 1
                            Else
                                dblqty1 = Math.Round(dblqty1)
                            End If
                            dblests2 = Val(dblqty1)
                            .Col = ColDivide
                            .Text = 0
                        End If
                        .Col = ColEstQty
                        .Text = Val(dblests2)
                        .Col = 16
                        .Text = Trim(CboSource.Text)
                        ' ColTspno starts at 0, so btnSizeSub adds nothing to DelStr for this row
                        ' while the column stays 0.
                        .Col = ColTspno
                        .Text = 0
                        .Col = ColProcess
                        .Text = Trim(TxtProcess.Text)
                        .Col = ColNomVendor
                        .Text = Trim(txtSupplier.Text)
                        .CellTag = Val(txtSupplier.Tag)
                        .Col = ColUnit
                        ' An empty unit box falls back to "Nos", matching Retitem's default.
                        .Text = IIf(Len(Trim(cboUnit.Text)) = 0, "Nos", Trim(cboUnit.Text))
                        .Col = ColType
                        ' The row type follows txtItStyle.Tag (set from ItemType by Retitem),
                        ' compared case-insensitively. "O" and "P" are kept, and any other value,
                        ' including empty, becomes "T".
                        If UCase(txtItStyle.Tag) = "O" Then
                            .Text = "O"
                        ElseIf UCase(txtItStyle.Tag) = "P" Then
                            .Text = "P"
                        Else
                            .Text = "T"
                        End If

                        .Col = ColInsertid
                        .Text = Val(lngMaxno)
                        .Col = ColReqDt
                        ' The required date is written only when the date picker's check box is
                        ' ticked; otherwise the cell is cleared.
                        If DtReqDt.Checked = True Then
                            .Text = Trim(DtReqDt.Text)
                        Else
                            .Text = ""
                        End If

                        ' The filled row is saved in ll and restored before the Coltrimid write,
                        ' so the id from CreateTrimMaster lands on this row even if the call moves
                        ' the grid's current row.
                        ll = grdTrimDetails.Row
                        If BlnAuto = True And BlnMstAuto = False Then
                            Dim llmax As Integer
                            llmax = Val(CreateTrimMaster(grdTrimDetails.Row))
                            grdTrimDetails.Row = ll
                            grdTrimDetails.Col = Coltrimid
                            grdTrimDetails.Text = llmax
                        End If
                        ' The row advances only after a written row, so skipped dataset rows leave
                        ' no gaps.
                        grdTrimDetails.Row = grdTrimDetails.Row + 1
                    End If
                Next
            End If
        End With
    End Function
    ''' <summary>
    ''' Looks up one tbltrimmst record by Trimid. It copies ItemType to txtItStyle.Tag, Unit to
    ''' txtITColor.Tag and cboUnit (or "Nos" when Unit is blank), and ConvCalc to txtdiv.
    ''' </summary>
    Public Function Retitem(ByVal lngTrimid As Long) As DataSet
        Dim strItcode As String
        Dim rsItem As Object = New DataSet
        ' Val turns the id into a number before it is joined into the SQL text.
        strItcode = "Select * from tbltrimmst where Trimid=" & Val(lngTrimid)
        rsItem = ExecuateQuery(strItcode)
        ' rsItem is typed Object, so tables and rows are resolved at run time. When there are no
        ' tables or no rows, every form value is left as it was.
        If rsItem.tables.count <> 0 Then
            If rsItem.tables(0).rows.count <> 0 Then
                With rsItem.tables(0).rows(0)
                    txtItStyle.Tag = Trim(.item("ItemType"))
                    txtITColor.Tag = Trim(.item("Unit"))
                    txtdiv.Text = Val(.item("ConvCalc"))
                    If Len(Trim(.item("Unit"))) > 0 Then
                        cboUnit.Text = Trim(.item("Unit"))
                    Else
                        cboUnit.Text = "Nos"
                    End If
                End With
            End If
        End If
    End Function

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
        ' A click on Label26 runs the same code as the Insert button, passing along the same
        ' sender and arguments.
        BtnInsert_Click(sender, e)

    End Sub
#Region " Option Selection "
    Private Sub RdoNoOpt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoNoOpt.CheckedChanged
        Call OptSelect()
    End Sub
    ''' <summary>
    ''' Maps the checked radio button to OptSel 1 to 4 and always unchecks both same-colour and
    ''' same-size boxes. It enables only the relevant ones: colour for 2, size for 3, both for 4.
    ''' SetOpt then sets up the lists.
    ''' </summary>
    Private Sub OptSelect()
        If RdoNoOpt.Checked = True Then
            OptSel = 1
            ChkSameColor.Enabled = False
            ChkSameColor.Checked = False
            chkSameSize.Enabled = False
            chkSameSize.Checked = False
        ElseIf RdoGColor.Checked = True Then
            OptSel = 2
            ChkSameColor.Enabled = True
            ChkSameColor.Checked = False
            chkSameSize.Enabled = False
            chkSameSize.Checked = False
        ElseIf RdoGSize.Checked = True Then
            OptSel = 3
            chkSameSize.Enabled = True
            chkSameSize.Checked = False
            ChkSameColor.Enabled = False
            ChkSameColor.Checked = False
        ElseIf RdoGColSize.Checked = True Then
            ChkSameColor.Enabled = True
            ChkSameColor.Checked = False
            chkSameSize.Enabled = True
            chkSameSize.Checked = False
            OptSel = 4
        Else
            RdoNoOpt.Checked = True
            OptSel = 1
            ChkSameColor.Enabled = False
            ChkSameColor.Checked = False
            chkSameSize.Enabled = False
            chkSameSize.Checked = False
        End If
        Call SetOpt(CShort(OptSel))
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
    ''' The OptSel parameter hides any field of the same name, so the value passed in decides here.
    ''' Option 1 turns off chkVaries and clears and disables both lists. Other options enable
    ''' chkVaries, and only when it is checked do the lists open: design for 2, size for 3, both for
    ''' 4.
    ''' </summary>
    Public Sub SetOpt(ByVal OptSel As Short)
        If OptSel = 1 Then
            ' If chkVaries was checked, unchecking it raises chkVaries_CheckedChanged, which runs
            ' OptSelect and SetOpt again before this call finishes.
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
        Else
            chkVaries.Enabled = True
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
                    ' Option 4 keeps any existing ticks in both lists; options 2 and 3 clear the
                    ' list they disable.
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
        End If
    End Sub
    Private Sub chkVaries_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVaries.CheckedChanged
        Call OptSelect()
    End Sub
#End Region
#Region " API Procedures"



    Private Sub lblDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDesign.Click
        ' Acts as a select-all toggle: if the first design is ticked, every item is unticked,
        ' otherwise every item is ticked. It does nothing while the list is disabled or empty.
        If LstDesign.Enabled = False Or LstDesign.Items.Count = 0 Then Exit Sub
        If LstDesign.GetItemChecked(0) = True Then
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
    Private Sub lblSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSize.Click
        ' Same toggle as lblDesign_Click, applied to the size list and driven by the first size's
        ' state.
        If LstSize.Enabled = False Or LstSize.Items.Count = 0 Then Exit Sub
        If LstSize.GetItemChecked(0) = True Then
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
    ''' Opens the general "Suppliers" search, limited to AccType T or P and seeded with the current
    ''' text, then writes the chosen name to txtSupplier and its id to the Tag. It does nothing
    ''' while Optype is empty.
    ''' </summary>
    Private Sub SupplierHelp()
        Dim strCondition As String
        If Optype = "" Then Exit Sub
        Dim objTypeMaster As clsGblSearch = New clsGblSearch
        Dim pTypeMaster As New clsGblSearch.GenMasterType
        strCondition = strCondition + " And AccType in ('T','P')"
        pTypeMaster = objTypeMaster.GeneralMaster(strCondition, "Suppliers", Trim(txtSupplier.Text))
        txtSupplier.Text = Trim(pTypeMaster.AccName)
        txtSupplier.Tag = Val(pTypeMaster.AccId)
    End Sub
    Private Sub txtSupplier_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtSupplier_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Any key opens the search, because e is not examined, but only while no supplier id is
        ' held and the item code has an id.
        If Val(txtSupplier.Tag) > 0 Or Val(TxtItCode.Tag) = 0 Then Exit Sub
        Call SupplierHelp()
    End Sub

    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Builds an F2 key event so the label click goes through the same checks as a key press in
        ' txtSupplier.
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F2)
        Call txtSupplier_KeyDown(sender, e1)
    End Sub

    Private Sub txtIpono_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpono.TextChanged

    End Sub

    Private Sub txtSupplier_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Clearing the text also clears the stored id, so the next key press in txtSupplier can
        ' open the search again.
        If Len(txtSupplier.Text) = 0 Then
            txtSupplier.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' After an edit in the consumption column, the three columns after it, or ColCons + 15,
    ''' recalculates the active row's estimate from its own cells. dblQty, dblCons and dblallow are
    ''' not local, so they keep the last row's values.
    ''' </summary>
    Private Sub grdTrimDetails_EditModeEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdTrimDetails.EditModeEvent
        Dim dblDivide As Double, dblests As Double
        With grdTrimDetails
            Select Case e.col
                Case ColCons, ColCons + 1, ColCons + 2, ColCons + 3, ColCons + 15
                    .Row = .ActiveRow
                    .Col = ColQty
                    dblQty = Val(.Text)
                    .Col = ColCons
                    dblCons = Math.Round(Val(.Text), 3)
                    .Col = ColAllow
                    dblallow = Val(.Text)
                    ' Unlike LoadColorSize, the product and the allowance are rounded to two
                    ' places. For example, quantity 100 and consumption 0.2504 give consumption
                    ' 0.250 and 25.00; 10 percent makes 27.50; with divide 0 the estimate is 28.
                    dblQty = Math.Round(dblQty * (Math.Round(dblCons, 3)), 2)
                    dblQty = Math.Round(dblQty + (dblQty * (dblallow / 100)), 2)
                    .Col = ColDivide
                    dblDivide = Val(.Text)
                    If Val(dblDivide) > 0 Then
                        dblests = Math.Round(dblQty / Val(dblDivide), 0)
                        If dblests < Math.Round(dblQty / Val(dblDivide), 2) Then
                            dblests = dblests + 1
                        End If
                    Else
                        If Math.Round(dblQty) < Val(dblQty) Then
                            dblests = Math.Round(dblQty) + 1
                        Else
                            dblests = Math.Round(dblQty)
                        End If
                    End If
                    .Col = ColEstQty
                    .Text = Val(dblests)
                Case Else
            End Select
        End With
    End Sub

    Private Sub btnSizeSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizeSub.Click
        ' Blocks deletion when the row has a positive ColPostatus or "Y" in ColReqrcd. Otherwise
        ' it queues ids for deletion, removes the row and shrinks MaxRows by one.
        Dim li As Integer
        With grdTrimDetails
            If .MaxRows = 0 Then Exit Sub
            .Row = .ActiveRow
            .Col = ColPostatus
            li = .ActiveRow
            If Val(.Text) > 0 Then
                MsgBox("Po raised for this Item,Can't Delete - Row No=" & li, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            .Col = ColReqrcd
            li = .ActiveRow
            If Trim(.Text) = "Y" Then
                MsgBox("Request Received for this Item,Can't Delete - Row No=" & li, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            .Row = .ActiveRow
            .Col = ColTspno
            If Val(.Text) > 0 Then
                ' Positive ColTspno values build a comma-terminated list; for example, 57 adds
                ' "57,".
                DelStr = DelStr & Val(.Text) & ","
            End If
            ' The CellTag tested here belongs to the ColTspno cell, since the column is not
            ' changed after the previous read; "N" queues the row's Coltrimid in DelTrimId.
            If Trim(.CellTag) = "N" Then
                .Col = Coltrimid
                DelTrimId = DelTrimId & Val(.Text) & ","
            End If
            Call Delete_Row(grdTrimDetails.ActiveRow, grdTrimDetails, 1)
            .MaxRows = .MaxRows - 1
        End With

    End Sub
#End Region
End Class
