''' <summary>
''' Closes the form whenever the embedded browser tries to open a new window.
''' </summary>
Public Class frmDownload

    Private Sub WebBrowser1_NewWindow(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WebBrowser1.NewWindow
        Me.Close()
    End Sub
End Class
