Partial Public Class FrmAlerts
    Inherits System.Windows.Forms.Form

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

	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents RtxtReciveMsg As System.Windows.Forms.RichTextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSendmsg As System.Windows.Forms.TextBox
    Friend WithEvents Grpbtn As System.Windows.Forms.GroupBox
	Friend WithEvents btnstart As System.Windows.Forms.Button
	Friend WithEvents btnprev As System.Windows.Forms.Button
	Friend WithEvents Btnpause As System.Windows.Forms.Button
	Friend WithEvents btnNext As System.Windows.Forms.Button
	Friend WithEvents btnEnd As System.Windows.Forms.Button
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents txtAlertNo As System.Windows.Forms.TextBox
	Friend WithEvents txtSubj As System.Windows.Forms.TextBox
	Friend WithEvents TxtTo As System.Windows.Forms.TextBox
	Friend WithEvents lblTo As System.Windows.Forms.Label
	Friend WithEvents lblAlertNo As System.Windows.Forms.Label
	Friend WithEvents BtnClear As System.Windows.Forms.Button
	Friend WithEvents BtnSend As System.Windows.Forms.Button
	Friend WithEvents BtnRefresh As System.Windows.Forms.Button
	Friend WithEvents TimerAlert As System.Windows.Forms.Timer
	Friend WithEvents lblPriority As System.Windows.Forms.Label
	Friend WithEvents CmbPriority As System.Windows.Forms.ComboBox
	Friend WithEvents BtnCreateMsg As System.Windows.Forms.Button
	Friend WithEvents PnlCompose As System.Windows.Forms.Panel
	Friend WithEvents Pnlmain As System.Windows.Forms.Panel
	Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
	Friend WithEvents TimerLoad As System.Windows.Forms.Timer
	Friend WithEvents BtnReply As System.Windows.Forms.Button
	Friend WithEvents BtnPrint As System.Windows.Forms.Button
	Friend WithEvents lblLifeTime As System.Windows.Forms.Label
	Friend WithEvents CmbLifeTime As System.Windows.Forms.ComboBox
	Friend WithEvents lblRecordCount As System.Windows.Forms.Label
	Friend WithEvents lblCaptionmsg As System.Windows.Forms.Label
	Friend WithEvents lblfrom As System.Windows.Forms.Label
	Friend WithEvents lblSub As System.Windows.Forms.Label
    Friend WithEvents ChkLoad As System.Windows.Forms.CheckBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Pnlmain = New System.Windows.Forms.Panel
        Me.BtnClose = New System.Windows.Forms.Button
        Me.lblCaptionmsg = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblSub = New System.Windows.Forms.Label
        Me.lblfrom = New System.Windows.Forms.Label
        Me.Grpbtn = New System.Windows.Forms.GroupBox
        Me.ChkLoad = New System.Windows.Forms.CheckBox
        Me.lblRecordCount = New System.Windows.Forms.Label
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.BtnReply = New System.Windows.Forms.Button
        Me.BtnRefresh = New System.Windows.Forms.Button
        Me.chkAuto = New System.Windows.Forms.CheckBox
        Me.BtnCreateMsg = New System.Windows.Forms.Button
        Me.btnEnd = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.Btnpause = New System.Windows.Forms.Button
        Me.btnprev = New System.Windows.Forms.Button
        Me.btnstart = New System.Windows.Forms.Button
        Me.RtxtReciveMsg = New System.Windows.Forms.RichTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PnlCompose = New System.Windows.Forms.Panel
        Me.CmbLifeTime = New System.Windows.Forms.ComboBox
        Me.lblLifeTime = New System.Windows.Forms.Label
        Me.CmbPriority = New System.Windows.Forms.ComboBox
        Me.lblPriority = New System.Windows.Forms.Label
        Me.BtnClear = New System.Windows.Forms.Button
        Me.lblTo = New System.Windows.Forms.Label
        Me.TxtTo = New System.Windows.Forms.TextBox
        Me.BtnSend = New System.Windows.Forms.Button
        Me.txtAlertNo = New System.Windows.Forms.TextBox
        Me.txtSubj = New System.Windows.Forms.TextBox
        Me.txtSendmsg = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblAlertNo = New System.Windows.Forms.Label
        Me.TimerAlert = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLoad = New System.Windows.Forms.Timer(Me.components)
        Me.Pnlmain.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Grpbtn.SuspendLayout()
        Me.PnlCompose.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pnlmain
        '
        Me.Pnlmain.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(224, Byte), CType(192, Byte))
        Me.Pnlmain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnlmain.Controls.Add(Me.BtnClose)
        Me.Pnlmain.Controls.Add(Me.lblCaptionmsg)
        Me.Pnlmain.Controls.Add(Me.Panel2)
        Me.Pnlmain.Controls.Add(Me.Label4)
        Me.Pnlmain.Controls.Add(Me.PnlCompose)
        Me.Pnlmain.Location = New System.Drawing.Point(0, 0)
        Me.Pnlmain.Name = "Pnlmain"
        Me.Pnlmain.Size = New System.Drawing.Size(545, 459)
        Me.Pnlmain.TabIndex = 0
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(64, Byte), CType(0, Byte))
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnClose.Location = New System.Drawing.Point(480, -2)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(64, 25)
        Me.BtnClose.TabIndex = 14
        Me.BtnClose.Text = "Close"
        '
        'lblCaptionmsg
        '
        Me.lblCaptionmsg.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(64, Byte), CType(0, Byte))
        Me.lblCaptionmsg.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionmsg.ForeColor = System.Drawing.Color.Black
        Me.lblCaptionmsg.Location = New System.Drawing.Point(0, 1)
        Me.lblCaptionmsg.Name = "lblCaptionmsg"
        Me.lblCaptionmsg.Size = New System.Drawing.Size(176, 16)
        Me.lblCaptionmsg.TabIndex = 12
        Me.lblCaptionmsg.Text = "(No New Messages Found)"
        Me.lblCaptionmsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCaptionmsg.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblSub)
        Me.Panel2.Controls.Add(Me.lblfrom)
        Me.Panel2.Controls.Add(Me.Grpbtn)
        Me.Panel2.Controls.Add(Me.RtxtReciveMsg)
        Me.Panel2.Location = New System.Drawing.Point(16, 26)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(512, 192)
        Me.Panel2.TabIndex = 1
        '
        'lblSub
        '
        Me.lblSub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSub.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSub.ForeColor = System.Drawing.Color.Maroon
        Me.lblSub.Location = New System.Drawing.Point(208, 4)
        Me.lblSub.Name = "lblSub"
        Me.lblSub.Size = New System.Drawing.Size(296, 24)
        Me.lblSub.TabIndex = 13
        Me.lblSub.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblfrom
        '
        Me.lblfrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblfrom.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfrom.ForeColor = System.Drawing.Color.Maroon
        Me.lblfrom.Location = New System.Drawing.Point(5, 4)
        Me.lblfrom.Name = "lblfrom"
        Me.lblfrom.Size = New System.Drawing.Size(211, 24)
        Me.lblfrom.TabIndex = 12
        Me.lblfrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grpbtn
        '
        Me.Grpbtn.Controls.Add(Me.ChkLoad)
        Me.Grpbtn.Controls.Add(Me.lblRecordCount)
        Me.Grpbtn.Controls.Add(Me.BtnPrint)
        Me.Grpbtn.Controls.Add(Me.BtnReply)
        Me.Grpbtn.Controls.Add(Me.BtnRefresh)
        Me.Grpbtn.Controls.Add(Me.chkAuto)
        Me.Grpbtn.Controls.Add(Me.BtnCreateMsg)
        Me.Grpbtn.Controls.Add(Me.btnEnd)
        Me.Grpbtn.Controls.Add(Me.btnNext)
        Me.Grpbtn.Controls.Add(Me.Btnpause)
        Me.Grpbtn.Controls.Add(Me.btnprev)
        Me.Grpbtn.Controls.Add(Me.btnstart)
        Me.Grpbtn.Location = New System.Drawing.Point(4, 112)
        Me.Grpbtn.Name = "Grpbtn"
        Me.Grpbtn.Size = New System.Drawing.Size(500, 64)
        Me.Grpbtn.TabIndex = 1
        Me.Grpbtn.TabStop = False
        '
        'ChkLoad
        '
        Me.ChkLoad.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.ChkLoad.Location = New System.Drawing.Point(10, 45)
        Me.ChkLoad.Name = "ChkLoad"
        Me.ChkLoad.Size = New System.Drawing.Size(104, 16)
        Me.ChkLoad.TabIndex = 29
        Me.ChkLoad.Text = "Load in Startup"
        '
        'lblRecordCount
        '
        Me.lblRecordCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRecordCount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecordCount.ForeColor = System.Drawing.Color.Maroon
        Me.lblRecordCount.Location = New System.Drawing.Point(197, 16)
        Me.lblRecordCount.Name = "lblRecordCount"
        Me.lblRecordCount.Size = New System.Drawing.Size(67, 24)
        Me.lblRecordCount.TabIndex = 11
        Me.lblRecordCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnPrint
        '
        Me.BtnPrint.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrint.Location = New System.Drawing.Point(444, 16)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(48, 24)
        Me.BtnPrint.TabIndex = 10
        Me.BtnPrint.Text = "&Print"
        '
        'BtnReply
        '
        Me.BtnReply.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReply.Location = New System.Drawing.Point(388, 16)
        Me.BtnReply.Name = "BtnReply"
        Me.BtnReply.Size = New System.Drawing.Size(48, 24)
        Me.BtnReply.TabIndex = 9
        Me.BtnReply.Text = "Reply"
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRefresh.Location = New System.Drawing.Point(268, 16)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(56, 24)
        Me.BtnRefresh.TabIndex = 5
        Me.BtnRefresh.Text = "&Read"
        '
        'chkAuto
        '
        Me.chkAuto.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAuto.Location = New System.Drawing.Point(199, 44)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(129, 17)
        Me.chkAuto.TabIndex = 8
        Me.chkAuto.Text = "Automatic Read"
        '
        'BtnCreateMsg
        '
        Me.BtnCreateMsg.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCreateMsg.Location = New System.Drawing.Point(332, 16)
        Me.BtnCreateMsg.Name = "BtnCreateMsg"
        Me.BtnCreateMsg.Size = New System.Drawing.Size(48, 24)
        Me.BtnCreateMsg.TabIndex = 7
        Me.BtnCreateMsg.Text = "New"
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(160, 16)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(31, 24)
        Me.btnEnd.TabIndex = 4
        Me.btnEnd.Text = ">>|"
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.Location = New System.Drawing.Point(128, 16)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(31, 24)
        Me.btnNext.TabIndex = 3
        Me.btnNext.Text = ">>"
        '
        'Btnpause
        '
        Me.Btnpause.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnpause.Location = New System.Drawing.Point(80, 16)
        Me.Btnpause.Name = "Btnpause"
        Me.Btnpause.Size = New System.Drawing.Size(39, 24)
        Me.Btnpause.TabIndex = 2
        Me.Btnpause.Text = ">"
        '
        'btnprev
        '
        Me.btnprev.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnprev.Location = New System.Drawing.Point(40, 16)
        Me.btnprev.Name = "btnprev"
        Me.btnprev.Size = New System.Drawing.Size(31, 24)
        Me.btnprev.TabIndex = 1
        Me.btnprev.Text = "<<"
        '
        'btnstart
        '
        Me.btnstart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnstart.Location = New System.Drawing.Point(8, 16)
        Me.btnstart.Name = "btnstart"
        Me.btnstart.Size = New System.Drawing.Size(31, 24)
        Me.btnstart.TabIndex = 0
        Me.btnstart.Text = "|<<"
        '
        'RtxtReciveMsg
        '
        Me.RtxtReciveMsg.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RtxtReciveMsg.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.RtxtReciveMsg.Location = New System.Drawing.Point(4, 32)
        Me.RtxtReciveMsg.Name = "RtxtReciveMsg"
        Me.RtxtReciveMsg.ReadOnly = True
        Me.RtxtReciveMsg.Size = New System.Drawing.Size(502, 80)
        Me.RtxtReciveMsg.TabIndex = 0
        Me.RtxtReciveMsg.Text = ""
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(64, Byte), CType(0, Byte))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, -1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(544, 24)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Alert Message"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlCompose
        '
        Me.PnlCompose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlCompose.Controls.Add(Me.CmbLifeTime)
        Me.PnlCompose.Controls.Add(Me.lblLifeTime)
        Me.PnlCompose.Controls.Add(Me.CmbPriority)
        Me.PnlCompose.Controls.Add(Me.lblPriority)
        Me.PnlCompose.Controls.Add(Me.BtnClear)
        Me.PnlCompose.Controls.Add(Me.lblTo)
        Me.PnlCompose.Controls.Add(Me.TxtTo)
        Me.PnlCompose.Controls.Add(Me.BtnSend)
        Me.PnlCompose.Controls.Add(Me.txtAlertNo)
        Me.PnlCompose.Controls.Add(Me.txtSubj)
        Me.PnlCompose.Controls.Add(Me.txtSendmsg)
        Me.PnlCompose.Controls.Add(Me.Label3)
        Me.PnlCompose.Controls.Add(Me.Label2)
        Me.PnlCompose.Controls.Add(Me.lblAlertNo)
        Me.PnlCompose.Location = New System.Drawing.Point(16, 223)
        Me.PnlCompose.Name = "PnlCompose"
        Me.PnlCompose.Size = New System.Drawing.Size(512, 216)
        Me.PnlCompose.TabIndex = 2
        '
        'CmbLifeTime
        '
        Me.CmbLifeTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLifeTime.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbLifeTime.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.CmbLifeTime.Location = New System.Drawing.Point(288, 27)
        Me.CmbLifeTime.Name = "CmbLifeTime"
        Me.CmbLifeTime.Size = New System.Drawing.Size(56, 21)
        Me.CmbLifeTime.TabIndex = 15
        '
        'lblLifeTime
        '
        Me.lblLifeTime.AutoSize = True
        Me.lblLifeTime.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLifeTime.Location = New System.Drawing.Point(224, 27)
        Me.lblLifeTime.Name = "lblLifeTime"
        Me.lblLifeTime.Size = New System.Drawing.Size(52, 17)
        Me.lblLifeTime.TabIndex = 14
        Me.lblLifeTime.Text = "LifeTime"
        '
        'CmbPriority
        '
        Me.CmbPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPriority.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPriority.Items.AddRange(New Object() {"High", "Medium", "Low"})
        Me.CmbPriority.Location = New System.Drawing.Point(408, 27)
        Me.CmbPriority.Name = "CmbPriority"
        Me.CmbPriority.Size = New System.Drawing.Size(88, 21)
        Me.CmbPriority.TabIndex = 13
        '
        'lblPriority
        '
        Me.lblPriority.AutoSize = True
        Me.lblPriority.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority.Location = New System.Drawing.Point(352, 27)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(45, 17)
        Me.lblPriority.TabIndex = 12
        Me.lblPriority.Text = "Priority"
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(433, 187)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(64, 24)
        Me.BtnClear.TabIndex = 9
        Me.BtnClear.Text = "&Clear"
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(40, 3)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(18, 17)
        Me.lblTo.TabIndex = 8
        Me.lblTo.Text = "To"
        '
        'TxtTo
        '
        Me.TxtTo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTo.Location = New System.Drawing.Point(64, 3)
        Me.TxtTo.Name = "TxtTo"
        Me.TxtTo.Size = New System.Drawing.Size(432, 21)
        Me.TxtTo.TabIndex = 7
        Me.TxtTo.Text = ""
        '
        'BtnSend
        '
        Me.BtnSend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSend.Location = New System.Drawing.Point(363, 187)
        Me.BtnSend.Name = "BtnSend"
        Me.BtnSend.Size = New System.Drawing.Size(64, 24)
        Me.BtnSend.TabIndex = 6
        Me.BtnSend.Text = "&Send"
        '
        'txtAlertNo
        '
        Me.txtAlertNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlertNo.Location = New System.Drawing.Point(64, 27)
        Me.txtAlertNo.Name = "txtAlertNo"
        Me.txtAlertNo.Size = New System.Drawing.Size(144, 21)
        Me.txtAlertNo.TabIndex = 5
        Me.txtAlertNo.Text = ""
        '
        'txtSubj
        '
        Me.txtSubj.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubj.Location = New System.Drawing.Point(64, 51)
        Me.txtSubj.MaxLength = 50
        Me.txtSubj.Name = "txtSubj"
        Me.txtSubj.Size = New System.Drawing.Size(432, 21)
        Me.txtSubj.TabIndex = 4
        Me.txtSubj.Text = ""
        '
        'txtSendmsg
        '
        Me.txtSendmsg.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSendmsg.Location = New System.Drawing.Point(64, 75)
        Me.txtSendmsg.MaxLength = 500
        Me.txtSendmsg.Multiline = True
        Me.txtSendmsg.Name = "txtSendmsg"
        Me.txtSendmsg.Size = New System.Drawing.Size(432, 109)
        Me.txtSendmsg.TabIndex = 3
        Me.txtSendmsg.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Message"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Subject"
        '
        'lblAlertNo
        '
        Me.lblAlertNo.AutoSize = True
        Me.lblAlertNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlertNo.Location = New System.Drawing.Point(8, 27)
        Me.lblAlertNo.Name = "lblAlertNo"
        Me.lblAlertNo.Size = New System.Drawing.Size(50, 17)
        Me.lblAlertNo.TabIndex = 0
        Me.lblAlertNo.Text = "Alert No"
        '
        'TimerAlert
        '
        Me.TimerAlert.Enabled = True
        Me.TimerAlert.Interval = 3000
        '
        'TimerLoad
        '
        Me.TimerLoad.Enabled = True
        Me.TimerLoad.Interval = 10000
        '
        'FrmAlert
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(104, Byte), CType(126, Byte), CType(145, Byte))
        Me.ClientSize = New System.Drawing.Size(545, 459)
        Me.Controls.Add(Me.Pnlmain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "FrmAlert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alert Message"
        Me.TopMost = True
        Me.Pnlmain.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Grpbtn.ResumeLayout(False)
        Me.PnlCompose.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
