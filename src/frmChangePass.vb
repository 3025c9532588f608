''' <summary>
''' Admin › Change Password, and Change Factory Password when the caller sets Tag "F". The user's
''' password is checked against the one the login read for this user and sent to the service
''' (UserPasswordUpdate); the factory password is that of the unit chosen at login
''' (FactoryPasswordUpdate). Close leaves both unchanged.
''' </summary>
Public Class frmChangePass

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmChangePass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Tag = "F" Then
            Me.Text = "Change Factory Password"
            lblName.Text = "Factory : " & gblUnitDet.UnitName
            lblOldPass.Visible = False
            txtOldPass.Visible = False
        Else
            Me.Text = "Change Password"
            lblName.Text = "User : " & gblUserName
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Me.Tag <> "F" AndAlso Trim(txtOldPass.Text) <> Trim(SplashScreen.log.txtPassword.Tag) Then
            MsgBox("Invalid Old Password...,Try again", MsgBoxStyle.Critical, Me.Text)
            txtOldPass.Focus()
            Exit Sub
        ElseIf Me.Tag = "F" AndAlso gblUnitDet.Type <> "U" Then
            MsgBox("Please Login With A Factory Unit....", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        ElseIf Len(Trim(txtNewPass.Text)) = 0 Then
            MsgBox("Please Enter New Password....", MsgBoxStyle.Critical, Me.Text)
            txtNewPass.Focus()
            Exit Sub
        ElseIf Trim(txtNewPass.Text) <> Trim(txtConfirmPass.Text) Then
            MsgBox("New Password and Confirm Password do not match....", MsgBoxStyle.Critical, Me.Text)
            txtConfirmPass.Focus()
            Exit Sub
        End If
        Try
            Dim Obj As New WovenServ.WovenService
            Dim StrRet As String
            If Me.Tag = "F" Then
                StrRet = Obj.FactoryPasswordUpdate(gblUnitDet.TypeId, Trim(txtNewPass.Text))
            Else
                StrRet = Obj.UserPasswordUpdate(gblUserId, Trim(txtNewPass.Text))
            End If
            If StrRet <> "" Then
                MsgBox(StrRet, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            ' After Log Off the login compares the password typed with this value, which leaving
            ' the User Code box reads again from the login's user list: both hold the new one.
            If Me.Tag <> "F" Then
                SplashScreen.log.txtPassword.Tag = Trim(txtNewPass.Text)
                For Each user As DataRow In SplashScreen.log.ds.Tables("tblUserMst").Rows
                    If Val(user("UserId")) = gblUserId Then user("Password") = Trim(txtNewPass.Text)
                Next
            End If
            MsgBox("Password Changed....", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
