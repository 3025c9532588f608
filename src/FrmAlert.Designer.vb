Partial Class FrmAlert
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RtxtReciveMsg As System.Windows.Forms.RichTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSendmsg As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents BtnSend As System.Windows.Forms.Button
    Friend WithEvents PnlCompose As System.Windows.Forms.Panel
    Friend WithEvents Pnlmain As System.Windows.Forms.Panel
    Friend WithEvents TimerLoad As System.Windows.Forms.Timer
    Friend WithEvents lblCaptionmsg As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents TxtTo As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblFromUser As System.Windows.Forms.Label
    Friend WithEvents lblActUsers As System.Windows.Forms.Label
    Friend WithEvents LstVActUsers As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAlert))
        Me.Pnlmain = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnClose = New System.Windows.Forms.Button
        Me.lblCaptionmsg = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RtxtReciveMsg = New System.Windows.Forms.RichTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PnlCompose = New System.Windows.Forms.Panel
        Me.BtnClear = New System.Windows.Forms.Button
        Me.lblTo = New System.Windows.Forms.Label
        Me.TxtTo = New System.Windows.Forms.TextBox
        Me.BtnSend = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtSendmsg = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TimerLoad = New System.Windows.Forms.Timer(Me.components)
        Me.LblFromUser = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.LstVActUsers = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.lblActUsers = New System.Windows.Forms.Label
        Me.Pnlmain.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PnlCompose.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pnlmain
        '
        Me.Pnlmain.BackColor = System.Drawing.Color.White
        Me.Pnlmain.Controls.Add(Me.Label2)
        Me.Pnlmain.Controls.Add(Me.Label1)
        Me.Pnlmain.Controls.Add(Me.BtnClose)
        Me.Pnlmain.Controls.Add(Me.lblCaptionmsg)
        Me.Pnlmain.Controls.Add(Me.Panel2)
        Me.Pnlmain.Controls.Add(Me.Label4)
        Me.Pnlmain.Controls.Add(Me.PnlCompose)
        Me.Pnlmain.Location = New System.Drawing.Point(109, -8)
        Me.Pnlmain.Name = "Pnlmain"
        Me.Pnlmain.Size = New System.Drawing.Size(545, 536)
        Me.Pnlmain.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.Location = New System.Drawing.Point(336, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 72)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "             Chat Room"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.Location = New System.Drawing.Point(168, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 72)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "             Chat Room"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnClose.Location = New System.Drawing.Point(480, -2)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(64, 25)
        Me.BtnClose.TabIndex = 14
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'lblCaptionmsg
        '
        Me.lblCaptionmsg.BackColor = System.Drawing.Color.White
        Me.lblCaptionmsg.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionmsg.ForeColor = System.Drawing.Color.Black
        Me.lblCaptionmsg.Image = CType(resources.GetObject("lblCaptionmsg.Image"), System.Drawing.Image)
        Me.lblCaptionmsg.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCaptionmsg.Location = New System.Drawing.Point(14, 0)
        Me.lblCaptionmsg.Name = "lblCaptionmsg"
        Me.lblCaptionmsg.Size = New System.Drawing.Size(168, 72)
        Me.lblCaptionmsg.TabIndex = 12
        Me.lblCaptionmsg.Text = "             Chat Room"
        Me.lblCaptionmsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCaptionmsg.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RtxtReciveMsg)
        Me.Panel2.Location = New System.Drawing.Point(16, 82)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(528, 214)
        Me.Panel2.TabIndex = 1
        '
        'RtxtReciveMsg
        '
        Me.RtxtReciveMsg.BackColor = System.Drawing.Color.White
        Me.RtxtReciveMsg.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RtxtReciveMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RtxtReciveMsg.Location = New System.Drawing.Point(8, 8)
        Me.RtxtReciveMsg.Name = "RtxtReciveMsg"
        Me.RtxtReciveMsg.ReadOnly = True
        Me.RtxtReciveMsg.Size = New System.Drawing.Size(502, 200)
        Me.RtxtReciveMsg.TabIndex = 0
        Me.RtxtReciveMsg.Text = ""
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, -1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(544, 24)
        Me.Label4.TabIndex = 3
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlCompose
        '
        Me.PnlCompose.Controls.Add(Me.BtnClear)
        Me.PnlCompose.Controls.Add(Me.lblTo)
        Me.PnlCompose.Controls.Add(Me.TxtTo)
        Me.PnlCompose.Controls.Add(Me.BtnSend)
        Me.PnlCompose.Controls.Add(Me.txtSendmsg)
        Me.PnlCompose.Controls.Add(Me.Label3)
        Me.PnlCompose.Location = New System.Drawing.Point(16, 304)
        Me.PnlCompose.Name = "PnlCompose"
        Me.PnlCompose.Size = New System.Drawing.Size(512, 144)
        Me.PnlCompose.TabIndex = 2
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(440, 0)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(64, 24)
        Me.BtnClear.TabIndex = 9
        Me.BtnClear.Text = "&Clear"
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(16, 112)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(21, 13)
        Me.lblTo.TabIndex = 8
        Me.lblTo.Text = "To"
        '
        'TxtTo
        '
        Me.TxtTo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTo.Location = New System.Drawing.Point(56, 112)
        Me.TxtTo.Name = "TxtTo"
        Me.TxtTo.Size = New System.Drawing.Size(376, 21)
        Me.TxtTo.TabIndex = 7
        '
        'BtnSend
        '
        Me.BtnSend.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnSend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSend.ImageIndex = 0
        Me.BtnSend.ImageList = Me.ImageList1
        Me.BtnSend.Location = New System.Drawing.Point(440, 24)
        Me.BtnSend.Name = "BtnSend"
        Me.BtnSend.Size = New System.Drawing.Size(64, 104)
        Me.BtnSend.TabIndex = 6
        Me.BtnSend.Text = "&Send"
        Me.BtnSend.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnSend.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'txtSendmsg
        '
        Me.txtSendmsg.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSendmsg.Location = New System.Drawing.Point(56, 24)
        Me.txtSendmsg.MaxLength = 500
        Me.txtSendmsg.Multiline = True
        Me.txtSendmsg.Name = "txtSendmsg"
        Me.txtSendmsg.Size = New System.Drawing.Size(376, 80)
        Me.txtSendmsg.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Message"
        '
        'TimerLoad
        '
        Me.TimerLoad.Enabled = True
        Me.TimerLoad.Interval = 10000
        '
        'LblFromUser
        '
        Me.LblFromUser.BackColor = System.Drawing.Color.White
        Me.LblFromUser.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFromUser.ForeColor = System.Drawing.Color.Black
        Me.LblFromUser.Image = CType(resources.GetObject("LblFromUser.Image"), System.Drawing.Image)
        Me.LblFromUser.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LblFromUser.Location = New System.Drawing.Point(0, -8)
        Me.LblFromUser.Name = "LblFromUser"
        Me.LblFromUser.Size = New System.Drawing.Size(128, 200)
        Me.LblFromUser.TabIndex = 14
        Me.LblFromUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label8.Location = New System.Drawing.Point(1, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(127, 352)
        Me.Label8.TabIndex = 17
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LstVActUsers
        '
        Me.LstVActUsers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstVActUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LstVActUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstVActUsers.GridLines = True
        Me.LstVActUsers.Location = New System.Drawing.Point(8, 280)
        Me.LstVActUsers.Name = "LstVActUsers"
        Me.LstVActUsers.Size = New System.Drawing.Size(120, 160)
        Me.LstVActUsers.TabIndex = 18
        Me.LstVActUsers.UseCompatibleStateImageBehavior = False
        Me.LstVActUsers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "    Active Users"
        Me.ColumnHeader1.Width = 118
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "UserId"
        Me.ColumnHeader2.Width = 1
        '
        'lblActUsers
        '
        Me.lblActUsers.BackColor = System.Drawing.Color.White
        Me.lblActUsers.Location = New System.Drawing.Point(16, 280)
        Me.lblActUsers.Name = "lblActUsers"
        Me.lblActUsers.Size = New System.Drawing.Size(100, 16)
        Me.lblActUsers.TabIndex = 19
        Me.lblActUsers.Text = "Active Users"
        '
        'FrmAlert
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(642, 466)
        Me.Controls.Add(Me.LstVActUsers)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LblFromUser)
        Me.Controls.Add(Me.Pnlmain)
        Me.Controls.Add(Me.lblActUsers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "FrmAlert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chat Room"
        Me.Pnlmain.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.PnlCompose.ResumeLayout(False)
        Me.PnlCompose.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
