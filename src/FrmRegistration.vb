''' <summary>
''' Registration notice opened from FrmMACAddress (Register Now). It belongs to the licence: it
''' registers nothing and passes no check; it tells where a licence is obtained and closes.
''' </summary>
Public Class FrmRegistration

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
