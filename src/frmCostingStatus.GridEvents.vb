' Drives the costing-status details grid: double-clicking column 1 reads that row's cell tag as a
' number and passes it, with 0, to Target.frmReq's PreCostingPrint, and the cursor becomes a hand
' while the mouse is left of x 86 and above y 425.
Partial Public Class frmCostingStatus
    Inherits System.Windows.Forms.Form

#Region "Data Members"
    Private Sub GrdDetails_DblClick(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_DblClickEvent) Handles GrdDetails.DblClick
        If GrdDetails.ActiveCol = 1 Then
            Dim F1 As New Target.frmReq()
            ' Row and Col choose the cell that CellTag reads, so both are set first.
            GrdDetails.Row = GrdDetails.ActiveRow
            GrdDetails.Col = 1
            ' Val yields 0 when the tag has no leading number.
            F1.PreCostingPrint(CInt(Val(GrdDetails.CellTag)), 0)
        End If
    End Sub
#End Region
    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Close()
    End Sub

    Private Sub GrdDetails_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_MouseMoveEvent) Handles GrdDetails.MouseMoveEvent
        If (e.x < 86) And (e.y < 425) Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
