Partial Public Class frmWO
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ComboBoxFormat = New System.Windows.Forms.ComboBox
        Me.BtnClose = New System.Windows.Forms.Button
        Me.ChkRate = New System.Windows.Forms.CheckBox
        Me.chkAmendHistory = New System.Windows.Forms.CheckBox
        Me.lblTrimsBreak = New System.Windows.Forms.Label
        Me.lblTrimsbreak1 = New System.Windows.Forms.Label
        Me.txtTrimsBreak = New System.Windows.Forms.TextBox
        Me.ChkActual = New System.Windows.Forms.CheckBox
        Me.ChkShwCoEst = New System.Windows.Forms.CheckBox
        Me.chprocess = New System.Windows.Forms.CheckBox
        Me.chkShowCancel = New System.Windows.Forms.CheckBox
        Me.chkTrims = New System.Windows.Forms.CheckBox
        Me.chkFabric = New System.Windows.Forms.CheckBox
        Me.cmbFormat = New System.Windows.Forms.ComboBox
        Me.chkTrimSize = New System.Windows.Forms.CheckBox
        Me.chkCountry = New System.Windows.Forms.CheckBox
        Me.ChkAllow = New System.Windows.Forms.CheckBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.txtIpoNo = New System.Windows.Forms.TextBox
        Me.Company = New System.Windows.Forms.Label
        Me.CmdClear = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtUnit = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.txtGarDesc = New System.Windows.Forms.TextBox
        Me.lblcountry = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LinkReq = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.CmdPrint = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSampDt = New System.Windows.Forms.DateTimePicker
        Me.txtReqNo = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.chkbill = New System.Windows.Forms.CheckBox
        Me.ChkShwCo = New System.Windows.Forms.CheckBox
        Me.LblL = New System.Windows.Forms.Label
        Me.chkPageBrk = New System.Windows.Forms.CheckBox
        Me.chkPack = New System.Windows.Forms.CheckBox
        Me.ChkBuyer = New System.Windows.Forms.CheckBox
        Me.chkDelDt = New System.Windows.Forms.CheckBox
        Me.TextBoxBuyerGroup = New System.Windows.Forms.TextBox
        Me.LabelBuyerGroup = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.Panel1.Controls.Add(Me.LabelTrackChanges)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.chkPack)
        Me.Panel1.Controls.Add(Me.ChkBuyer)
        Me.Panel1.Controls.Add(Me.chkDelDt)
        Me.Panel1.Location = New System.Drawing.Point(15, 11)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(545, 220)
        Me.Panel1.TabIndex = 5
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(436, -3)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.GroupBox1.Controls.Add(Me.ComboBoxFormat)
        Me.GroupBox1.Controls.Add(Me.BtnClose)
        Me.GroupBox1.Controls.Add(Me.ChkRate)
        Me.GroupBox1.Controls.Add(Me.chkAmendHistory)
        Me.GroupBox1.Controls.Add(Me.lblTrimsBreak)
        Me.GroupBox1.Controls.Add(Me.lblTrimsbreak1)
        Me.GroupBox1.Controls.Add(Me.txtTrimsBreak)
        Me.GroupBox1.Controls.Add(Me.ChkActual)
        Me.GroupBox1.Controls.Add(Me.ChkShwCoEst)
        Me.GroupBox1.Controls.Add(Me.chprocess)
        Me.GroupBox1.Controls.Add(Me.chkShowCancel)
        Me.GroupBox1.Controls.Add(Me.chkTrims)
        Me.GroupBox1.Controls.Add(Me.chkFabric)
        Me.GroupBox1.Controls.Add(Me.cmbFormat)
        Me.GroupBox1.Controls.Add(Me.chkTrimSize)
        Me.GroupBox1.Controls.Add(Me.chkCountry)
        Me.GroupBox1.Controls.Add(Me.ChkAllow)
        Me.GroupBox1.Controls.Add(Me.LinkLabel1)
        Me.GroupBox1.Controls.Add(Me.txtIpoNo)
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
        Me.GroupBox1.Controls.Add(Me.chkbill)
        Me.GroupBox1.Controls.Add(Me.ChkShwCo)
        Me.GroupBox1.Controls.Add(Me.LblL)
        Me.GroupBox1.Controls.Add(Me.chkPageBrk)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(530, 196)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'ComboBoxFormat
        '
        Me.ComboBoxFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFormat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFormat.FormattingEnabled = True
        Me.ComboBoxFormat.Items.AddRange(New Object() {"Format1", "Format2"})
        Me.ComboBoxFormat.Location = New System.Drawing.Point(16, 168)
        Me.ComboBoxFormat.Name = "ComboBoxFormat"
        Me.ComboBoxFormat.Size = New System.Drawing.Size(122, 21)
        Me.ComboBoxFormat.TabIndex = 146
        Me.ComboBoxFormat.Visible = False
        '
        'BtnClose
        '
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnClose.Location = New System.Drawing.Point(315, 168)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(74, 20)
        Me.BtnClose.TabIndex = 96
        Me.BtnClose.Text = "Close"
        '
        'ChkRate
        '
        Me.ChkRate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRate.ForeColor = System.Drawing.Color.Brown
        Me.ChkRate.Location = New System.Drawing.Point(399, 38)
        Me.ChkRate.Name = "ChkRate"
        Me.ChkRate.Size = New System.Drawing.Size(105, 17)
        Me.ChkRate.TabIndex = 95
        Me.ChkRate.Text = "Rate"
        Me.ChkRate.Visible = False
        '
        'chkAmendHistory
        '
        Me.chkAmendHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAmendHistory.ForeColor = System.Drawing.Color.Brown
        Me.chkAmendHistory.Location = New System.Drawing.Point(403, 232)
        Me.chkAmendHistory.Name = "chkAmendHistory"
        Me.chkAmendHistory.Size = New System.Drawing.Size(95, 17)
        Me.chkAmendHistory.TabIndex = 94
        Me.chkAmendHistory.Text = "AmendHistory"
        '
        'lblTrimsBreak
        '
        Me.lblTrimsBreak.Location = New System.Drawing.Point(132, 239)
        Me.lblTrimsBreak.Name = "lblTrimsBreak"
        Me.lblTrimsBreak.Size = New System.Drawing.Size(33, 16)
        Me.lblTrimsBreak.TabIndex = 93
        Me.lblTrimsBreak.Text = "Items"
        '
        'lblTrimsbreak1
        '
        Me.lblTrimsbreak1.Location = New System.Drawing.Point(11, 224)
        Me.lblTrimsbreak1.Name = "lblTrimsbreak1"
        Me.lblTrimsbreak1.Size = New System.Drawing.Size(74, 32)
        Me.lblTrimsbreak1.TabIndex = 92
        Me.lblTrimsbreak1.Text = "Page Break In Trims after "
        Me.lblTrimsbreak1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTrimsBreak
        '
        Me.txtTrimsBreak.Location = New System.Drawing.Point(86, 236)
        Me.txtTrimsBreak.Name = "txtTrimsBreak"
        Me.txtTrimsBreak.Size = New System.Drawing.Size(40, 20)
        Me.txtTrimsBreak.TabIndex = 91
        '
        'ChkActual
        '
        Me.ChkActual.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkActual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkActual.ForeColor = System.Drawing.Color.Brown
        Me.ChkActual.Location = New System.Drawing.Point(399, 40)
        Me.ChkActual.Name = "ChkActual"
        Me.ChkActual.Size = New System.Drawing.Size(122, 20)
        Me.ChkActual.TabIndex = 90
        Me.ChkActual.Text = "Wo Assort (Actual)"
        Me.ChkActual.Visible = False
        '
        'ChkShwCoEst
        '
        Me.ChkShwCoEst.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ChkShwCoEst.Enabled = False
        Me.ChkShwCoEst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkShwCoEst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkShwCoEst.ForeColor = System.Drawing.Color.Brown
        Me.ChkShwCoEst.Location = New System.Drawing.Point(86, 278)
        Me.ChkShwCoEst.Name = "ChkShwCoEst"
        Me.ChkShwCoEst.Size = New System.Drawing.Size(106, 16)
        Me.ChkShwCoEst.TabIndex = 88
        Me.ChkShwCoEst.Text = "Show Est Cons"
        Me.ChkShwCoEst.UseVisualStyleBackColor = False
        '
        'chprocess
        '
        Me.chprocess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chprocess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chprocess.ForeColor = System.Drawing.Color.Brown
        Me.chprocess.Location = New System.Drawing.Point(400, 212)
        Me.chprocess.Name = "chprocess"
        Me.chprocess.Size = New System.Drawing.Size(105, 17)
        Me.chprocess.TabIndex = 87
        Me.chprocess.Text = "Process"
        '
        'chkShowCancel
        '
        Me.chkShowCancel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.chkShowCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkShowCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowCancel.ForeColor = System.Drawing.Color.Brown
        Me.chkShowCancel.Location = New System.Drawing.Point(170, 294)
        Me.chkShowCancel.Name = "chkShowCancel"
        Me.chkShowCancel.Size = New System.Drawing.Size(118, 16)
        Me.chkShowCancel.TabIndex = 86
        Me.chkShowCancel.Text = "Show Cancel Items"
        Me.chkShowCancel.UseVisualStyleBackColor = False
        '
        'chkTrims
        '
        Me.chkTrims.BackColor = System.Drawing.Color.LightSteelBlue
        Me.chkTrims.Enabled = False
        Me.chkTrims.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkTrims.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTrims.ForeColor = System.Drawing.Color.Brown
        Me.chkTrims.Location = New System.Drawing.Point(198, 288)
        Me.chkTrims.Name = "chkTrims"
        Me.chkTrims.Size = New System.Drawing.Size(82, 16)
        Me.chkTrims.TabIndex = 85
        Me.chkTrims.Text = "Trims"
        Me.chkTrims.UseVisualStyleBackColor = False
        '
        'chkFabric
        '
        Me.chkFabric.BackColor = System.Drawing.Color.LightSteelBlue
        Me.chkFabric.Enabled = False
        Me.chkFabric.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkFabric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFabric.ForeColor = System.Drawing.Color.Brown
        Me.chkFabric.Location = New System.Drawing.Point(220, 288)
        Me.chkFabric.Name = "chkFabric"
        Me.chkFabric.Size = New System.Drawing.Size(82, 16)
        Me.chkFabric.TabIndex = 84
        Me.chkFabric.Text = "Fabric"
        Me.chkFabric.UseVisualStyleBackColor = False
        '
        'cmbFormat
        '
        Me.cmbFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFormat.Items.AddRange(New Object() {"Format1", "Format2"})
        Me.cmbFormat.Location = New System.Drawing.Point(216, 224)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.Size = New System.Drawing.Size(93, 21)
        Me.cmbFormat.TabIndex = 83
        Me.cmbFormat.Visible = False
        '
        'chkTrimSize
        '
        Me.chkTrimSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkTrimSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTrimSize.ForeColor = System.Drawing.Color.Brown
        Me.chkTrimSize.Location = New System.Drawing.Point(247, 261)
        Me.chkTrimSize.Name = "chkTrimSize"
        Me.chkTrimSize.Size = New System.Drawing.Size(101, 16)
        Me.chkTrimSize.TabIndex = 81
        Me.chkTrimSize.Text = "Trim Size wise"
        '
        'chkCountry
        '
        Me.chkCountry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCountry.ForeColor = System.Drawing.Color.Brown
        Me.chkCountry.Location = New System.Drawing.Point(198, 279)
        Me.chkCountry.Name = "chkCountry"
        Me.chkCountry.Size = New System.Drawing.Size(111, 15)
        Me.chkCountry.TabIndex = 77
        Me.chkCountry.Text = "With Country wise"
        '
        'ChkAllow
        '
        Me.ChkAllow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkAllow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAllow.ForeColor = System.Drawing.Color.Brown
        Me.ChkAllow.Location = New System.Drawing.Point(403, 36)
        Me.ChkAllow.Name = "ChkAllow"
        Me.ChkAllow.Size = New System.Drawing.Size(111, 17)
        Me.ChkAllow.TabIndex = 74
        Me.ChkAllow.Text = "Wo Assort+Allow"
        Me.ChkAllow.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(232, 15)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(53, 13)
        Me.LinkLabel1.TabIndex = 73
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Ipo. No."
        '
        'txtIpoNo
        '
        Me.txtIpoNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtIpoNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIpoNo.Location = New System.Drawing.Point(294, 11)
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.Size = New System.Drawing.Size(80, 20)
        Me.txtIpoNo.TabIndex = 72
        Me.txtIpoNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Company
        '
        Me.Company.AutoSize = True
        Me.Company.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Company.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Company.Location = New System.Drawing.Point(6, 15)
        Me.Company.Name = "Company"
        Me.Company.Size = New System.Drawing.Size(67, 13)
        Me.Company.TabIndex = 71
        Me.Company.Text = "Company"
        '
        'CmdClear
        '
        Me.CmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdClear.Location = New System.Drawing.Point(235, 168)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(74, 20)
        Me.CmdClear.TabIndex = 70
        Me.CmdClear.Text = "Clear"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBoxBuyerGroup)
        Me.GroupBox2.Controls.Add(Me.LabelBuyerGroup)
        Me.GroupBox2.Controls.Add(Me.txtUnit)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtOrderNo)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtStyle)
        Me.GroupBox2.Controls.Add(Me.txtGarDesc)
        Me.GroupBox2.Controls.Add(Me.lblcountry)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 66)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(516, 85)
        Me.GroupBox2.TabIndex = 69
        Me.GroupBox2.TabStop = False
        '
        'txtUnit
        '
        Me.txtUnit.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUnit.Location = New System.Drawing.Point(240, 38)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.ReadOnly = True
        Me.txtUnit.Size = New System.Drawing.Size(259, 20)
        Me.txtUnit.TabIndex = 73
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(171, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 74
        Me.Label3.Text = "Factory"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderNo.Location = New System.Drawing.Point(60, 38)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.ReadOnly = True
        Me.txtOrderNo.Size = New System.Drawing.Size(107, 20)
        Me.txtOrderNo.TabIndex = 71
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(5, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 72
        Me.Label7.Text = "Season"
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Location = New System.Drawing.Point(60, 14)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.ReadOnly = True
        Me.txtStyle.Size = New System.Drawing.Size(107, 20)
        Me.txtStyle.TabIndex = 67
        '
        'txtGarDesc
        '
        Me.txtGarDesc.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGarDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarDesc.Location = New System.Drawing.Point(240, 14)
        Me.txtGarDesc.Name = "txtGarDesc"
        Me.txtGarDesc.ReadOnly = True
        Me.txtGarDesc.Size = New System.Drawing.Size(260, 20)
        Me.txtGarDesc.TabIndex = 65
        '
        'lblcountry
        '
        Me.lblcountry.AutoSize = True
        Me.lblcountry.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblcountry.Location = New System.Drawing.Point(171, 14)
        Me.lblcountry.Name = "lblcountry"
        Me.lblcountry.Size = New System.Drawing.Size(63, 13)
        Me.lblcountry.TabIndex = 66
        Me.lblcountry.Text = "Garment"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(5, 14)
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
        Me.LinkReq.Location = New System.Drawing.Point(232, 42)
        Me.LinkReq.Name = "LinkReq"
        Me.LinkReq.Size = New System.Drawing.Size(59, 13)
        Me.LinkReq.TabIndex = 67
        Me.LinkReq.TabStop = True
        Me.LinkReq.Text = "FOS  No."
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
        Me.CmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdPrint.Location = New System.Drawing.Point(155, 168)
        Me.CmdPrint.Name = "CmdPrint"
        Me.CmdPrint.Size = New System.Drawing.Size(74, 20)
        Me.CmdPrint.TabIndex = 65
        Me.CmdPrint.Text = "Print"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(374, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 17)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Date"
        '
        'txtSampDt
        '
        Me.txtSampDt.AllowDrop = True
        Me.txtSampDt.Enabled = False
        Me.txtSampDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtSampDt.Location = New System.Drawing.Point(421, 14)
        Me.txtSampDt.Name = "txtSampDt"
        Me.txtSampDt.Size = New System.Drawing.Size(84, 20)
        Me.txtSampDt.TabIndex = 58
        '
        'txtReqNo
        '
        Me.txtReqNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtReqNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReqNo.Location = New System.Drawing.Point(294, 38)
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
        Me.txtBuyer.Size = New System.Drawing.Size(154, 20)
        Me.txtBuyer.TabIndex = 32
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(75, 11)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(154, 20)
        Me.txtCompany.TabIndex = 31
        '
        'chkbill
        '
        Me.chkbill.BackColor = System.Drawing.Color.LightSteelBlue
        Me.chkbill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbill.ForeColor = System.Drawing.Color.Brown
        Me.chkbill.Location = New System.Drawing.Point(88, 288)
        Me.chkbill.Name = "chkbill"
        Me.chkbill.Size = New System.Drawing.Size(95, 16)
        Me.chkbill.TabIndex = 76
        Me.chkbill.Text = "Bill Of Material"
        Me.chkbill.UseVisualStyleBackColor = False
        '
        'ChkShwCo
        '
        Me.ChkShwCo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ChkShwCo.Enabled = False
        Me.ChkShwCo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkShwCo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkShwCo.ForeColor = System.Drawing.Color.Brown
        Me.ChkShwCo.Location = New System.Drawing.Point(71, 290)
        Me.ChkShwCo.Name = "ChkShwCo"
        Me.ChkShwCo.Size = New System.Drawing.Size(112, 16)
        Me.ChkShwCo.TabIndex = 77
        Me.ChkShwCo.Text = "Show ActualCons"
        Me.ChkShwCo.UseVisualStyleBackColor = False
        '
        'LblL
        '
        Me.LblL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblL.ForeColor = System.Drawing.Color.Brown
        Me.LblL.Location = New System.Drawing.Point(395, 11)
        Me.LblL.Name = "LblL"
        Me.LblL.Size = New System.Drawing.Size(15, 18)
        Me.LblL.TabIndex = 80
        Me.LblL.Text = "L"
        '
        'chkPageBrk
        '
        Me.chkPageBrk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkPageBrk.Location = New System.Drawing.Point(6, 212)
        Me.chkPageBrk.Name = "chkPageBrk"
        Me.chkPageBrk.Size = New System.Drawing.Size(137, 24)
        Me.chkPageBrk.TabIndex = 89
        Me.chkPageBrk.Text = "Enable Page Break"
        Me.chkPageBrk.Visible = False
        '
        'chkPack
        '
        Me.chkPack.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkPack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPack.ForeColor = System.Drawing.Color.Brown
        Me.chkPack.Location = New System.Drawing.Point(401, 50)
        Me.chkPack.Name = "chkPack"
        Me.chkPack.Size = New System.Drawing.Size(122, 17)
        Me.chkPack.TabIndex = 75
        Me.chkPack.Text = "With Pack. Inst."
        Me.chkPack.UseVisualStyleBackColor = False
        Me.chkPack.Visible = False
        '
        'ChkBuyer
        '
        Me.ChkBuyer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBuyer.ForeColor = System.Drawing.Color.Brown
        Me.ChkBuyer.Location = New System.Drawing.Point(401, 69)
        Me.ChkBuyer.Name = "ChkBuyer"
        Me.ChkBuyer.Size = New System.Drawing.Size(101, 16)
        Me.ChkBuyer.TabIndex = 78
        Me.ChkBuyer.Text = "Display Buyer"
        Me.ChkBuyer.Visible = False
        '
        'chkDelDt
        '
        Me.chkDelDt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkDelDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDelDt.ForeColor = System.Drawing.Color.Brown
        Me.chkDelDt.Location = New System.Drawing.Point(401, 87)
        Me.chkDelDt.Name = "chkDelDt"
        Me.chkDelDt.Size = New System.Drawing.Size(124, 19)
        Me.chkDelDt.TabIndex = 82
        Me.chkDelDt.Text = "Display Delivery Date"
        Me.chkDelDt.Visible = False
        '
        'TextBoxBuyerGroup
        '
        Me.TextBoxBuyerGroup.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxBuyerGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBuyerGroup.Location = New System.Drawing.Point(241, 62)
        Me.TextBoxBuyerGroup.Name = "TextBoxBuyerGroup"
        Me.TextBoxBuyerGroup.ReadOnly = True
        Me.TextBoxBuyerGroup.Size = New System.Drawing.Size(259, 20)
        Me.TextBoxBuyerGroup.TabIndex = 75
        '
        'LabelBuyerGroup
        '
        Me.LabelBuyerGroup.AutoSize = True
        Me.LabelBuyerGroup.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBuyerGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBuyerGroup.Location = New System.Drawing.Point(152, 66)
        Me.LabelBuyerGroup.Name = "LabelBuyerGroup"
        Me.LabelBuyerGroup.Size = New System.Drawing.Size(88, 13)
        Me.LabelBuyerGroup.TabIndex = 76
        Me.LabelBuyerGroup.Text = "Buyer Group"
        '
        'frmWO
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(583, 236)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmWO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Factory Order Sheet  Print"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
