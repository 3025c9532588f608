#Region "Imports"
Option Strict Off
Imports ADODB
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
#End Region
Partial Public Class frmReq
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
    'NOTE: The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbtnTorsatra = New System.Windows.Forms.RadioButton
        Me.rbtnFactory = New System.Windows.Forms.RadioButton
        Me.LabelPassWord = New System.Windows.Forms.Label
        Me.TextBoxPassword = New System.Windows.Forms.TextBox
        Me.ComboBoxFormat = New System.Windows.Forms.ComboBox
        Me.BtnClose = New System.Windows.Forms.Button
        Me.chkTrim = New System.Windows.Forms.CheckBox
        Me.chkFabric = New System.Windows.Forms.CheckBox
        Me.chkMark = New System.Windows.Forms.CheckBox
        Me.TxtAmend = New System.Windows.Forms.TextBox
        Me.LlblAmend = New System.Windows.Forms.LinkLabel
        Me.Company = New System.Windows.Forms.Label
        Me.CmdClear = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtArtNo = New System.Windows.Forms.TextBox
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.txtGarDesc = New System.Windows.Forms.TextBox
        Me.lblcountry = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LinkReq = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.CmdPrint = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSampDt = New System.Windows.Forms.DateTimePicker
        Me.txtReqNo = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblCaption = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(18, 43)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(520, 191)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtnTorsatra)
        Me.GroupBox1.Controls.Add(Me.rbtnFactory)
        Me.GroupBox1.Controls.Add(Me.LabelPassWord)
        Me.GroupBox1.Controls.Add(Me.TextBoxPassword)
        Me.GroupBox1.Controls.Add(Me.ComboBoxFormat)
        Me.GroupBox1.Controls.Add(Me.BtnClose)
        Me.GroupBox1.Controls.Add(Me.chkTrim)
        Me.GroupBox1.Controls.Add(Me.chkFabric)
        Me.GroupBox1.Controls.Add(Me.chkMark)
        Me.GroupBox1.Controls.Add(Me.TxtAmend)
        Me.GroupBox1.Controls.Add(Me.LlblAmend)
        Me.GroupBox1.Controls.Add(Me.Company)
        Me.GroupBox1.Controls.Add(Me.CmdClear)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.LinkReq)
        Me.GroupBox1.Controls.Add(Me.LinkLabel2)
        Me.GroupBox1.Controls.Add(Me.CmdPrint)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtSampDt)
        Me.GroupBox1.Controls.Add(Me.txtReqNo)
        Me.GroupBox1.Controls.Add(Me.txtBuyer)
        Me.GroupBox1.Controls.Add(Me.txtCompany)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(503, 178)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'rbtnTorsatra
        '
        Me.rbtnTorsatra.AutoSize = True
        Me.rbtnTorsatra.Location = New System.Drawing.Point(130, 151)
        Me.rbtnTorsatra.Name = "rbtnTorsatra"
        Me.rbtnTorsatra.Size = New System.Drawing.Size(58, 17)
        Me.rbtnTorsatra.TabIndex = 81
        Me.rbtnTorsatra.TabStop = True
        Me.rbtnTorsatra.Text = "Torsatra"
        Me.rbtnTorsatra.UseVisualStyleBackColor = True
        '
        'rbtnFactory
        '
        Me.rbtnFactory.AutoSize = True
        Me.rbtnFactory.Checked = True
        Me.rbtnFactory.Location = New System.Drawing.Point(130, 131)
        Me.rbtnFactory.Name = "rbtnFactory"
        Me.rbtnFactory.Size = New System.Drawing.Size(60, 17)
        Me.rbtnFactory.TabIndex = 81
        Me.rbtnFactory.TabStop = True
        Me.rbtnFactory.Text = "Factory"
        Me.rbtnFactory.UseVisualStyleBackColor = True
        '
        'LabelPassWord
        '
        Me.LabelPassWord.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPassWord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPassWord.Location = New System.Drawing.Point(190, 130)
        Me.LabelPassWord.Name = "LabelPassWord"
        Me.LabelPassWord.Size = New System.Drawing.Size(90, 38)
        Me.LabelPassWord.TabIndex = 80
        Me.LabelPassWord.Text = "Set XL Passwd (Format-2)"
        Me.LabelPassWord.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxPassword
        '
        Me.TextBoxPassword.AcceptsReturn = True
        Me.TextBoxPassword.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPassword.Location = New System.Drawing.Point(282, 131)
        Me.TextBoxPassword.MaxLength = 10
        Me.TextBoxPassword.Name = "TextBoxPassword"
        Me.TextBoxPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxPassword.Size = New System.Drawing.Size(118, 20)
        Me.TextBoxPassword.TabIndex = 79
        '
        'ComboBoxFormat
        '
        Me.ComboBoxFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFormat.FormattingEnabled = True
        Me.ComboBoxFormat.Items.AddRange(New Object() {"Format1", "Format2"})
        Me.ComboBoxFormat.Location = New System.Drawing.Point(282, 154)
        Me.ComboBoxFormat.Name = "ComboBoxFormat"
        Me.ComboBoxFormat.Size = New System.Drawing.Size(118, 21)
        Me.ComboBoxFormat.TabIndex = 78
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.Color.White
        Me.BtnClose.Location = New System.Drawing.Point(416, 134)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(81, 24)
        Me.BtnClose.TabIndex = 77
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'chkTrim
        '
        Me.chkTrim.Checked = True
        Me.chkTrim.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTrim.Location = New System.Drawing.Point(13, 148)
        Me.chkTrim.Name = "chkTrim"
        Me.chkTrim.Size = New System.Drawing.Size(111, 24)
        Me.chkTrim.TabIndex = 76
        Me.chkTrim.Text = "Buyer Price"
        '
        'chkFabric
        '
        Me.chkFabric.Checked = True
        Me.chkFabric.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFabric.Location = New System.Drawing.Point(13, 131)
        Me.chkFabric.Name = "chkFabric"
        Me.chkFabric.Size = New System.Drawing.Size(111, 21)
        Me.chkFabric.TabIndex = 75
        Me.chkFabric.Text = "Factory Price"
        '
        'chkMark
        '
        Me.chkMark.Location = New System.Drawing.Point(399, 16)
        Me.chkMark.Name = "chkMark"
        Me.chkMark.Size = New System.Drawing.Size(96, 16)
        Me.chkMark.TabIndex = 74
        Me.chkMark.Text = "Cad Marking"
        Me.chkMark.Visible = False
        '
        'TxtAmend
        '
        Me.TxtAmend.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TxtAmend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmend.Location = New System.Drawing.Point(299, 40)
        Me.TxtAmend.Name = "TxtAmend"
        Me.TxtAmend.Size = New System.Drawing.Size(80, 20)
        Me.TxtAmend.TabIndex = 73
        Me.TxtAmend.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LlblAmend
        '
        Me.LlblAmend.AutoSize = True
        Me.LlblAmend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LlblAmend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LlblAmend.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LlblAmend.Location = New System.Drawing.Point(230, 42)
        Me.LlblAmend.Name = "LlblAmend"
        Me.LlblAmend.Size = New System.Drawing.Size(65, 13)
        Me.LlblAmend.TabIndex = 72
        Me.LlblAmend.TabStop = True
        Me.LlblAmend.Text = "Amend No"
        '
        'Company
        '
        Me.Company.AutoSize = True
        Me.Company.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Company.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Company.Location = New System.Drawing.Point(6, 19)
        Me.Company.Name = "Company"
        Me.Company.Size = New System.Drawing.Size(67, 13)
        Me.Company.TabIndex = 71
        Me.Company.Text = "Company"
        '
        'CmdClear
        '
        Me.CmdClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClear.ForeColor = System.Drawing.Color.White
        Me.CmdClear.Location = New System.Drawing.Point(416, 104)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(81, 24)
        Me.CmdClear.TabIndex = 70
        Me.CmdClear.Text = "Clear"
        Me.CmdClear.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtOrderNo)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtArtNo)
        Me.GroupBox2.Controls.Add(Me.txtStyle)
        Me.GroupBox2.Controls.Add(Me.txtGarDesc)
        Me.GroupBox2.Controls.Add(Me.lblcountry)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 63)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(403, 65)
        Me.GroupBox2.TabIndex = 69
        Me.GroupBox2.TabStop = False
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderNo.Location = New System.Drawing.Point(69, 40)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.ReadOnly = True
        Me.txtOrderNo.Size = New System.Drawing.Size(155, 20)
        Me.txtOrderNo.TabIndex = 71
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(3, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 13)
        Me.Label7.TabIndex = 72
        Me.Label7.Text = "Order No."
        '
        'txtArtNo
        '
        Me.txtArtNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtArtNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArtNo.Location = New System.Drawing.Point(277, 40)
        Me.txtArtNo.Name = "txtArtNo"
        Me.txtArtNo.ReadOnly = True
        Me.txtArtNo.Size = New System.Drawing.Size(118, 20)
        Me.txtArtNo.TabIndex = 68
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Location = New System.Drawing.Point(277, 13)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.ReadOnly = True
        Me.txtStyle.Size = New System.Drawing.Size(118, 20)
        Me.txtStyle.TabIndex = 67
        '
        'txtGarDesc
        '
        Me.txtGarDesc.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGarDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarDesc.Location = New System.Drawing.Point(69, 13)
        Me.txtGarDesc.Name = "txtGarDesc"
        Me.txtGarDesc.ReadOnly = True
        Me.txtGarDesc.Size = New System.Drawing.Size(155, 20)
        Me.txtGarDesc.TabIndex = 65
        '
        'lblcountry
        '
        Me.lblcountry.AutoSize = True
        Me.lblcountry.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblcountry.Location = New System.Drawing.Point(3, 15)
        Me.lblcountry.Name = "lblcountry"
        Me.lblcountry.Size = New System.Drawing.Size(63, 13)
        Me.lblcountry.TabIndex = 66
        Me.lblcountry.Text = "Garment"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(226, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Art No."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(226, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Style"
        '
        'LinkReq
        '
        Me.LinkReq.AutoSize = True
        Me.LinkReq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkReq.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkReq.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkReq.Location = New System.Drawing.Point(232, 20)
        Me.LinkReq.Name = "LinkReq"
        Me.LinkReq.Size = New System.Drawing.Size(67, 13)
        Me.LinkReq.TabIndex = 67
        Me.LinkReq.TabStop = True
        Me.LinkReq.Text = "F.Cost No."
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(6, 42)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(50, 16)
        Me.LinkLabel2.TabIndex = 66
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Buyer"
        '
        'CmdPrint
        '
        Me.CmdPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdPrint.ForeColor = System.Drawing.Color.White
        Me.CmdPrint.Location = New System.Drawing.Point(416, 72)
        Me.CmdPrint.Name = "CmdPrint"
        Me.CmdPrint.Size = New System.Drawing.Size(81, 24)
        Me.CmdPrint.TabIndex = 65
        Me.CmdPrint.Text = "Print"
        Me.CmdPrint.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(378, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 17)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Date"
        Me.Label5.Visible = False
        '
        'txtSampDt
        '
        Me.txtSampDt.AllowDrop = True
        Me.txtSampDt.Enabled = False
        Me.txtSampDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtSampDt.Location = New System.Drawing.Point(415, 40)
        Me.txtSampDt.Name = "txtSampDt"
        Me.txtSampDt.Size = New System.Drawing.Size(84, 20)
        Me.txtSampDt.TabIndex = 58
        Me.txtSampDt.Visible = False
        '
        'txtReqNo
        '
        Me.txtReqNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtReqNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReqNo.Location = New System.Drawing.Point(299, 17)
        Me.txtReqNo.Name = "txtReqNo"
        Me.txtReqNo.Size = New System.Drawing.Size(80, 20)
        Me.txtReqNo.TabIndex = 60
        Me.txtReqNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyer.Location = New System.Drawing.Point(75, 40)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(153, 20)
        Me.txtBuyer.TabIndex = 32
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(75, 17)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(153, 20)
        Me.txtCompany.TabIndex = 31
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = True
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption.Location = New System.Drawing.Point(16, 0)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(139, 15)
        Me.lblCaption.TabIndex = 0
        Me.lblCaption.Text = "Factory Costing Print"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblCaption)
        Me.Panel2.Location = New System.Drawing.Point(27, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(503, 20)
        Me.Panel2.TabIndex = 151
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(427, 12)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 152
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'frmReq
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(559, 241)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmReq"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Factory Costing Print"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

    ''' <summary>
    ''' Runs on every activation, not just the first, so these settings are reapplied whenever the
    ''' form regains focus. No case restores controls that another case hid.
    ''' </summary>
    Private Sub frmReq_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Tag must hold one of these exact strings. Any other value, or none, leaves the
        ' designer's captions and options.
        Select Case Me.Tag
            ' Hides the marking and both price check boxes, but leaves the Factory and Torsatra
            ' buttons shown, with Factory still checked from the designer.
            Case "SAMPLE"
                ' The leading spaces indent the caption inside the blue header panel, and the
                ' window title drops them through Trim.
                Me.lblCaption.Text = "         Sample Requisition"
                Me.LinkReq.Text = "Samp No."
                Me.Text = Trim(Me.lblCaption.Text)
                chkMark.Visible = False
                chkFabric.Visible = False
                chkTrim.Visible = False
            ' Only this case shows the Cad Marking check box, which the designer creates hidden.
            ' The price check boxes keep whatever visibility they already had.
            Case "PATTERN"
                Me.lblCaption.Text = "         TARGET - Pattern Requisition"
                Me.LinkReq.Text = "Pat No."
                Me.Text = Trim(Me.lblCaption.Text)
                chkMark.Visible = True
            ' This is the only case that hides the Factory and Torsatra buttons. It also shows the
            ' price check boxes again and sets their captions to the same text the designer gives
            ' them.
            Case "COST"
                Me.lblCaption.Text = "        Pre Costing Print"
                Me.LinkReq.Text = "P.Cost No"
                Me.Text = Trim(Me.lblCaption.Text)
                ' The designer never hides the amend label or box, so these lines keep them shown
                ' rather than reveal them.
                Me.LlblAmend.Visible = True
                Me.TxtAmend.Visible = True
                chkMark.Visible = False
                chkFabric.Visible = True
                chkTrim.Visible = True
                chkFabric.Text = "Factory Price"
                rbtnFactory.Visible = False
                rbtnTorsatra.Visible = False
                chkTrim.Text = "Buyer Price"
            ' Changes only the header, link caption and marking box, leaving every price option as
            ' the designer set it.
            Case "ENQ"
                Me.lblCaption.Text = "         TARGET - Enquiry Requisition"
                Me.LinkReq.Text = "Enq No."
                Me.Text = Trim(Me.lblCaption.Text)
                chkMark.Visible = False
            Case "Doc"
                Me.lblCaption.Text = "         TARGET - Document Requisition"
                Me.LinkReq.Text = "Doc No."
                Me.Text = Trim(Me.lblCaption.Text)
                ' Hides the garment, style, order and art number fields together.
                Me.GroupBox2.Visible = False
                chkMark.Visible = False
        End Select
        ' This sets the title to the caption without its leading spaces.
        Me.Text = Trim(Me.lblCaption.Text)
    End Sub
End Class
