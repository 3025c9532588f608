' Handles the fabric receipt form's toolbar by dispatching on each button's Tag string to add,
' edit, delete, save, print, help or exit actions, setting OpType and field enablement before
' calling the form's own save, print and init routines. GenerateBarcode renders a fixed number as
' Code 39 text onto a white bitmap and encodes it as PNG in memory.
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.data
Imports System.data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class SamFabricReceipt
    Inherits System.Windows.Forms.Form

    Public WithEvents txtSupplier As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Buttons are told apart only by their Tag string, so a button whose Tag matches no Case does
    ''' nothing.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                OpType = "New"
                ClearText()
                ' OpType is assigned again after ClearText so it reads New whatever ClearText
                ' leaves in it.
                OpType = "New"
                ' Company and preparer come from the global session values, with the display name
                ' in Text and the id in Tag.
                txtCompany.Text = gblCompDet.Company
                txtCompany.Tag = gblCompDet.CompanyId
                txtPrepared.Text = gblUserName
                txtPrepared.Tag = gblUserId
                txtPrepared.Enabled = False
                GridDetails.Enabled = True
                Ena_Head(True)
                txtGrnNo.Enabled = False
                txtRemarks.Enabled = True
                ToolbarWhenAdd(tbrGeneral)
                txtSupplier.Focus()
                ChkImage.Visible = False
            Case "Edit"
                OpType = "Edit"
                Ena_Head(True)
                GridDetails.Enabled = True
                txtCompany.Enabled = False
                txtGrnNo.Enabled = False
                ' In GRNClose mode the header is enabled and then disabled again, so only the
                ' closed checkbox and the grid stay editable.
                If Me.Tag = "GRNClose" Then
                    cbClosed.Visible = True
                    cbClosed.Enabled = True
                    Ena_Head(False)
                End If
                ToolbarWhenAdd(tbrGeneral)

            Case "Delete"
                If MsgBox("Do U Want Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Deletion goes through Save with OpType set to Delete, and only after the user
                ' confirms.
                OpType = "Delete"
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                ' A GRNClose form saves through SaveClose, and the success message and reset
                ' toolbar follow whenever SaveClose returns.
                If Me.Tag = "GRNClose" Then
                    SaveClose()
                    MsgBox("Record Saved", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    ToolbarWhenLoad(tbrGeneral)
                    ToolBarButton1.Visible = False
                    ToolBarButton6.Visible = False
                    ToolBarButton9.Visible = False
                Else
                    Save()
                End If
            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Init discards unsaved edits only after the user confirms.
                Init()
            Case "Print"
                If MsgBox("Do U Want To Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub

                ' The barcode checkbox chooses which print routine runs.
                If CheckBarcode.Checked = True Then
                    FabricReceiptPrintBarcode()
                Else
                    FabricReceiptPrint()
                End If
            Case "Help"
                GRNHelp()
        End Select
    End Sub


    Protected Sub GenerateBarcode(ByVal sender As Object, ByVal e As EventArgs)
        Dim barcode As String = "1000000004"
        ' Width allows 40 pixels per character, so the ten-character value gives a 400 by 80
        ' bitmap.
        Using bitmap As New Bitmap(barcode.Length * 40, 80)
            Using graphics As Graphics = Graphics.FromImage(bitmap)
                Dim oFont As Font = New Font("IDAutomationHC39M Free Version", 16)
                Dim point As New PointF(2.0F, 2.0F)
                Dim blackBrush As New SolidBrush(Color.Black)
                Dim whiteBrush As New SolidBrush(Color.White)
                ' The white fill comes first so the drawn bars sit on an opaque background.
                graphics.FillRectangle(whiteBrush, 0, 0, bitmap.Width, bitmap.Height)
                ' Asterisks are the Code 39 start and stop characters that the barcode font draws
                ' around the value.
                graphics.DrawString("*" + barcode + "*", oFont, blackBrush, point)
                oFont.Dispose()
                blackBrush.Dispose()
                whiteBrush.Dispose()

            End Using
            Using memoryStream As New System.IO.MemoryStream()
                ' The PNG bytes exist only in this memory stream, which is released when its Using
                ' block ends.
                bitmap.Save(memoryStream, System.Drawing.Imaging.ImageFormat.Png)

            End Using
        End Using

    End Sub
End Class
