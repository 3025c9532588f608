' Opens the buyer-group help and records print history for the filter form. Clicking the
' buyer-group label, or pressing F2 or Enter in its text box, calls Help with "BuyerGroup".
' Emptying that box clears its Tag. Clicking the track-changes label stores the user's text in
' that label's Tag. HistorySave later trims that text, cuts it to 200 characters and sets it with
' the other shared History_ values before calling SaveHistory.
Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

    Private Sub lblBuyerGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyerGroup.Click
        Help("BuyerGroup", "")
    End Sub

    Private Sub txtBGroup_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Help("BuyerGroup", "")
    End Sub

    Private Sub txtBGroup_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyUp
        ' Only key presses run this, so text cleared in code keeps whatever Tag it had.
        If Len(txtBGroup.Text) = 0 Then txtBGroup.Tag = ""
    End Sub

    Private Sub lblOrderby_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GrpCustomize_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrpCustomize.Enter

    End Sub

    Private Sub PnlFieldSelector_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlFieldSelector.Paint

    End Sub
    Private Sub FldColumn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FldColumn.Load

    End Sub

    Private Sub Panel5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel5.Paint

    End Sub

    Private Sub cboShipMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShipMode.SelectedIndexChanged

    End Sub
    Private Sub HistorySave()
        ' Only "BOR" and "PPR" set the form id and comments; any other Tag leaves both as they
        ' were, yet the history is still saved.
        Select Case Me.Tag
            Case "BOR"
                History_Form_Id = 50
                ' For example, an IPONO of " 123 " and a style of "AB" give "Ipono : 123 Style
                ' :AB".
                If Trim(txtIPONO.Text) <> "" Then
                    History_Transaction_Comments = "Ipono : " + Trim(txtIPONO.Text) + " Style :" + Trim(txtStyle.Text)
                Else
                    History_Transaction_Comments = ""
                End If
            Case "PPR"
                History_Form_Id = 51
                If Trim(txtIPONO.Text) <> "" Then
                    History_Transaction_Comments = "Ipono : " + Trim(txtIPONO.Text) + " Style :" + Trim(txtStyle.Text)
                Else
                    History_Transaction_Comments = " "
                End If
        End Select
        History_Transaction_Type = "Print"
        ' An unset Tag trims to an empty string; longer input keeps only its first 200 characters.
        History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' Cancelling the prompt returns an empty string, which replaces any earlier text.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub
End Class
