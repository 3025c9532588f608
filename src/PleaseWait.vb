''' <summary>
''' The "Please Wait" window that Common.ShowProcessingWindow shows while a long report is made;
''' Common.CloseProcessingWindow closes it.
''' </summary>
Public Class PleaseWait
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Please Wait"
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(240, 60)
        Dim lblWait As New Label
        lblWait.Text = "Please Wait . . ."
        lblWait.Dock = DockStyle.Fill
        lblWait.TextAlign = ContentAlignment.MiddleCenter
        Me.Controls.Add(lblWait)
    End Sub
End Class
