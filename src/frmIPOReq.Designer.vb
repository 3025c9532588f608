Partial Class frmIPOReq
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtItCode As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents grdOrder As AxFPSpread.AxvaSpread
    Friend WithEvents CmdFilter As System.Windows.Forms.Button
    Friend WithEvents GrpApproved As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnAppAll As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RbtnApproved As System.Windows.Forms.RadioButton
    Friend WithEvents chkShowCons As System.Windows.Forms.CheckBox
    Friend WithEvents chkSizeWise As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCaption = New System.Windows.Forms.Label
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Company = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.LinkReq = New System.Windows.Forms.LinkLabel
        Me.txtIpoNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSampDt = New System.Windows.Forms.DateTimePicker
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.txtItCode = New System.Windows.Forms.TextBox
        Me.CmdFilter = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.OptLocal = New System.Windows.Forms.RadioButton
        Me.optimported = New System.Windows.Forms.RadioButton
        Me.OptBoth = New System.Windows.Forms.RadioButton
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbotype = New System.Windows.Forms.ComboBox
        Me.GrpApproved = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.RbtnAppAll = New System.Windows.Forms.RadioButton
        Me.RbtnApproved = New System.Windows.Forms.RadioButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.lblDesign = New System.Windows.Forms.Label
        Me.chkColor = New System.Windows.Forms.CheckBox
        Me.chkProcess = New System.Windows.Forms.CheckBox
        Me.chkRemarks = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkShowCons = New System.Windows.Forms.CheckBox
        Me.ChkBreakdown = New System.Windows.Forms.CheckBox
        Me.chkPageBrk = New System.Windows.Forms.CheckBox
        Me.chkSizeWise = New System.Windows.Forms.CheckBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.CmdPrint = New System.Windows.Forms.Button
        Me.CmdClear = New System.Windows.Forms.Button
        Me.cmdFooter = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.PanFooter = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtFooter1 = New System.Windows.Forms.TextBox
        Me.txtFooter2 = New System.Windows.Forms.TextBox
        Me.txtfooter3 = New System.Windows.Forms.TextBox
        Me.txtfooter4 = New System.Windows.Forms.TextBox
        Me.txtfooter5 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFirstReceived = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBulkReceived = New System.Windows.Forms.DateTimePicker
        Me.cmdFooterclose = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.grdOrder = New AxFPSpread.AxvaSpread
        Me.CmdClose = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GrpApproved.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanFooter.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.grdOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabelTrackChanges)
        Me.Panel2.Controls.Add(Me.lblCaption)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(720, 28)
        Me.Panel2.TabIndex = 1
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Trebuchet MS", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(6, 2)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(400, 22)
        Me.lblCaption.TabIndex = 0
        Me.lblCaption.Text = "Requisition"
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.White
        Me.LabelTrackChanges.Location = New System.Drawing.Point(608, 6)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(100, 16)
        Me.LabelTrackChanges.TabIndex = 1
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.PanFooter)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.GrpApproved)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Location = New System.Drawing.Point(8, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(704, 372)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.CmdFilter)
        Me.Panel3.Controls.Add(Me.txtItCode)
        Me.Panel3.Controls.Add(Me.LinkLabel1)
        Me.Panel3.Controls.Add(Me.txtSampDt)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.txtIpoNo)
        Me.Panel3.Controls.Add(Me.LinkReq)
        Me.Panel3.Controls.Add(Me.txtBuyer)
        Me.Panel3.Controls.Add(Me.LinkLabel2)
        Me.Panel3.Controls.Add(Me.txtCompany)
        Me.Panel3.Controls.Add(Me.Company)
        Me.Panel3.Location = New System.Drawing.Point(8, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(686, 110)
        Me.Panel3.TabIndex = 0
        '
        'Company
        '
        Me.Company.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Company.Location = New System.Drawing.Point(4, 7)
        Me.Company.Name = "Company"
        Me.Company.Size = New System.Drawing.Size(86, 16)
        Me.Company.TabIndex = 0
        Me.Company.Text = "Company"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(96, 4)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(250, 20)
        Me.txtCompany.TabIndex = 1
        '
        'LinkLabel2
        '
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(4, 33)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(86, 16)
        Me.LinkLabel2.TabIndex = 2
        Me.LinkLabel2.Text = "Buyer"
        '
        'txtBuyer
        '
        Me.txtBuyer.Location = New System.Drawing.Point(96, 30)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(250, 20)
        Me.txtBuyer.TabIndex = 3
        '
        'LinkReq
        '
        Me.LinkReq.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkReq.Location = New System.Drawing.Point(4, 59)
        Me.LinkReq.Name = "LinkReq"
        Me.LinkReq.Size = New System.Drawing.Size(86, 16)
        Me.LinkReq.TabIndex = 4
        Me.LinkReq.Text = "IPO No"
        '
        'txtIpoNo
        '
        Me.txtIpoNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIpoNo.Location = New System.Drawing.Point(96, 56)
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.Size = New System.Drawing.Size(100, 20)
        Me.txtIpoNo.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(210, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Date"
        '
        'txtSampDt
        '
        Me.txtSampDt.Enabled = False
        Me.txtSampDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtSampDt.Location = New System.Drawing.Point(250, 56)
        Me.txtSampDt.Name = "txtSampDt"
        Me.txtSampDt.Size = New System.Drawing.Size(96, 20)
        Me.txtSampDt.TabIndex = 7
        '
        'LinkLabel1
        '
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(4, 85)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(86, 16)
        Me.LinkLabel1.TabIndex = 8
        Me.LinkLabel1.Text = "Item"
        '
        'txtItCode
        '
        Me.txtItCode.Location = New System.Drawing.Point(96, 82)
        Me.txtItCode.Name = "txtItCode"
        Me.txtItCode.Size = New System.Drawing.Size(250, 20)
        Me.txtItCode.TabIndex = 9
        '
        'CmdFilter
        '
        Me.CmdFilter.Location = New System.Drawing.Point(352, 81)
        Me.CmdFilter.Name = "CmdFilter"
        Me.CmdFilter.Size = New System.Drawing.Size(75, 22)
        Me.CmdFilter.TabIndex = 10
        Me.CmdFilter.Text = "Filter"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.OptBoth)
        Me.Panel5.Controls.Add(Me.optimported)
        Me.Panel5.Controls.Add(Me.OptLocal)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Location = New System.Drawing.Point(8, 124)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(400, 28)
        Me.Panel5.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Source"
        '
        'OptLocal
        '
        Me.OptLocal.Location = New System.Drawing.Point(96, 4)
        Me.OptLocal.Name = "OptLocal"
        Me.OptLocal.Size = New System.Drawing.Size(86, 20)
        Me.OptLocal.TabIndex = 1
        Me.OptLocal.Text = "Local"
        '
        'optimported
        '
        Me.optimported.Location = New System.Drawing.Point(186, 4)
        Me.optimported.Name = "optimported"
        Me.optimported.Size = New System.Drawing.Size(86, 20)
        Me.optimported.TabIndex = 2
        Me.optimported.Text = "Imported"
        '
        'OptBoth
        '
        Me.OptBoth.Location = New System.Drawing.Point(276, 4)
        Me.OptBoth.Name = "OptBoth"
        Me.OptBoth.Size = New System.Drawing.Size(86, 20)
        Me.OptBoth.TabIndex = 3
        Me.OptBoth.Text = "Both"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.cbotype)
        Me.Panel8.Controls.Add(Me.Label2)
        Me.Panel8.Location = New System.Drawing.Point(414, 124)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(280, 28)
        Me.Panel8.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Type"
        '
        'cbotype
        '
        Me.cbotype.Items.AddRange(New Object() {"Trim", "Packing"})
        Me.cbotype.Location = New System.Drawing.Point(50, 3)
        Me.cbotype.Name = "cbotype"
        Me.cbotype.Size = New System.Drawing.Size(150, 21)
        Me.cbotype.TabIndex = 1
        '
        'GrpApproved
        '
        Me.GrpApproved.Controls.Add(Me.RbtnApproved)
        Me.GrpApproved.Controls.Add(Me.RbtnAppAll)
        Me.GrpApproved.Controls.Add(Me.Label6)
        Me.GrpApproved.Location = New System.Drawing.Point(8, 156)
        Me.GrpApproved.Name = "GrpApproved"
        Me.GrpApproved.Size = New System.Drawing.Size(400, 44)
        Me.GrpApproved.TabIndex = 3
        Me.GrpApproved.Text = "Sources"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Show"
        '
        'RbtnAppAll
        '
        Me.RbtnAppAll.Checked = True
        Me.RbtnAppAll.Location = New System.Drawing.Point(96, 16)
        Me.RbtnAppAll.Name = "RbtnAppAll"
        Me.RbtnAppAll.Size = New System.Drawing.Size(86, 20)
        Me.RbtnAppAll.TabIndex = 1
        Me.RbtnAppAll.TabStop = True
        Me.RbtnAppAll.Text = "All"
        '
        'RbtnApproved
        '
        Me.RbtnApproved.Location = New System.Drawing.Point(186, 16)
        Me.RbtnApproved.Name = "RbtnApproved"
        Me.RbtnApproved.Size = New System.Drawing.Size(120, 20)
        Me.RbtnApproved.TabIndex = 2
        Me.RbtnApproved.Text = "Approved Only"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.chkRemarks)
        Me.Panel6.Controls.Add(Me.chkProcess)
        Me.Panel6.Controls.Add(Me.chkColor)
        Me.Panel6.Controls.Add(Me.lblDesign)
        Me.Panel6.Location = New System.Drawing.Point(414, 156)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(280, 122)
        Me.Panel6.TabIndex = 4
        '
        'lblDesign
        '
        Me.lblDesign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesign.Location = New System.Drawing.Point(6, 6)
        Me.lblDesign.Name = "lblDesign"
        Me.lblDesign.Size = New System.Drawing.Size(200, 16)
        Me.lblDesign.TabIndex = 0
        Me.lblDesign.Text = "Design"
        '
        'chkColor
        '
        Me.chkColor.Location = New System.Drawing.Point(14, 28)
        Me.chkColor.Name = "chkColor"
        Me.chkColor.Size = New System.Drawing.Size(250, 20)
        Me.chkColor.TabIndex = 1
        Me.chkColor.Text = "Color Wise"
        '
        'chkProcess
        '
        Me.chkProcess.Location = New System.Drawing.Point(14, 54)
        Me.chkProcess.Name = "chkProcess"
        Me.chkProcess.Size = New System.Drawing.Size(250, 20)
        Me.chkProcess.TabIndex = 2
        Me.chkProcess.Text = "Process"
        '
        'chkRemarks
        '
        Me.chkRemarks.Location = New System.Drawing.Point(14, 80)
        Me.chkRemarks.Name = "chkRemarks"
        Me.chkRemarks.Size = New System.Drawing.Size(250, 20)
        Me.chkRemarks.TabIndex = 3
        Me.chkRemarks.Text = "Remarks"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkSizeWise)
        Me.GroupBox1.Controls.Add(Me.chkPageBrk)
        Me.GroupBox1.Controls.Add(Me.ChkBreakdown)
        Me.GroupBox1.Controls.Add(Me.chkShowCons)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 204)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 74)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.Text = "Print Options"
        '
        'chkShowCons
        '
        Me.chkShowCons.Location = New System.Drawing.Point(12, 20)
        Me.chkShowCons.Name = "chkShowCons"
        Me.chkShowCons.Size = New System.Drawing.Size(180, 20)
        Me.chkShowCons.TabIndex = 0
        Me.chkShowCons.Text = "Show Cons"
        '
        'ChkBreakdown
        '
        Me.ChkBreakdown.Location = New System.Drawing.Point(202, 20)
        Me.ChkBreakdown.Name = "ChkBreakdown"
        Me.ChkBreakdown.Size = New System.Drawing.Size(180, 20)
        Me.ChkBreakdown.TabIndex = 1
        Me.ChkBreakdown.Text = "Breakdown"
        '
        'chkPageBrk
        '
        Me.chkPageBrk.Location = New System.Drawing.Point(12, 46)
        Me.chkPageBrk.Name = "chkPageBrk"
        Me.chkPageBrk.Size = New System.Drawing.Size(180, 20)
        Me.chkPageBrk.TabIndex = 2
        Me.chkPageBrk.Text = "Page Break"
        '
        'chkSizeWise
        '
        Me.chkSizeWise.Location = New System.Drawing.Point(202, 46)
        Me.chkSizeWise.Name = "chkSizeWise"
        Me.chkSizeWise.Size = New System.Drawing.Size(180, 20)
        Me.chkSizeWise.TabIndex = 3
        Me.chkSizeWise.Visible = False
        Me.chkSizeWise.Text = "Size Wise"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.BtnClose)
        Me.Panel4.Controls.Add(Me.cmdFooter)
        Me.Panel4.Controls.Add(Me.CmdClear)
        Me.Panel4.Controls.Add(Me.CmdPrint)
        Me.Panel4.Location = New System.Drawing.Point(8, 332)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(686, 30)
        Me.Panel4.TabIndex = 6
        '
        'CmdPrint
        '
        Me.CmdPrint.Location = New System.Drawing.Point(258, 3)
        Me.CmdPrint.Name = "CmdPrint"
        Me.CmdPrint.Size = New System.Drawing.Size(100, 24)
        Me.CmdPrint.TabIndex = 0
        Me.CmdPrint.Text = "Print"
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(364, 3)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(100, 24)
        Me.CmdClear.TabIndex = 1
        Me.CmdClear.Text = "Clear"
        '
        'cmdFooter
        '
        Me.cmdFooter.Location = New System.Drawing.Point(470, 3)
        Me.cmdFooter.Name = "cmdFooter"
        Me.cmdFooter.Size = New System.Drawing.Size(100, 24)
        Me.cmdFooter.TabIndex = 2
        Me.cmdFooter.Text = "Footer"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(576, 3)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 24)
        Me.BtnClose.TabIndex = 3
        Me.BtnClose.Text = "Close"
        '
        'PanFooter
        '
        Me.PanFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanFooter.Controls.Add(Me.GroupBox3)
        Me.PanFooter.Location = New System.Drawing.Point(8, 124)
        Me.PanFooter.Name = "PanFooter"
        Me.PanFooter.Size = New System.Drawing.Size(686, 204)
        Me.PanFooter.TabIndex = 7
        Me.PanFooter.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdFooterclose)
        Me.GroupBox3.Controls.Add(Me.txtBulkReceived)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtFirstReceived)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.txtfooter5)
        Me.GroupBox3.Controls.Add(Me.txtfooter4)
        Me.GroupBox3.Controls.Add(Me.txtfooter3)
        Me.GroupBox3.Controls.Add(Me.txtFooter2)
        Me.GroupBox3.Controls.Add(Me.txtFooter1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(672, 194)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.Text = "Footer"
        '
        'txtFooter1
        '
        Me.txtFooter1.Location = New System.Drawing.Point(12, 20)
        Me.txtFooter1.Name = "txtFooter1"
        Me.txtFooter1.Size = New System.Drawing.Size(430, 20)
        Me.txtFooter1.TabIndex = 0
        '
        'txtFooter2
        '
        Me.txtFooter2.Location = New System.Drawing.Point(12, 46)
        Me.txtFooter2.Name = "txtFooter2"
        Me.txtFooter2.Size = New System.Drawing.Size(430, 20)
        Me.txtFooter2.TabIndex = 1
        '
        'txtfooter3
        '
        Me.txtfooter3.Location = New System.Drawing.Point(12, 72)
        Me.txtfooter3.Name = "txtfooter3"
        Me.txtfooter3.Size = New System.Drawing.Size(430, 20)
        Me.txtfooter3.TabIndex = 2
        '
        'txtfooter4
        '
        Me.txtfooter4.Location = New System.Drawing.Point(12, 98)
        Me.txtfooter4.Name = "txtfooter4"
        Me.txtfooter4.Size = New System.Drawing.Size(430, 20)
        Me.txtfooter4.TabIndex = 3
        '
        'txtfooter5
        '
        Me.txtfooter5.Location = New System.Drawing.Point(12, 124)
        Me.txtfooter5.Name = "txtfooter5"
        Me.txtfooter5.Size = New System.Drawing.Size(430, 20)
        Me.txtfooter5.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(456, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "First Received"
        '
        'txtFirstReceived
        '
        Me.txtFirstReceived.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtFirstReceived.Location = New System.Drawing.Point(556, 20)
        Me.txtFirstReceived.Name = "txtFirstReceived"
        Me.txtFirstReceived.Size = New System.Drawing.Size(100, 20)
        Me.txtFirstReceived.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(456, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Bulk Received"
        '
        'txtBulkReceived
        '
        Me.txtBulkReceived.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtBulkReceived.Location = New System.Drawing.Point(556, 46)
        Me.txtBulkReceived.Name = "txtBulkReceived"
        Me.txtBulkReceived.Size = New System.Drawing.Size(100, 20)
        Me.txtBulkReceived.TabIndex = 8
        '
        'cmdFooterclose
        '
        Me.cmdFooterclose.Location = New System.Drawing.Point(556, 160)
        Me.cmdFooterclose.Name = "cmdFooterclose"
        Me.cmdFooterclose.Size = New System.Drawing.Size(100, 24)
        Me.cmdFooterclose.TabIndex = 9
        Me.cmdFooterclose.Text = "Close"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CmdClose)
        Me.GroupBox5.Controls.Add(Me.grdOrder)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 124)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(686, 204)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.Visible = False
        Me.GroupBox5.Text = "Items"
        '
        'grdOrder
        '
        Me.grdOrder.Location = New System.Drawing.Point(8, 18)
        Me.grdOrder.Name = "grdOrder"
        Me.grdOrder.Size = New System.Drawing.Size(670, 150)
        Me.grdOrder.TabIndex = 0
        Me.grdOrder.MaxCols = 7
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(578, 172)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(100, 24)
        Me.CmdClose.TabIndex = 1
        Me.CmdClose.Text = "Close"
        '
        'frmIPOReq
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(720, 414)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.Name = "frmIPOReq"
        Me.Text = "Requisition"
        CType(Me.grdOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GrpApproved.ResumeLayout(False)
        Me.GrpApproved.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PanFooter.ResumeLayout(False)
        Me.PanFooter.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
