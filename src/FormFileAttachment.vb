''' <summary>
''' Purchase › Trim Purchase › Attachments (FormTrimPurchase's LabelAttachment, which no file of the
''' program held): the files attached to the order, handed over in AttachmentDs as two tables, the
''' attachment (tbldocattach) and its files (tbldocattachDtl, a row a file). They are listed, added
''' (a file picked) and removed; OK hands the list back in AttachmentDs, Cancel leaves it as it was.
''' </summary>
Public Class FormFileAttachment
    Inherits System.Windows.Forms.Form

    Friend WithEvents GridFiles As New DataGridView With {.Location = New Point(10, 10), .Size = New Size(560, 200), .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RowHeadersVisible = False}
    Friend WithEvents ButtonAdd As New Button With {.Text = "Add", .Location = New Point(10, 220)}
    Friend WithEvents ButtonRemove As New Button With {.Text = "Remove", .Location = New Point(95, 220)}
    Friend WithEvents ButtonOK As New Button With {.Text = "OK", .Location = New Point(410, 220)}
    Friend WithEvents ButtonCancel As New Button With {.Text = "Cancel", .Location = New Point(495, 220), .DialogResult = DialogResult.Cancel}

    ' Copies of the two tables, so that Cancel hands back nothing changed.
    Private Attachment As DataTable
    Private Files As DataTable

    Public Sub New()
        Me.Text = "Attachments"
        Me.ClientSize = New Size(580, 252)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.AcceptButton = ButtonOK
        Me.CancelButton = ButtonCancel
        Me.Controls.AddRange(New Control() {GridFiles, ButtonAdd, ButtonRemove, ButtonOK, ButtonCancel})
    End Sub

    Private Sub FormFileAttachment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An order without attachments hands over Nothing or an empty DataSet.
        If AttachmentDs IsNot Nothing AndAlso AttachmentDs.Tables.Count > 1 Then
            Attachment = AttachmentDs.Tables(0).Copy
            Files = AttachmentDs.Tables(1).Copy
        Else
            Attachment = New DataTable("tbldocattach")
            Attachment.Columns.Add("DocAttachId")
            Attachment.Rows.Add(0)
            Files = New DataTable("tbldocattachDtl")
            Files.Columns.Add("DocAttachId")
            Files.Columns.Add("SlNo")
            Files.Columns.Add("DocName")
            Files.Columns.Add("DocPath")
        End If
        GridFiles.DataSource = Files
        GridFiles.Columns("DocAttachId").Visible = False
        GridFiles.Columns("SlNo").Visible = False
        GridFiles.Columns("DocName").HeaderText = "File"
        GridFiles.Columns("DocPath").HeaderText = "Path"
        GridFiles.Columns("DocPath").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub ButtonAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        Dim dlg As New OpenFileDialog With {.Title = "Attach a file", .Multiselect = True}
        If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        For Each FileName As String In dlg.FileNames
            Files.Rows.Add(Attachment.Rows(0)("DocAttachId"), Files.Rows.Count + 1, IO.Path.GetFileName(FileName), FileName)
        Next
    End Sub

    Private Sub ButtonRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRemove.Click
        If GridFiles.CurrentRow Is Nothing Then
            MsgBox("Select the file to remove", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Files.Rows.RemoveAt(GridFiles.CurrentRow.Index)
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' The files are numbered again in the order listed.
        For i = 0 To Files.Rows.Count - 1
            Files.Rows(i)("SlNo") = i + 1
        Next
        AttachmentDs = New DataSet
        AttachmentDs.Tables.Add(Attachment)
        AttachmentDs.Tables.Add(Files)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
