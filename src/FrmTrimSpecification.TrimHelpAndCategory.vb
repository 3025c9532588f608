' Code for part of the trim specification form: the style-wise or order-wise choice for the order
' list, lookups for trim items, trim categories and consumption UOM, a carton-based consumption
' calculator, and history saving. Lookup fields keep the chosen record id in their Tag and the
' display text in Text. KeyUp handlers clear the Tag when the text is emptied, which lets F2
' lookups that are guarded by a filled Tag run again. Clicking a label sends a made-up F2 key
' event to the matching KeyDown handler, so both paths share one lookup.
Imports [IS].TnaCommon
Partial Public Class FrmTrimSpecification
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Style-wise selection disables the order list and unchecks every order in it, so no order
    ''' stays selected.
    ''' </summary>
    Private Sub rdoStylewise_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoStylewise.CheckedChanged
        If rdoStylewise.Checked = True Then
            LstOrderNo.Enabled = False
            With LstOrderNo
                For Intcount = 0 To .Items.Count - 1
                    .SetItemChecked(Intcount, False)
                Next
            End With
        End If
    End Sub

    Private Sub rdoOrderwise_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoOrderwise.CheckedChanged
        ' Orders are enabled and all checked only when chkVaries is also checked; otherwise the
        ' list is left in whatever state it had.
        If rdoOrderwise.Checked = True And chkVaries.Checked = True Then
            LstOrderNo.Enabled = True
            With LstOrderNo
                For Intcount = 0 To .Items.Count - 1
                    .SetItemChecked(Intcount, True)
                Next
            End With

        End If
    End Sub

    ''' <summary>
    ''' Builds an SQL filter fragment and runs one of three trim searches: costing, sampling or the
    ''' general trim master, chosen by the radio buttons. A successful pick fills the item fields on
    ''' the form.
    ''' </summary>
    Private Sub TrimHelp()
        Dim StrHelpNot As String
        Dim TrimInfo As clsGblSearch.TrimCodeType
        Dim Strexcep As String = ""
        Dim objSearch As clsGblSearch
        ' A positive id in the tag means a trim is already picked, so the lookup is skipped until
        ' that tag is reset.
        If Val(TxtItCode.Tag) > 0 Then
            Exit Sub
        End If
        objSearch = New clsGblSearch
        TrimInfo = New clsGblSearch.TrimCodeType
        Try
            ' Costing and sampling searches need a costing or sample number id in the matching tag
            ' before they can be filtered.
            If Val(txtCostNo.Tag) = 0 And RdoCost.Checked = True Then
                MsgBox(" Costing Not Availabe", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            If Val(txtSampleNo.Tag) = 0 And RdoSample.Checked = True Then
                MsgBox(" Sampling Not Availabe", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            If RdoCost.Checked = True Or RdoSample.Checked = True Then
                With grdTrimDetails
                    ' Collects the trim ids held in column 2 cell tags so trims already in the
                    ' grid are left out. For example, tags 12, 0 and 7 give "12,7," and then " And
                    ' T.TrimId Not in (12,7)".
                    For i As Integer = 1 To .MaxRows
                        .Row = i
                        .Col = 2
                        If Val(.CellTag) <> 0 Then
                            Strexcep = Strexcep & Val(.CellTag) & ","
                        End If
                    Next
                    If Strexcep.Length <> 0 Then
                        ' Drops the trailing comma so the IN list is valid.
                        Strexcep = Microsoft.VisualBasic.Left(Strexcep, Strexcep.Length - 1)
                        StrHelpNot = StrHelpNot & " And T.TrimId Not in (" & Strexcep & ")"
                    End If
                End With
            End If
            ' Narrows the search to the chosen trim category when one is set.
            If Val(TextBoxTrimCategory.Tag) > 0 Then
                StrHelpNot = StrHelpNot & " And TM.TypeId =" & Val(TextBoxTrimCategory.Tag)
            End If
            If RdoCost.Checked = True Then
                StrHelpNot = StrHelpNot & " And C.CostNo=" & Val(txtCostNo.Tag)
                TrimInfo = objSearch.CostTrimITemCode(Trim(TxtItCode.Text), StrHelpNot, 1, True, "C")
            ElseIf RdoSample.Checked = True Then
                StrHelpNot = StrHelpNot & " And S.SampNo = " & Val(txtSampleNo.Tag)
                TrimInfo = objSearch.SampleTrimITemCode(Trim(TxtItCode.Text), StrHelpNot, 1, True, "S")
            Else
                TrimInfo = objSearch.TrimITemCodee(Trim(TxtItCode.Text), StrHelpNot, 1, True, "M")
            End If
            ' On success both the quantity UOM and the consumption UOM take the trim's UOM.
            ' TxtItCode.Tag gets the trim id, which blocks later lookups until it is reset.
            If TrimInfo.Ret = True Then
                TextBoxTrimCategory.Text = Trim(TrimInfo.Itemtype)
                TextBoxTrimCategory.Tag = Trim(TrimInfo.TypeID)
                txtItem.Text = Trim(TrimInfo.TrimDesc)
                TxtItCode.Text = Trim(TrimInfo.ItemCode)
                TxtItCode.Tag = Val(TrimInfo.TrimID)
                TxtItColor.Text = Trim(TrimInfo.TrimColor)
                TxtItSize.Text = Trim(TrimInfo.TrimSize)
                txtItStyle.Text = Trim(TrimInfo.TrimStyle)
                txtrate.Text = Format(Val(TrimInfo.Rate), "#0.00")
                txtcurrency.Text = Trim(TrimInfo.Currency)
                txtUOMQTY.Text = Trim(TrimInfo.UOM)
                txtUOMQTY.Tag = Val(TrimInfo.UOMID)
                TextBoxConsUom.Text = Trim(TrimInfo.UOM)
                TextBoxConsUom.Tag = Val(TrimInfo.UOMID)

                txtUOMRate.Text = Trim(TrimInfo.RateUOM)
                txtUOMRate.Tag = Val(TrimInfo.RateUOMID)
                txtrate.Text = Format(Val(TrimInfo.Rate), "#0.00")
                CboSource.Text = Trim(TrimInfo.Source)
                txtcurrency.Text = Trim(TrimInfo.Currency)
                txtRemarks.Text = Trim(TrimInfo.Remarks)
                txtRemarks.Tag = Trim(TrimInfo.Itemtype)
                txtCons.Text = Val(TrimInfo.Cons)
            End If
        Catch ex As Exception
            ' Any failure, including a search error, is shown to the user as the full exception
            ' text and is not rethrown.
            MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the shared history fields and then calls SaveHistory, which reads them, so they must be
    ''' assigned first.
    ''' </summary>
    Private Sub HistorySave()
        History_Form_Id = 35
        History_Transaction_Comments = "Trim Specification Ipono: " & Trim(txtIpono.Text)
        History_Transaction_Type = Optype
        ' Track-changes text is cut to 200 characters.
        History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)
        ' The transaction comment with the Ipono is kept only for a Delete. Other operation types
        ' save an empty comment.
        If Optype <> "Delete" Then
            History_Transaction_Comments = ""
        End If
        SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' The Tag holds the entered text for HistorySave. If the box is cancelled, InputBox
        ' returns an empty string.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

    Private Sub lblCaption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCaption.Click


    End Sub

    Private Sub TextBoxConsUom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxConsUom.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' A UOM already picked (positive Tag) skips the help. The typed text is passed as the
            ' search value.
            If Val(TextBoxConsUom.Tag) > 0 Then
                Exit Sub
            End If
            ConsUOMHelp(Trim(TextBoxConsUom.Text))
        End If
    End Sub
    Private Sub TextBoxConsUom_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxConsUom.KeyUp
        ' Emptying the box clears the id, so F2 can run the lookup again.
        If Len(Trim(TextBoxConsUom.Text)) = 0 Then
            TextBoxConsUom.Tag = ""
        End If
    End Sub


    Private Sub LabelConsUom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelConsUom.Click
        ' Reuses the F2 path so a label click behaves like pressing F2 in the box.
        Dim e1 As KeyEventArgs = New KeyEventArgs(Keys.F2)
        TextBoxConsUom_KeyDown(sender, e1)
    End Sub

    Private Sub lblBorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBorder.Click

    End Sub

    Private Sub LabelUOMQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelUOMQty.Click
        Dim e1 As KeyEventArgs = New KeyEventArgs(Keys.F2)
        txtUOMQTY_KeyDown(sender, e1)
    End Sub

    ''' <summary>
    ''' Works out estimated cartons as the ceiling of total quantity over quantity per carton, and
    ''' consumption as cartons per unit. For example, 1000 and 48 give 20.83, so 21 cartons and
    ''' 21/1000 = 0.021. It returns nothing and is called only to update the text boxes.
    ''' </summary>
    Function ConsCalculation()
        Dim dblTotQty As Double, dbcPerCarton As Double
        dblTotQty = Val(TextBoxTotalQty.Text)
        TextBoxTotalQty1.Text = Val(dblTotQty)
        dbcPerCarton = Val(TextBoxQtyPerCtn.Text)
        ' A per-carton value of zero or less clears both results and avoids division by zero.
        If Val(dbcPerCarton) > 0 Then
            TextBoxEstQty.Text = CLng(Math.Round(Math.Ceiling(Val(dblTotQty / dbcPerCarton)), 0))
            ' A total of zero with a valid per-carton value gives 0 cartons and a blank
            ' consumption.
            If dblTotQty <> 0 Then
                TextBoxCalculatedCons.Text = Format(Math.Round((Val(TextBoxEstQty.Text) / dblTotQty), 3), "#0.000")
            Else
                TextBoxCalculatedCons.Text = ""
            End If
        Else
            TextBoxEstQty.Text = ""
            TextBoxCalculatedCons.Text = ""
        End If
    End Function

    ''' <summary>
    ''' Recalculates on each edit, so the results follow every keystroke.
    ''' </summary>
    Private Sub TextBoxTotalQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTotalQty.TextChanged
        ConsCalculation()
    End Sub

    Private Sub TextBoxQtyPerCtn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxQtyPerCtn.TextChanged
        ConsCalculation()
    End Sub

    ''' <summary>
    ''' Hides the calculator and copies its result into the consumption field. A blank result
    ''' becomes 0 through Val.
    ''' </summary>
    Private Sub ButtonCloseCons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCloseCons.Click
        PanelConsCalc.Visible = False
        txtCons.Text = Val(TextBoxCalculatedCons.Text)
        txtCons.Focus()
    End Sub

    Private Sub txtCons_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCons.TextChanged

    End Sub

    Private Sub LabelTrimCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrimCategory.Click
        RetrieveTrimCategory()
    End Sub
    ''' <summary>
    ''' Opens the item-type search with criteria "T" and writes the returned type name and id into
    ''' the category box.
    ''' </summary>
    Private Sub RetrieveTrimCategory()
        Dim TypeInfo As clsGblSearch.ItemType = New clsGblSearch.ItemType
        Dim TypeCriteria As String = "T"
        TypeInfo = clsObj.ItemTypeMaster(Trim(TextBoxTrimCategory.Text), True, TypeCriteria, True)
        TextBoxTrimCategory.Text = Trim(TypeInfo.ItemType)
        TextBoxTrimCategory.Tag = Val(TypeInfo.TypeId)
        TypeInfo = New clsGblSearch.ItemType
    End Sub

    Private Sub TextBoxTrimCategory_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxTrimCategory.KeyDown
        ' Enter or F2 always runs the search, even when a category id is already set.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            RetrieveTrimCategory()
        End If
    End Sub

    Private Sub TextBoxTrimCategory_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxTrimCategory.KeyUp
        ' Clearing the text removes the category id, so TrimHelp stops filtering by category.
        If Len(Trim(TextBoxTrimCategory.Text)) = 0 Then
            TextBoxTrimCategory.Tag = ""
        End If
    End Sub


End Class
