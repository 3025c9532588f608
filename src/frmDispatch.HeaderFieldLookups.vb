' Manages the dispatch form's header lookup fields and the issue quantity check in the garment
' grid. Clicking a field's label clears the field if its Tag holds a nonzero id, and otherwise
' opens that field's help lookup. Pressing Enter or F2 in the box opens the same lookup. KeyUp
' handlers drop the stored id once the box is emptied, and emptying the cut slip number resets
' every header field. Each activation rereads the financial year.
Partial Public Class frmDispatch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The positions of tbrGeneral's buttons that the code shows or hides by name.
    ''' </summary>
    Private Enum ToolBarButtons
        Edit = 1
        Save = 4
    End Enum

    ''' <summary>
    ''' Activated fires every time the form regains focus, so finyear is reloaded from the company's
    ''' parameters each time, not just once.
    ''' </summary>
    Private Sub frmCutSlip_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        finyear = gblParameterValue("FinYear", gblCompDet.CompanyId)
        txtDispatchNo.Focus()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        ' Val returns 0 for an empty or non-numeric Tag, so with nothing selected the click opens
        ' the lookup instead of clearing.
        If Val(txtBuyer.Tag) <> 0 Then
            txtBuyer.Text = ""
            txtBuyer.Tag = ""
            Exit Sub
        End If
        BuyerHelp()
    End Sub

    Private Sub txtDispatchTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDispatchTo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            BuyerHelp()
        End If
    End Sub

    Private Sub txtDispatchTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDispatchTo.KeyUp
        If Len(txtDispatchTo.Text) = 0 Then
            ' Clearing the Tag when the text is empty stops a stale id from staying behind after
            ' the user deletes the name.
            txtDispatchTo.Tag = ""
        End If
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        If Val(txtCutNo.Tag) <> 0 Then
            txtCutNo.Text = ""
            txtCutNo.Tag = ""
            Exit Sub
        End If
        CutSlipNoHelp()
    End Sub

    Private Sub txtCutNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCutNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CutSlipNoHelp()
        End If
    End Sub

    ''' <summary>
    ''' Any key here clears all header fields while the cut slip number box is empty.
    ''' </summary>
    Private Sub txtCutNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCutNo.KeyUp
        If Len(txtCutNo.Text) = 0 Then
            txtDispatchTo.Tag = ""
            txtDispatchTo.Text = ""
            txtCutNo.Text = ""
            ' This Tag is set to 0, not "", but Val reads both as 0, so a later Label4 click still
            ' opens the lookup.
            txtCutNo.Tag = 0
            txtBuyer.Text = ""
            txtStyle.Text = ""
            txtSampleType.Text = ""
            txtSeason.Text = ""
            txtGarDesc.Text = ""
        End If
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click
        If Val(txtSeason.Tag) <> 0 Then
            txtSeason.Text = ""
            txtSeason.Tag = ""
            Exit Sub
        End If
        SeasonHelp()
    End Sub

    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            SeasonHelp()
        End If
    End Sub

    Private Sub txtSeason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyUp
        If Len(txtSeason.Text) = 0 Then
            txtSeason.Tag = ""
        End If
    End Sub

    Private Sub grdGarmentDetails_EditChange(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles grdGarmentDetails.EditChange
        With grdGarmentDetails
            Dim QtyA As Double = 0
            Dim QtyI As Double = 0
            ' Column 7 is checked against column 6, which the message calls the balance.
            If .ActiveCol = 7 Then
                ' Setting Row and Col selects the cell that Text then reads or writes.
                .Row = .ActiveRow
                .Col = 7
                QtyA = Val(.Text)
                .Col = 6
                QtyI = Val(.Text)
                ' For example, a balance of 10 and a typed 12 gives QtyI 10 < QtyA 12, so the
                ' message shows and the cell is reset to "0".
                If QtyI < QtyA Then
                    MsgBox("Issue Quantity should be less than or equal to Balance Quantity ", MsgBoxStyle.Information, Text)
                    .Row = .ActiveRow
                    .Col = 7
                    .Text = "0"
                    Exit Sub
                End If
            End If
        End With
    End Sub
End Class
