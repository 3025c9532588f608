' Composes and sends an email through the local Outlook application, using To, CC, BCC, subject
' and body fields plus a list of file attachments. Files are picked into a single
' pending-attachment field, whose Tag holds the full path and whose Text holds the bare file name,
' then added to two parallel lists: Lstview shows names and lstitemattach keeps paths at the same
' index. Address fields can be filled from a picker dialog, opened by F2 or by clicking their
' labels, which appends to what is already typed. Sending reads only the path list, so both lists
' must be changed together.
Imports outlook = Microsoft.Office.Interop.Outlook
Public Class FrmOutlookMail
    ''' <summary>
    ''' Full path and file name passed to the constructor, kept until Load copies them into the
    ''' pending-attachment field.
    ''' </summary>
    Dim fullpath1 As String
    Dim Filenam21 As String

    Public Sub New(ByVal Fullpath As String, ByVal Filenam2 As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.

        InitializeComponent()
        ' Stored rather than applied here; Form1_Load moves them into TxtAtt.
        fullpath1 = Fullpath
        Filenam21 = Filenam2
    End Sub
    ''' <summary>
    ''' Only To and Subject are required; CC, BCC and body may be empty and are passed to Outlook as
    ''' they are.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TxtTo.Text = "" Then
            MsgBox("Select the To Address", MsgBoxStyle.Information, Me.Text)
            TxtTo.Focus()
            Exit Sub
        End If

        If TxtSub.Text = "" Then
            MsgBox("Type the Subject ", MsgBoxStyle.Information, Me.Text)
            TxtSub.Focus()
            Exit Sub
        End If

        Try
            ' Creates an Outlook application object over COM; any failure here or in sending lands
            ' in the Catch and is shown as a message.
            Dim TargetOutlook As New outlook.Application
            Dim TargetMessage As outlook.MailItem
            Dim Targetloop As Integer

            TargetMessage = TargetOutlook.CreateItem(outlook.OlItemType.olMailItem)

            TargetMessage.To = TxtTo.Text
            TargetMessage.CC = TxtCC.Text
            TargetMessage.BCC = TxtBCC.Text
            'Set the To, Subject and Body required parameters here.
            TargetMessage.Subject = TxtSub.Text
            'if Attachment is there then add it in the Mail
            If lstitemattach.Items.Count <> 0 Then
                ' Adds each stored full path, in list order, as an attachment.
                For Targetloop = 0 To lstitemattach.Items.Count - 1
                    TargetMessage.Attachments.Add(lstitemattach.Items(Targetloop))
                Next Targetloop
            End If
            TargetMessage.Body = TxtBody.Text
            TargetMessage.Send()
            MsgBox("Mail Successfully Send", MsgBoxStyle.Information, Me.Text)


        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user pick a file, stores its full path in TxtAtt.Tag and shows only the part after
    ''' the last backslash in TxtAtt.Text.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Prev As String
        If ofl.ShowDialog() <> DialogResult.OK Then Exit Sub
        TxtAtt.Tag = ofl.FileName
        ' Reversing the path puts the file name first, so the scan stops at the first backslash.
        ' For example, C:\docs\a.txt reverses to txt.a\scod\:C, Prev collects txt.a, and reversing
        ' it back gives a.txt.
        Dim Fil As String = StrReverse(Trim(TxtAtt.Tag))
        Dim Last As Integer

        For Last = 1 To Len(Fil)

            If Mid(Fil, Last, 1) = "\" Then

                TxtAtt.Text = StrReverse(Prev)

                Exit Sub
            End If

            Prev += Mid(Fil, Last, 1)
        Next
        ' Reached only when the path has no backslash; TxtAtt.Text then stays unchanged.
        Button2.Focus()
    End Sub

    Private Sub lstclear_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lstclear.LinkClicked
        Try
            ' With exactly one attachment the list is emptied whatever is selected. Otherwise the
            ' entry at Lstview's selected index is removed from both lists; with nothing selected
            ' the index is -1, RemoveAt throws, and the Catch asks the user to choose one.
            If lstitemattach.Items.Count = 1 Then
                lstitemattach.Items.Clear()
                Lstview.Items.Clear()
            Else
                lstitemattach.Items.RemoveAt(Lstview.SelectedIndex)
                Lstview.Items.RemoveAt(Lstview.SelectedIndex)
            End If
        Catch ex As Exception
            MsgBox("Select an Item from Attachment List For Clear")
        End Try
    End Sub

    Private Sub LstClearall_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LstClearall.LinkClicked
        lstitemattach.Items.Clear()
        Lstview.Items.Clear()
    End Sub

    ''' <summary>
    ''' Moves the pending file into the two lists, name to Lstview and path to lstitemattach, so
    ''' their indexes stay matched, then empties the pending field.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If Len(TxtAtt.Text) <> 0 Then
            Lstview.Items.Add(TxtAtt.Text)
            lstitemattach.Items.Add(TxtAtt.Tag)
            TxtAtt.Text = ""
            TxtAtt.Tag = ""
        Else
            MsgBox("Select a File to Upload", MsgBoxStyle.Information, Me.Text)
            Button2.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Seeds the pending attachment with the constructor values; the user must still add it to the
    ''' list for it to be sent.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtAtt.Tag = fullpath1
        TxtAtt.Text = Filenam21
    End Sub

    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TxtTo.Focus()
    End Sub

    Private Sub TxtTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtCC.Focus()
        ElseIf e.KeyCode = Keys.F2 Then
            callto()
        End If
    End Sub

    Private Sub TxtCC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCC.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtBCC.Focus()
        ElseIf e.KeyCode = Keys.F2 Then
            callcc()
        End If
    End Sub

    Private Sub TxtBCC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBCC.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtSub.Focus()
        ElseIf e.KeyCode = Keys.F2 Then
            callBCC()
        End If
    End Sub

    Private Sub TxtSub_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSub.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button2.Focus()
        End If
    End Sub

    Private Sub Button2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button2.KeyDown
        ' Modifiers must equal Control alone, so Ctrl+Shift+Enter does not move focus.
        If e.KeyCode = Keys.Enter And e.Modifiers = Keys.Control Then
            TxtBody.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the address picker, then sets or extends TxtTo with the value read from hp.Val after
    ''' the dialog closes. A blank or whitespace-only field is replaced; otherwise the value is
    ''' joined with a semicolon, so a@x plus b@y gives a@x;b@y.
    ''' </summary>
    Function callto()

        Dim hp As New frmMailHelp()
        hp.PopulateControls("%", "%", "%")
        hp.ShowDialog()

        If Len(Trim(TxtTo.Text)) = 0 Then
            TxtTo.Text = hp.Val
        Else
            TxtTo.Text = TxtTo.Text & ";" & hp.Val
        End If
        TxtTo.Focus()
        Exit Function
    End Function

    ''' <summary>
    ''' Same picker flow as callto, applied to TxtCC.
    ''' </summary>
    Function callcc()

        Dim hp As New frmMailHelp()
        hp.PopulateControls("%", "%", "%")
        hp.ShowDialog()
        If Len(Trim(TxtCC.Text)) = 0 Then
            TxtCC.Text = hp.Val
        Else
            TxtCC.Text = TxtCC.Text & ";" & hp.Val
        End If
        TxtCC.Focus()
        TxtCC.Focus()
        Exit Function
    End Function

    ''' <summary>
    ''' Same picker flow for TxtBCC, except that focus is not moved afterwards.
    ''' </summary>
    Function callBCC()

        Dim hp As New frmMailHelp()
        hp.PopulateControls("%", "%", "%")
        hp.ShowDialog()
        If Len(Trim(TxtBCC.Text)) = 0 Then
            TxtBCC.Text = hp.Val
        Else
            TxtBCC.Text = TxtBCC.Text & ";" & hp.Val
        End If
        Exit Function
    End Function

    Private Sub TxtCC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCC.TextChanged

    End Sub

    Private Sub TxtBCC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBCC.TextChanged

    End Sub

    Private Sub TxtTo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTo.TextChanged

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        callto()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        callcc()
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        callBCC()
    End Sub

    Private Sub lstattdet_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lstattdet.Paint

    End Sub

    ''' <summary>
    ''' Hovering inverts the label's colours to show it can be clicked; MouseLeave restores them.
    ''' </summary>
    Private Sub Label2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseHover
        Label2.BackColor = System.Drawing.Color.Black
        Label2.ForeColor = System.Drawing.Color.Linen
    End Sub

    Private Sub Label2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave
        Label2.BackColor = System.Drawing.Color.Linen
        Label2.ForeColor = System.Drawing.Color.Black
    End Sub

    Private Sub Label3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.MouseHover
        Label3.BackColor = System.Drawing.Color.Black
        Label3.ForeColor = System.Drawing.Color.Linen
    End Sub

    Private Sub Label3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.MouseLeave
        Label3.BackColor = System.Drawing.Color.Linen
        Label3.ForeColor = System.Drawing.Color.Black
    End Sub

    Private Sub Label6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.MouseLeave
        Label6.BackColor = System.Drawing.Color.Linen
        Label6.ForeColor = System.Drawing.Color.Black
    End Sub

    Private Sub Label6_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.MouseHover
        Label6.BackColor = System.Drawing.Color.Black
        Label6.ForeColor = System.Drawing.Color.Linen
    End Sub

End Class
