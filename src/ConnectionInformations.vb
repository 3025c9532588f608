Public Class ConnectionInformations

    Private Sub Connection_Informations()

        Dim ServerInf() As String
        Dim objWoven As New WovenServ.WovenService()
        ReDim ServerInf(Val(objWoven.Connection_Informations.Length))
        ServerInf = objWoven.Connection_Informations

        ' Entries that match no key leave their label showing "-".
        For a As Integer = 0 To Val(ServerInf.Length) - 1
            If LCase(ServerInf(a)).Contains("data source") Then
                ' Drops the 12-character "data source=" prefix: a trimmed "Data Source=SRV1" (16
                ' characters) keeps its last 4, "SRV1". The other branches strip their key plus
                ' "=" the same way, cutting 16, 8 and 14 characters.
                LabelServer.Text = Microsoft.VisualBasic.Right(Trim(ServerInf(a)), Trim(ServerInf(a)).Length - 12)
            ElseIf LCase(ServerInf(a)).Contains("initial catalog") Then
                LabelDatabase.Text = Microsoft.VisualBasic.Right(Trim(ServerInf(a)), Trim(ServerInf(a)).Length - 16)
            ElseIf LCase(ServerInf(a)).Contains("user id") Then
            ElseIf LCase(ServerInf(a)).Contains("Password") Then
            ElseIf LCase(ServerInf(a)).Contains("pooling") Then
                LabelPooling.Text = Microsoft.VisualBasic.Right(Trim(ServerInf(a)), Trim(ServerInf(a)).Length - 8)
            ElseIf LCase(ServerInf(a)).Contains("max pool size") Then
                LabelMaxPoolSize.Text = Microsoft.VisualBasic.Right(Trim(ServerInf(a)), Trim(ServerInf(a)).Length - 14)
            End If
        Next

    End Sub

    Private Sub ConnectionInformations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Connection_Informations()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

End Class
