Partial Class frmTrimMst
	Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrimMst))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtUserCode = New System.Windows.Forms.TextBox
        Me.txtDivide = New System.Windows.Forms.TextBox
        Me.CboLevel = New System.Windows.Forms.ComboBox
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.txtStock = New System.Windows.Forms.TextBox
        Me.cboUnitS = New System.Windows.Forms.ComboBox
        Me.cboUnitP = New System.Windows.Forms.ComboBox
        Me.txtColor = New System.Windows.Forms.TextBox
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.txtSize = New System.Windows.Forms.TextBox
        Me.TxtGradeA = New System.Windows.Forms.TextBox
        Me.TxtGradeB = New System.Windows.Forms.TextBox
        Me.TxtContent = New System.Windows.Forms.TextBox
        Me.Txtitem = New System.Windows.Forms.TextBox
        Me.OptTrims = New System.Windows.Forms.RadioButton
        Me.optPack = New System.Windows.Forms.RadioButton
        Me.OptOthers = New System.Windows.Forms.RadioButton
        Me.TxtItemcode = New System.Windows.Forms.TextBox
        Me.txtitemdesc = New System.Windows.Forms.TextBox
        Me.txtOpStock = New System.Windows.Forms.TextBox
        Me.txtRate = New System.Windows.Forms.TextBox
        Me.txtCurrency = New System.Windows.Forms.TextBox
        Me.txtRateUOM = New System.Windows.Forms.TextBox
        Me.txtUOM = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.FramBody = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.LblTooltip = New System.Windows.Forms.Label
        Me.lblUsercode = New System.Windows.Forms.Label
        Me.FramBottom = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me._lblComponent_6 = New System.Windows.Forms.Label
        Me._lblComponent_5 = New System.Windows.Forms.Label
        Me._lblComponent_9 = New System.Windows.Forms.Label
        Me._lblComponent_8 = New System.Windows.Forms.Label
        Me._lblComponent_1 = New System.Windows.Forms.Label
        Me._lblComponent_2 = New System.Windows.Forms.Label
        Me._Shape1_0 = New System.Windows.Forms.Label
        Me._Shape1_1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me._lblComponent_3 = New System.Windows.Forms.Label
        Me._lblComponent_4 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkActivee = New System.Windows.Forms.CheckBox
        Me.lblUOM = New System.Windows.Forms.Label
        Me.lblRateUOM = New System.Windows.Forms.Label
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me._lblComponent_0 = New System.Windows.Forms.Label
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtcatgory = New System.Windows.Forms.TextBox
        Me.lblCat = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.FramBody.SuspendLayout()
        Me.FramBottom.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtUserCode
        '
        Me.txtUserCode.AcceptsReturn = True
        Me.txtUserCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserCode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserCode.Location = New System.Drawing.Point(304, 131)
        Me.txtUserCode.MaxLength = 0
        Me.txtUserCode.Name = "txtUserCode"
        Me.txtUserCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserCode.Size = New System.Drawing.Size(106, 20)
        Me.txtUserCode.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtUserCode, "Enter User Code")
        '
        'txtDivide
        '
        Me.txtDivide.Location = New System.Drawing.Point(320, 64)
        Me.txtDivide.MaxLength = 7
        Me.txtDivide.Name = "txtDivide"
        Me.txtDivide.Size = New System.Drawing.Size(94, 20)
        Me.txtDivide.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.txtDivide, "Enter the Convert Value")
        '
        'CboLevel
        '
        Me.CboLevel.BackColor = System.Drawing.SystemColors.Window
        Me.CboLevel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboLevel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboLevel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboLevel.Items.AddRange(New Object() {"No Level", "First Level", "Second Level"})
        Me.CboLevel.Location = New System.Drawing.Point(320, 87)
        Me.CboLevel.Name = "CboLevel"
        Me.CboLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboLevel.Size = New System.Drawing.Size(97, 22)
        Me.CboLevel.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.CboLevel, "Select Item Level")
        '
        'chkActive
        '
        Me.chkActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chkActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkActive.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkActive.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkActive.ForeColor = System.Drawing.Color.Navy
        Me.chkActive.Location = New System.Drawing.Point(319, 143)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkActive.Size = New System.Drawing.Size(98, 13)
        Me.chkActive.TabIndex = 20
        Me.chkActive.Text = "Active Item "
        Me.ToolTip1.SetToolTip(Me.chkActive, "Set the Flag for Active Item")
        Me.chkActive.UseVisualStyleBackColor = False
        '
        'txtStock
        '
        Me.txtStock.AcceptsReturn = True
        Me.txtStock.BackColor = System.Drawing.SystemColors.Window
        Me.txtStock.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStock.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStock.Location = New System.Drawing.Point(104, 176)
        Me.txtStock.MaxLength = 15
        Me.txtStock.Name = "txtStock"
        Me.txtStock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStock.Size = New System.Drawing.Size(89, 20)
        Me.txtStock.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.txtStock, "Actual Stock")
        Me.txtStock.Visible = False
        '
        'cboUnitS
        '
        Me.cboUnitS.BackColor = System.Drawing.SystemColors.Window
        Me.cboUnitS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboUnitS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUnitS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboUnitS.Location = New System.Drawing.Point(320, 37)
        Me.cboUnitS.MaxLength = 15
        Me.cboUnitS.Name = "cboUnitS"
        Me.cboUnitS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboUnitS.Size = New System.Drawing.Size(97, 22)
        Me.cboUnitS.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cboUnitS, "Select Secondary Unit")
        '
        'cboUnitP
        '
        Me.cboUnitP.BackColor = System.Drawing.SystemColors.Window
        Me.cboUnitP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboUnitP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUnitP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboUnitP.Location = New System.Drawing.Point(320, 10)
        Me.cboUnitP.MaxLength = 15
        Me.cboUnitP.Name = "cboUnitP"
        Me.cboUnitP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboUnitP.Size = New System.Drawing.Size(97, 22)
        Me.cboUnitP.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.cboUnitP, "Select Primary Unit")
        '
        'txtColor
        '
        Me.txtColor.AcceptsReturn = True
        Me.txtColor.BackColor = System.Drawing.SystemColors.Window
        Me.txtColor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColor.Location = New System.Drawing.Point(104, 65)
        Me.txtColor.MaxLength = 25
        Me.txtColor.Name = "txtColor"
        Me.txtColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtColor.Size = New System.Drawing.Size(89, 20)
        Me.txtColor.TabIndex = 11
        Me.txtColor.Tag = "N"
        Me.ToolTip1.SetToolTip(Me.txtColor, "Enter Color")
        '
        'txtStyle
        '
        Me.txtStyle.AcceptsReturn = True
        Me.txtStyle.BackColor = System.Drawing.SystemColors.Window
        Me.txtStyle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStyle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStyle.Location = New System.Drawing.Point(104, 38)
        Me.txtStyle.MaxLength = 25
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStyle.Size = New System.Drawing.Size(89, 20)
        Me.txtStyle.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtStyle, "Enter Style")
        '
        'txtSize
        '
        Me.txtSize.AcceptsReturn = True
        Me.txtSize.BackColor = System.Drawing.SystemColors.Window
        Me.txtSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSize.Location = New System.Drawing.Point(104, 11)
        Me.txtSize.MaxLength = 25
        Me.txtSize.Name = "txtSize"
        Me.txtSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSize.Size = New System.Drawing.Size(89, 20)
        Me.txtSize.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtSize, "Enter Size")
        '
        'TxtGradeA
        '
        Me.TxtGradeA.AcceptsReturn = True
        Me.TxtGradeA.BackColor = System.Drawing.SystemColors.Window
        Me.TxtGradeA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtGradeA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGradeA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtGradeA.Location = New System.Drawing.Point(104, 115)
        Me.TxtGradeA.MaxLength = 10
        Me.TxtGradeA.Name = "TxtGradeA"
        Me.TxtGradeA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtGradeA.Size = New System.Drawing.Size(89, 20)
        Me.TxtGradeA.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.TxtGradeA, "Enter Opening Grade A")
        '
        'TxtGradeB
        '
        Me.TxtGradeB.AcceptsReturn = True
        Me.TxtGradeB.BackColor = System.Drawing.SystemColors.Window
        Me.TxtGradeB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtGradeB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGradeB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtGradeB.Location = New System.Drawing.Point(104, 136)
        Me.TxtGradeB.MaxLength = 10
        Me.TxtGradeB.Name = "TxtGradeB"
        Me.TxtGradeB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtGradeB.Size = New System.Drawing.Size(89, 20)
        Me.TxtGradeB.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.TxtGradeB, "Enter Opening Grade B")
        '
        'TxtContent
        '
        Me.TxtContent.AcceptsReturn = True
        Me.TxtContent.BackColor = System.Drawing.SystemColors.Window
        Me.TxtContent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtContent.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtContent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtContent.Location = New System.Drawing.Point(112, 83)
        Me.TxtContent.MaxLength = 50
        Me.TxtContent.Name = "TxtContent"
        Me.TxtContent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtContent.Size = New System.Drawing.Size(185, 20)
        Me.TxtContent.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.TxtContent, "Select Content thro Prss F12")
        '
        'Txtitem
        '
        Me.Txtitem.AcceptsReturn = True
        Me.Txtitem.BackColor = System.Drawing.SystemColors.Window
        Me.Txtitem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtitem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtitem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtitem.Location = New System.Drawing.Point(112, 56)
        Me.Txtitem.MaxLength = 50
        Me.Txtitem.Name = "Txtitem"
        Me.Txtitem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtitem.Size = New System.Drawing.Size(185, 20)
        Me.Txtitem.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.Txtitem, "Select Item  thro Prss F12")
        '
        'OptTrims
        '
        Me.OptTrims.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OptTrims.Checked = True
        Me.OptTrims.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OptTrims.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptTrims.ForeColor = System.Drawing.Color.Navy
        Me.OptTrims.Location = New System.Drawing.Point(124, 10)
        Me.OptTrims.Name = "OptTrims"
        Me.OptTrims.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptTrims.Size = New System.Drawing.Size(64, 17)
        Me.OptTrims.TabIndex = 16
        Me.OptTrims.TabStop = True
        Me.OptTrims.Text = "&Trims"
        Me.ToolTip1.SetToolTip(Me.OptTrims, "Item Belongs to Trims")
        Me.OptTrims.UseVisualStyleBackColor = False
        '
        'optPack
        '
        Me.optPack.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.optPack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optPack.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPack.ForeColor = System.Drawing.Color.Navy
        Me.optPack.Location = New System.Drawing.Point(212, 10)
        Me.optPack.Name = "optPack"
        Me.optPack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPack.Size = New System.Drawing.Size(90, 17)
        Me.optPack.TabIndex = 17
        Me.optPack.TabStop = True
        Me.optPack.Text = "&Packing"
        Me.ToolTip1.SetToolTip(Me.optPack, "Item Belongs to Packing Material")
        Me.optPack.UseVisualStyleBackColor = False
        '
        'OptOthers
        '
        Me.OptOthers.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OptOthers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OptOthers.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptOthers.ForeColor = System.Drawing.Color.Navy
        Me.OptOthers.Location = New System.Drawing.Point(308, 10)
        Me.OptOthers.Name = "OptOthers"
        Me.OptOthers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptOthers.Size = New System.Drawing.Size(64, 17)
        Me.OptOthers.TabIndex = 18
        Me.OptOthers.TabStop = True
        Me.OptOthers.Text = "&Others"
        Me.ToolTip1.SetToolTip(Me.OptOthers, "Item Belongs to Other Material")
        Me.OptOthers.UseVisualStyleBackColor = False
        '
        'TxtItemcode
        '
        Me.TxtItemcode.AcceptsReturn = True
        Me.TxtItemcode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtItemcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtItemcode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtItemcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtItemcode.Location = New System.Drawing.Point(106, 67)
        Me.TxtItemcode.MaxLength = 10
        Me.TxtItemcode.Name = "TxtItemcode"
        Me.TxtItemcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtItemcode.Size = New System.Drawing.Size(96, 20)
        Me.TxtItemcode.TabIndex = 9
        '
        'txtitemdesc
        '
        Me.txtitemdesc.AcceptsReturn = True
        Me.txtitemdesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtitemdesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtitemdesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtitemdesc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtitemdesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtitemdesc.Location = New System.Drawing.Point(106, 45)
        Me.txtitemdesc.MaxLength = 50
        Me.txtitemdesc.Name = "txtitemdesc"
        Me.txtitemdesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtitemdesc.Size = New System.Drawing.Size(180, 20)
        Me.txtitemdesc.TabIndex = 8
        '
        'txtOpStock
        '
        Me.txtOpStock.AcceptsReturn = True
        Me.txtOpStock.BackColor = System.Drawing.SystemColors.Window
        Me.txtOpStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOpStock.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOpStock.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOpStock.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOpStock.Location = New System.Drawing.Point(106, 111)
        Me.txtOpStock.MaxLength = 10
        Me.txtOpStock.Name = "txtOpStock"
        Me.txtOpStock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOpStock.Size = New System.Drawing.Size(96, 20)
        Me.txtOpStock.TabIndex = 11
        Me.txtOpStock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRate
        '
        Me.txtRate.AcceptsReturn = True
        Me.txtRate.BackColor = System.Drawing.SystemColors.Window
        Me.txtRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.Location = New System.Drawing.Point(106, 89)
        Me.txtRate.MaxLength = 10
        Me.txtRate.Name = "txtRate"
        Me.txtRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRate.Size = New System.Drawing.Size(96, 20)
        Me.txtRate.TabIndex = 10
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCurrency
        '
        Me.txtCurrency.AcceptsReturn = True
        Me.txtCurrency.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurrency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCurrency.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCurrency.Location = New System.Drawing.Point(287, 67)
        Me.txtCurrency.MaxLength = 10
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCurrency.Size = New System.Drawing.Size(96, 20)
        Me.txtCurrency.TabIndex = 12
        '
        'txtRateUOM
        '
        Me.txtRateUOM.AcceptsReturn = True
        Me.txtRateUOM.BackColor = System.Drawing.SystemColors.Window
        Me.txtRateUOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRateUOM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRateUOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRateUOM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRateUOM.Location = New System.Drawing.Point(287, 90)
        Me.txtRateUOM.MaxLength = 10
        Me.txtRateUOM.Name = "txtRateUOM"
        Me.txtRateUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRateUOM.Size = New System.Drawing.Size(96, 20)
        Me.txtRateUOM.TabIndex = 13
        '
        'txtUOM
        '
        Me.txtUOM.AcceptsReturn = True
        Me.txtUOM.BackColor = System.Drawing.SystemColors.Window
        Me.txtUOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUOM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUOM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUOM.Location = New System.Drawing.Point(287, 113)
        Me.txtUOM.MaxLength = 10
        Me.txtUOM.Name = "txtUOM"
        Me.txtUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUOM.Size = New System.Drawing.Size(96, 20)
        Me.txtUOM.TabIndex = 14
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FramBody)
        Me.Panel1.Location = New System.Drawing.Point(6, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(440, 133)
        Me.Panel1.TabIndex = 109
        '
        'FramBody
        '
        Me.FramBody.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.FramBody.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FramBody.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FramBody.Controls.Add(Me.Label8)
        Me.FramBody.Controls.Add(Me.LblTooltip)
        Me.FramBody.Controls.Add(Me.txtUserCode)
        Me.FramBody.Controls.Add(Me.lblUsercode)
        Me.FramBody.Controls.Add(Me.Txtitem)
        Me.FramBody.Controls.Add(Me.TxtContent)
        Me.FramBody.Controls.Add(Me.FramBottom)
        Me.FramBody.Controls.Add(Me._lblComponent_1)
        Me.FramBody.Controls.Add(Me._lblComponent_2)
        Me.FramBody.Controls.Add(Me._Shape1_0)
        Me.FramBody.Controls.Add(Me._Shape1_1)
        Me.FramBody.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FramBody.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FramBody.Location = New System.Drawing.Point(20, 27)
        Me.FramBody.Name = "FramBody"
        Me.FramBody.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FramBody.Size = New System.Drawing.Size(439, 141)
        Me.FramBody.TabIndex = 108
        Me.FramBody.TabStop = False
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(153, 345)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(268, 22)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "Cursor:- Forward-Tab/Enter,Backward-Shift+Tab "
        '
        'LblTooltip
        '
        Me.LblTooltip.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTooltip.Location = New System.Drawing.Point(4, 345)
        Me.LblTooltip.Name = "LblTooltip"
        Me.LblTooltip.Size = New System.Drawing.Size(149, 22)
        Me.LblTooltip.TabIndex = 45
        '
        'lblUsercode
        '
        Me.lblUsercode.AutoSize = True
        Me.lblUsercode.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblUsercode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUsercode.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsercode.ForeColor = System.Drawing.Color.Navy
        Me.lblUsercode.Location = New System.Drawing.Point(224, 133)
        Me.lblUsercode.Name = "lblUsercode"
        Me.lblUsercode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUsercode.Size = New System.Drawing.Size(73, 13)
        Me.lblUsercode.TabIndex = 44
        Me.lblUsercode.Text = "User Code"
        '
        'FramBottom
        '
        Me.FramBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FramBottom.Controls.Add(Me.TxtGradeB)
        Me.FramBottom.Controls.Add(Me.Label10)
        Me.FramBottom.Controls.Add(Me.Label9)
        Me.FramBottom.Controls.Add(Me.TxtGradeA)
        Me.FramBottom.Controls.Add(Me.Label7)
        Me.FramBottom.Controls.Add(Me.txtDivide)
        Me.FramBottom.Controls.Add(Me.Label6)
        Me.FramBottom.Controls.Add(Me.CboLevel)
        Me.FramBottom.Controls.Add(Me.Label5)
        Me.FramBottom.Controls.Add(Me.chkActive)
        Me.FramBottom.Controls.Add(Me.Label4)
        Me.FramBottom.Controls.Add(Me.Label1)
        Me.FramBottom.Controls.Add(Me._lblComponent_6)
        Me.FramBottom.Controls.Add(Me._lblComponent_5)
        Me.FramBottom.Controls.Add(Me.txtStock)
        Me.FramBottom.Controls.Add(Me.cboUnitS)
        Me.FramBottom.Controls.Add(Me.cboUnitP)
        Me.FramBottom.Controls.Add(Me.txtColor)
        Me.FramBottom.Controls.Add(Me.txtStyle)
        Me.FramBottom.Controls.Add(Me.txtSize)
        Me.FramBottom.Controls.Add(Me._lblComponent_9)
        Me.FramBottom.Controls.Add(Me._lblComponent_8)
        Me.FramBottom.Cursor = System.Windows.Forms.Cursors.Default
        Me.FramBottom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FramBottom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FramBottom.Location = New System.Drawing.Point(1, 180)
        Me.FramBottom.Name = "FramBottom"
        Me.FramBottom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FramBottom.Size = New System.Drawing.Size(429, 163)
        Me.FramBottom.TabIndex = 9
        Me.FramBottom.Text = "Frame2"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(8, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(50, 14)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "Grade B"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(8, 115)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(51, 14)
        Me.Label9.TabIndex = 57
        Me.Label9.Text = "Grade A"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(288, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 16)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "/"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(208, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(95, 18)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Contvert by"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(208, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(119, 13)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "ConversionLevel "
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label4.Location = New System.Drawing.Point(8, 184)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(44, 14)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Stock"
        Me.Label4.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(85, 30)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Color / Shade"
        '
        '_lblComponent_6
        '
        Me._lblComponent_6.AutoSize = True
        Me._lblComponent_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me._lblComponent_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblComponent_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me._lblComponent_6.ForeColor = System.Drawing.Color.Navy
        Me._lblComponent_6.Location = New System.Drawing.Point(8, 42)
        Me._lblComponent_6.Name = "_lblComponent_6"
        Me._lblComponent_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblComponent_6.Size = New System.Drawing.Size(40, 13)
        Me._lblComponent_6.TabIndex = 37
        Me._lblComponent_6.Text = "Style"
        '
        '_lblComponent_5
        '
        Me._lblComponent_5.AutoSize = True
        Me._lblComponent_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me._lblComponent_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblComponent_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me._lblComponent_5.ForeColor = System.Drawing.Color.Navy
        Me._lblComponent_5.Location = New System.Drawing.Point(8, 13)
        Me._lblComponent_5.Name = "_lblComponent_5"
        Me._lblComponent_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblComponent_5.Size = New System.Drawing.Size(34, 13)
        Me._lblComponent_5.TabIndex = 36
        Me._lblComponent_5.Text = "Size"
        '
        '_lblComponent_9
        '
        Me._lblComponent_9.AutoSize = True
        Me._lblComponent_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me._lblComponent_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblComponent_9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me._lblComponent_9.ForeColor = System.Drawing.Color.Navy
        Me._lblComponent_9.Location = New System.Drawing.Point(208, 42)
        Me._lblComponent_9.Name = "_lblComponent_9"
        Me._lblComponent_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblComponent_9.Size = New System.Drawing.Size(106, 13)
        Me._lblComponent_9.TabIndex = 14
        Me._lblComponent_9.Text = "Secondary Unit"
        '
        '_lblComponent_8
        '
        Me._lblComponent_8.AutoSize = True
        Me._lblComponent_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me._lblComponent_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblComponent_8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me._lblComponent_8.ForeColor = System.Drawing.Color.Navy
        Me._lblComponent_8.Location = New System.Drawing.Point(208, 13)
        Me._lblComponent_8.Name = "_lblComponent_8"
        Me._lblComponent_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblComponent_8.Size = New System.Drawing.Size(89, 13)
        Me._lblComponent_8.TabIndex = 13
        Me._lblComponent_8.Text = "Primary Unit"
        '
        '_lblComponent_1
        '
        Me._lblComponent_1.AutoSize = True
        Me._lblComponent_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me._lblComponent_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me._lblComponent_1.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblComponent_1.ForeColor = System.Drawing.Color.Navy
        Me._lblComponent_1.Location = New System.Drawing.Point(10, 58)
        Me._lblComponent_1.Name = "_lblComponent_1"
        Me._lblComponent_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblComponent_1.Size = New System.Drawing.Size(86, 13)
        Me._lblComponent_1.TabIndex = 39
        Me._lblComponent_1.Text = "Select Item "
        '
        '_lblComponent_2
        '
        Me._lblComponent_2.AutoSize = True
        Me._lblComponent_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me._lblComponent_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me._lblComponent_2.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblComponent_2.ForeColor = System.Drawing.Color.Navy
        Me._lblComponent_2.Location = New System.Drawing.Point(8, 88)
        Me._lblComponent_2.Name = "_lblComponent_2"
        Me._lblComponent_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblComponent_2.Size = New System.Drawing.Size(101, 13)
        Me._lblComponent_2.TabIndex = 38
        Me._lblComponent_2.Text = "Select Content"
        '
        '_Shape1_0
        '
        Me._Shape1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me._Shape1_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Shape1_0.Location = New System.Drawing.Point(-8, 41)
        Me._Shape1_0.Name = "_Shape1_0"
        Me._Shape1_0.Size = New System.Drawing.Size(446, 3)
        Me._Shape1_0.TabIndex = 41
        '
        '_Shape1_1
        '
        Me._Shape1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me._Shape1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Shape1_1.Location = New System.Drawing.Point(-8, 112)
        Me._Shape1_1.Name = "_Shape1_1"
        Me._Shape1_1.Size = New System.Drawing.Size(446, 3)
        Me._Shape1_1.TabIndex = 42
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(19, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(55, 14)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "OP.Stock"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(19, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(31, 14)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Rate"
        '
        '_lblComponent_3
        '
        Me._lblComponent_3.AutoSize = True
        Me._lblComponent_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._lblComponent_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me._lblComponent_3.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblComponent_3.ForeColor = System.Drawing.Color.Navy
        Me._lblComponent_3.Location = New System.Drawing.Point(19, 71)
        Me._lblComponent_3.Name = "_lblComponent_3"
        Me._lblComponent_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblComponent_3.Size = New System.Drawing.Size(74, 13)
        Me._lblComponent_3.TabIndex = 37
        Me._lblComponent_3.Text = "Item Code"
        '
        '_lblComponent_4
        '
        Me._lblComponent_4.AutoSize = True
        Me._lblComponent_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._lblComponent_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblComponent_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me._lblComponent_4.ForeColor = System.Drawing.Color.Navy
        Me._lblComponent_4.Location = New System.Drawing.Point(19, 49)
        Me._lblComponent_4.Name = "_lblComponent_4"
        Me._lblComponent_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblComponent_4.Size = New System.Drawing.Size(73, 13)
        Me._lblComponent_4.TabIndex = 36
        Me._lblComponent_4.Text = "Item Desc"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Location = New System.Drawing.Point(8, 73)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(440, 196)
        Me.Panel3.TabIndex = 143
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtcatgory)
        Me.GroupBox2.Controls.Add(Me.lblCat)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.chkActivee)
        Me.GroupBox2.Controls.Add(Me.lblUOM)
        Me.GroupBox2.Controls.Add(Me.txtUOM)
        Me.GroupBox2.Controls.Add(Me.lblRateUOM)
        Me.GroupBox2.Controls.Add(Me.txtRateUOM)
        Me.GroupBox2.Controls.Add(Me.lblCurrency)
        Me.GroupBox2.Controls.Add(Me.txtCurrency)
        Me.GroupBox2.Controls.Add(Me._lblComponent_3)
        Me.GroupBox2.Controls.Add(Me.TxtItemcode)
        Me.GroupBox2.Controls.Add(Me.txtitemdesc)
        Me.GroupBox2.Controls.Add(Me._lblComponent_4)
        Me.GroupBox2.Controls.Add(Me.txtRate)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtOpStock)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 41)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(423, 146)
        Me.GroupBox2.TabIndex = 60
        Me.GroupBox2.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(271, 89)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 13)
        Me.Label13.TabIndex = 146
        Me.Label13.Text = "*"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(89, 46)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 13)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "*"
        '
        'chkActivee
        '
        Me.chkActivee.AutoSize = True
        Me.chkActivee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActivee.ForeColor = System.Drawing.Color.Navy
        Me.chkActivee.Location = New System.Drawing.Point(287, 47)
        Me.chkActivee.Name = "chkActivee"
        Me.chkActivee.Size = New System.Drawing.Size(62, 17)
        Me.chkActivee.TabIndex = 15
        Me.chkActivee.Text = "Active"
        Me.chkActivee.UseVisualStyleBackColor = True
        '
        'lblUOM
        '
        Me.lblUOM.AutoSize = True
        Me.lblUOM.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblUOM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUOM.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUOM.ForeColor = System.Drawing.Color.Navy
        Me.lblUOM.Location = New System.Drawing.Point(207, 117)
        Me.lblUOM.Name = "lblUOM"
        Me.lblUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUOM.Size = New System.Drawing.Size(35, 13)
        Me.lblUOM.TabIndex = 53
        Me.lblUOM.Text = "UOM"
        '
        'lblRateUOM
        '
        Me.lblRateUOM.AutoSize = True
        Me.lblRateUOM.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblRateUOM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRateUOM.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRateUOM.ForeColor = System.Drawing.Color.Navy
        Me.lblRateUOM.Location = New System.Drawing.Point(207, 94)
        Me.lblRateUOM.Name = "lblRateUOM"
        Me.lblRateUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRateUOM.Size = New System.Drawing.Size(68, 13)
        Me.lblRateUOM.TabIndex = 51
        Me.lblRateUOM.Text = "Rate UOM"
        '
        'lblCurrency
        '
        Me.lblCurrency.AutoSize = True
        Me.lblCurrency.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCurrency.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCurrency.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrency.ForeColor = System.Drawing.Color.Navy
        Me.lblCurrency.Location = New System.Drawing.Point(207, 71)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCurrency.Size = New System.Drawing.Size(66, 13)
        Me.lblCurrency.TabIndex = 39
        Me.lblCurrency.Text = "Currency"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OptTrims)
        Me.GroupBox1.Controls.Add(Me.optPack)
        Me.GroupBox1.Controls.Add(Me.OptOthers)
        Me.GroupBox1.Controls.Add(Me._lblComponent_0)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(423, 32)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        '
        '_lblComponent_0
        '
        Me._lblComponent_0.AutoSize = True
        Me._lblComponent_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._lblComponent_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblComponent_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me._lblComponent_0.ForeColor = System.Drawing.Color.Navy
        Me._lblComponent_0.Location = New System.Drawing.Point(20, 12)
        Me._lblComponent_0.Name = "_lblComponent_0"
        Me._lblComponent_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblComponent_0.Size = New System.Drawing.Size(78, 13)
        Me._lblComponent_0.TabIndex = 57
        Me._lblComponent_0.Text = "Item Type "
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(460, 41)
        Me.tbrGeneral.TabIndex = 144
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Add New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Modify"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete Users"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Tag = ""
        Me.ToolBarButton4.Visible = False
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        Me.ToolBarButton5.ToolTipText = "Save Record"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "Cancel"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Tag = ""
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Exit"
        Me.ToolBarButton8.ToolTipText = "Exit"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview"
        Me.ToolBarButton10.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(259, 227)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 13)
        Me.Label12.TabIndex = 145
        Me.Label12.Text = "*"
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(345, 44)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 146
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(89, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 13)
        Me.Label14.TabIndex = 149
        Me.Label14.Text = "*"
        '
        'txtcatgory
        '
        Me.txtcatgory.AcceptsReturn = True
        Me.txtcatgory.BackColor = System.Drawing.SystemColors.Window
        Me.txtcatgory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcatgory.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcatgory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcatgory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcatgory.Location = New System.Drawing.Point(106, 20)
        Me.txtcatgory.MaxLength = 50
        Me.txtcatgory.Name = "txtcatgory"
        Me.txtcatgory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcatgory.Size = New System.Drawing.Size(180, 20)
        Me.txtcatgory.TabIndex = 147
        '
        'lblCat
        '
        Me.lblCat.AutoSize = True
        Me.lblCat.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCat.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lblCat.ForeColor = System.Drawing.Color.Navy
        Me.lblCat.Location = New System.Drawing.Point(19, 24)
        Me.lblCat.Name = "lblCat"
        Me.lblCat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCat.Size = New System.Drawing.Size(66, 13)
        Me.lblCat.TabIndex = 148
        Me.lblCat.Text = "Category"
        '
        'frmTrimMst
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(460, 273)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmTrimMst"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trim Master"
        Me.Panel1.ResumeLayout(False)
        Me.FramBody.ResumeLayout(False)
        Me.FramBody.PerformLayout()
        Me.FramBottom.ResumeLayout(False)
        Me.FramBottom.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
