Partial Class frmCostingStatus
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCostingStatus))
        Me.LblHeading = New System.Windows.Forms.Label
        Me.GrpDetail = New System.Windows.Forms.GroupBox
        Me.txtstyle = New System.Windows.Forms.TextBox
        Me.txtcostno = New System.Windows.Forms.TextBox
        Me.txtseason = New System.Windows.Forms.TextBox
        Me.txtUserCode = New System.Windows.Forms.TextBox
        Me.TxtBuyer = New System.Windows.Forms.TextBox
        Me.TxtGarment = New System.Windows.Forms.TextBox
        Me.txtBGroup = New System.Windows.Forms.TextBox
        Me.txtDivision = New System.Windows.Forms.TextBox
        Me.GrpButtons = New System.Windows.Forms.GroupBox
        Me.cmdWindows = New System.Windows.Forms.Button
        Me.CmdClear = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.cmbtype = New System.Windows.Forms.ComboBox
        Me.CheckBoxWithAmmend = New System.Windows.Forms.CheckBox
        Me.lblBuyerGroup = New System.Windows.Forms.Label
        Me.GroupBoxStatus = New System.Windows.Forms.GroupBox
        Me.ComboBoxStatus = New System.Windows.Forms.ComboBox
        Me.lblUser = New System.Windows.Forms.Label
        Me.CheckBoxImage = New System.Windows.Forms.CheckBox
        Me.lblDivision = New System.Windows.Forms.Label
        Me.lblCostNo = New System.Windows.Forms.Label
        Me.lblMerchant = New System.Windows.Forms.Label
        Me.lblGarment = New System.Windows.Forms.Label
        Me.lblStyles = New System.Windows.Forms.Label
        Me.lblSeason = New System.Windows.Forms.Label
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.ChkSummary = New System.Windows.Forms.CheckBox
        Me.ChkSelectAll = New System.Windows.Forms.CheckBox
        Me.GrpConfirm = New System.Windows.Forms.GroupBox
        Me.RadConfirmBoth = New System.Windows.Forms.RadioButton
        Me.RadNo = New System.Windows.Forms.RadioButton
        Me.RadConfirmYes = New System.Windows.Forms.RadioButton
        Me.RbtnPipeLine = New System.Windows.Forms.RadioButton
        Me.lblUserName = New System.Windows.Forms.Label
        Me.TxtCompany = New System.Windows.Forms.TextBox
        Me.lblto = New System.Windows.Forms.Label
        Me.DtpTo = New System.Windows.Forms.DateTimePicker
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker
        Me.ChkWithDate = New System.Windows.Forms.CheckBox
        Me.GrpSampling = New System.Windows.Forms.GroupBox
        Me.CmdCancel = New System.Windows.Forms.Button
        Me.CmdOk = New System.Windows.Forms.Button
        Me.ChkSampleSelectAll = New System.Windows.Forms.CheckBox
        Me.chkCompleted = New System.Windows.Forms.CheckBox
        Me.ChkAssign = New System.Windows.Forms.CheckBox
        Me.ChkApproved = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblstyle = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LlblEnqNo = New System.Windows.Forms.LinkLabel
        Me.LlblGArment = New System.Windows.Forms.LinkLabel
        Me.LlblBuyer = New System.Windows.Forms.LinkLabel
        Me.LlblCountry = New System.Windows.Forms.LinkLabel
        Me.llblcCompany = New System.Windows.Forms.LinkLabel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.GrdDetails = New AxFPUSpreadADO.AxfpSpread
        Me.ButtonPrint = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.GrpDetail.SuspendLayout()
        Me.GrpButtons.SuspendLayout()
        Me.GroupBoxStatus.SuspendLayout()
        Me.GrpConfirm.SuspendLayout()
        Me.GrpSampling.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.GrdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblHeading
        '
        Me.LblHeading.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.LblHeading.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHeading.ForeColor = System.Drawing.Color.White
        Me.LblHeading.Location = New System.Drawing.Point(374, 7)
        Me.LblHeading.Name = "LblHeading"
        Me.LblHeading.Size = New System.Drawing.Size(170, 16)
        Me.LblHeading.TabIndex = 0
        Me.LblHeading.Text = "Costing Status"
        Me.LblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpDetail
        '
        Me.GrpDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GrpDetail.Controls.Add(Me.txtstyle)
        Me.GrpDetail.Controls.Add(Me.txtcostno)
        Me.GrpDetail.Controls.Add(Me.txtseason)
        Me.GrpDetail.Controls.Add(Me.txtUserCode)
        Me.GrpDetail.Controls.Add(Me.TxtBuyer)
        Me.GrpDetail.Controls.Add(Me.TxtGarment)
        Me.GrpDetail.Controls.Add(Me.txtBGroup)
        Me.GrpDetail.Controls.Add(Me.txtDivision)
        Me.GrpDetail.Controls.Add(Me.GrpButtons)
        Me.GrpDetail.Controls.Add(Me.cmbtype)
        Me.GrpDetail.Controls.Add(Me.CheckBoxWithAmmend)
        Me.GrpDetail.Controls.Add(Me.lblBuyerGroup)
        Me.GrpDetail.Controls.Add(Me.GroupBoxStatus)
        Me.GrpDetail.Controls.Add(Me.lblUser)
        Me.GrpDetail.Controls.Add(Me.CheckBoxImage)
        Me.GrpDetail.Controls.Add(Me.lblDivision)
        Me.GrpDetail.Controls.Add(Me.lblCostNo)
        Me.GrpDetail.Controls.Add(Me.lblMerchant)
        Me.GrpDetail.Controls.Add(Me.lblGarment)
        Me.GrpDetail.Controls.Add(Me.lblStyles)
        Me.GrpDetail.Controls.Add(Me.lblSeason)
        Me.GrpDetail.Controls.Add(Me.lblBuyer)
        Me.GrpDetail.Controls.Add(Me.lblCompany)
        Me.GrpDetail.Controls.Add(Me.ChkSummary)
        Me.GrpDetail.Controls.Add(Me.ChkSelectAll)
        Me.GrpDetail.Controls.Add(Me.GrpConfirm)
        Me.GrpDetail.Controls.Add(Me.lblUserName)
        Me.GrpDetail.Controls.Add(Me.TxtCompany)
        Me.GrpDetail.Controls.Add(Me.lblto)
        Me.GrpDetail.Controls.Add(Me.DtpTo)
        Me.GrpDetail.Controls.Add(Me.lblFromDate)
        Me.GrpDetail.Controls.Add(Me.DtpFrom)
        Me.GrpDetail.Controls.Add(Me.ChkWithDate)
        Me.GrpDetail.Controls.Add(Me.GrpSampling)
        Me.GrpDetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrpDetail.Location = New System.Drawing.Point(4, -7)
        Me.GrpDetail.Name = "GrpDetail"
        Me.GrpDetail.Size = New System.Drawing.Size(973, 122)
        Me.GrpDetail.TabIndex = 1
        Me.GrpDetail.TabStop = False
        '
        'txtstyle
        '
        Me.txtstyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstyle.Location = New System.Drawing.Point(758, 16)
        Me.txtstyle.Name = "txtstyle"
        Me.txtstyle.Size = New System.Drawing.Size(114, 20)
        Me.txtstyle.TabIndex = 4
        '
        'txtcostno
        '
        Me.txtcostno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcostno.Location = New System.Drawing.Point(758, 47)
        Me.txtcostno.Name = "txtcostno"
        Me.txtcostno.Size = New System.Drawing.Size(114, 20)
        Me.txtcostno.TabIndex = 8
        Me.txtcostno.Visible = False
        '
        'txtseason
        '
        Me.txtseason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtseason.Location = New System.Drawing.Point(560, 16)
        Me.txtseason.Name = "txtseason"
        Me.txtseason.Size = New System.Drawing.Size(145, 20)
        Me.txtseason.TabIndex = 3
        '
        'txtUserCode
        '
        Me.txtUserCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserCode.Location = New System.Drawing.Point(560, 45)
        Me.txtUserCode.Name = "txtUserCode"
        Me.txtUserCode.Size = New System.Drawing.Size(145, 20)
        Me.txtUserCode.TabIndex = 7
        '
        'TxtBuyer
        '
        Me.TxtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBuyer.Location = New System.Drawing.Point(296, 16)
        Me.TxtBuyer.Name = "TxtBuyer"
        Me.TxtBuyer.Size = New System.Drawing.Size(186, 20)
        Me.TxtBuyer.TabIndex = 2
        '
        'TxtGarment
        '
        Me.TxtGarment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGarment.Location = New System.Drawing.Point(296, 45)
        Me.TxtGarment.Name = "TxtGarment"
        Me.TxtGarment.Size = New System.Drawing.Size(186, 20)
        Me.TxtGarment.TabIndex = 6
        '
        'txtBGroup
        '
        Me.txtBGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBGroup.Location = New System.Drawing.Point(76, 16)
        Me.txtBGroup.Name = "txtBGroup"
        Me.txtBGroup.Size = New System.Drawing.Size(150, 20)
        Me.txtBGroup.TabIndex = 1
        '
        'txtDivision
        '
        Me.txtDivision.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDivision.Location = New System.Drawing.Point(76, 40)
        Me.txtDivision.Name = "txtDivision"
        Me.txtDivision.Size = New System.Drawing.Size(150, 20)
        Me.txtDivision.TabIndex = 5
        '
        'GrpButtons
        '
        Me.GrpButtons.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GrpButtons.Controls.Add(Me.cmdWindows)
        Me.GrpButtons.Controls.Add(Me.CmdClear)
        Me.GrpButtons.Controls.Add(Me.CmdExit)
        Me.GrpButtons.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrpButtons.Location = New System.Drawing.Point(875, 8)
        Me.GrpButtons.Name = "GrpButtons"
        Me.GrpButtons.Size = New System.Drawing.Size(88, 98)
        Me.GrpButtons.TabIndex = 2
        Me.GrpButtons.TabStop = False
        '
        'cmdWindows
        '
        Me.cmdWindows.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdWindows.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdWindows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWindows.ForeColor = System.Drawing.Color.White
        Me.cmdWindows.Location = New System.Drawing.Point(3, 11)
        Me.cmdWindows.Name = "cmdWindows"
        Me.cmdWindows.Size = New System.Drawing.Size(80, 24)
        Me.cmdWindows.TabIndex = 11
        Me.cmdWindows.Text = "&View"
        Me.cmdWindows.UseVisualStyleBackColor = False
        '
        'CmdClear
        '
        Me.CmdClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClear.ForeColor = System.Drawing.Color.White
        Me.CmdClear.Location = New System.Drawing.Point(3, 40)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(80, 24)
        Me.CmdClear.TabIndex = 12
        Me.CmdClear.Text = "&Cancel"
        Me.CmdClear.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.ForeColor = System.Drawing.Color.White
        Me.CmdExit.Location = New System.Drawing.Point(3, 70)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(80, 24)
        Me.CmdExit.TabIndex = 13
        Me.CmdExit.Text = "&Exit"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'cmbtype
        '
        Me.cmbtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtype.Items.AddRange(New Object() {"None", "StyleWise"})
        Me.cmbtype.Location = New System.Drawing.Point(758, 72)
        Me.cmbtype.Name = "cmbtype"
        Me.cmbtype.Size = New System.Drawing.Size(94, 21)
        Me.cmbtype.TabIndex = 12
        Me.cmbtype.Visible = False
        '
        'CheckBoxWithAmmend
        '
        Me.CheckBoxWithAmmend.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBoxWithAmmend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithAmmend.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxWithAmmend.Location = New System.Drawing.Point(612, 95)
        Me.CheckBoxWithAmmend.Name = "CheckBoxWithAmmend"
        Me.CheckBoxWithAmmend.Size = New System.Drawing.Size(106, 20)
        Me.CheckBoxWithAmmend.TabIndex = 22
        Me.CheckBoxWithAmmend.Text = "With Ammend."
        '
        'lblBuyerGroup
        '
        Me.lblBuyerGroup.AutoSize = True
        Me.lblBuyerGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyerGroup.ForeColor = System.Drawing.Color.Navy
        Me.lblBuyerGroup.Location = New System.Drawing.Point(4, 20)
        Me.lblBuyerGroup.Name = "lblBuyerGroup"
        Me.lblBuyerGroup.Size = New System.Drawing.Size(66, 13)
        Me.lblBuyerGroup.TabIndex = 34
        Me.lblBuyerGroup.Text = "Buyer Group"
        '
        'GroupBoxStatus
        '
        Me.GroupBoxStatus.Controls.Add(Me.ComboBoxStatus)
        Me.GroupBoxStatus.Location = New System.Drawing.Point(374, 70)
        Me.GroupBoxStatus.Name = "GroupBoxStatus"
        Me.GroupBoxStatus.Size = New System.Drawing.Size(111, 46)
        Me.GroupBoxStatus.TabIndex = 33
        Me.GroupBoxStatus.TabStop = False
        Me.GroupBoxStatus.Text = "Approval Status"
        Me.GroupBoxStatus.Visible = False
        '
        'ComboBoxStatus
        '
        Me.ComboBoxStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStatus.Items.AddRange(New Object() {"Both", "Approved", "Not Approved"})
        Me.ComboBoxStatus.Location = New System.Drawing.Point(8, 17)
        Me.ComboBoxStatus.Name = "ComboBoxStatus"
        Me.ComboBoxStatus.Size = New System.Drawing.Size(96, 21)
        Me.ComboBoxStatus.TabIndex = 13
        Me.ComboBoxStatus.Visible = False
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUser.Location = New System.Drawing.Point(557, 206)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(121, 16)
        Me.lblUser.TabIndex = 15
        Me.lblUser.Text = "Test User Name"
        Me.lblUser.Visible = False
        '
        'CheckBoxImage
        '
        Me.CheckBoxImage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBoxImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxImage.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxImage.Location = New System.Drawing.Point(612, 73)
        Me.CheckBoxImage.Name = "CheckBoxImage"
        Me.CheckBoxImage.Size = New System.Drawing.Size(89, 20)
        Me.CheckBoxImage.TabIndex = 32
        Me.CheckBoxImage.Text = "With Image"
        '
        'lblDivision
        '
        Me.lblDivision.AutoSize = True
        Me.lblDivision.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDivision.ForeColor = System.Drawing.Color.Navy
        Me.lblDivision.Location = New System.Drawing.Point(4, 44)
        Me.lblDivision.Name = "lblDivision"
        Me.lblDivision.Size = New System.Drawing.Size(44, 13)
        Me.lblDivision.TabIndex = 31
        Me.lblDivision.Text = "Division"
        '
        'lblCostNo
        '
        Me.lblCostNo.AutoSize = True
        Me.lblCostNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCostNo.ForeColor = System.Drawing.Color.Navy
        Me.lblCostNo.Location = New System.Drawing.Point(711, 47)
        Me.lblCostNo.Name = "lblCostNo"
        Me.lblCostNo.Size = New System.Drawing.Size(42, 13)
        Me.lblCostNo.TabIndex = 29
        Me.lblCostNo.Text = "CostNo"
        '
        'lblMerchant
        '
        Me.lblMerchant.AutoSize = True
        Me.lblMerchant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMerchant.ForeColor = System.Drawing.Color.Navy
        Me.lblMerchant.Location = New System.Drawing.Point(488, 47)
        Me.lblMerchant.Name = "lblMerchant"
        Me.lblMerchant.Size = New System.Drawing.Size(71, 13)
        Me.lblMerchant.TabIndex = 28
        Me.lblMerchant.Text = "Merchandiser"
        '
        'lblGarment
        '
        Me.lblGarment.AutoSize = True
        Me.lblGarment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGarment.ForeColor = System.Drawing.Color.Navy
        Me.lblGarment.Location = New System.Drawing.Point(245, 47)
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.Size = New System.Drawing.Size(47, 13)
        Me.lblGarment.TabIndex = 27
        Me.lblGarment.Text = "Garment"
        '
        'lblStyles
        '
        Me.lblStyles.AutoSize = True
        Me.lblStyles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStyles.ForeColor = System.Drawing.Color.Navy
        Me.lblStyles.Location = New System.Drawing.Point(708, 18)
        Me.lblStyles.Name = "lblStyles"
        Me.lblStyles.Size = New System.Drawing.Size(30, 13)
        Me.lblStyles.TabIndex = 26
        Me.lblStyles.Text = "Style"
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeason.ForeColor = System.Drawing.Color.Navy
        Me.lblSeason.Location = New System.Drawing.Point(488, 20)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(43, 13)
        Me.lblSeason.TabIndex = 25
        Me.lblSeason.Text = "Season"
        '
        'lblBuyer
        '
        Me.lblBuyer.AutoSize = True
        Me.lblBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.Navy
        Me.lblBuyer.Location = New System.Drawing.Point(245, 20)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(34, 13)
        Me.lblBuyer.TabIndex = 24
        Me.lblBuyer.Text = "Buyer"
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Navy
        Me.lblCompany.Location = New System.Drawing.Point(19, -22)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(51, 13)
        Me.lblCompany.TabIndex = 23
        Me.lblCompany.Text = "Company"
        Me.lblCompany.Visible = False
        '
        'ChkSummary
        '
        Me.ChkSummary.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSummary.ForeColor = System.Drawing.Color.Navy
        Me.ChkSummary.Location = New System.Drawing.Point(491, 95)
        Me.ChkSummary.Name = "ChkSummary"
        Me.ChkSummary.Size = New System.Drawing.Size(89, 20)
        Me.ChkSummary.TabIndex = 21
        Me.ChkSummary.Text = "Fabric wise"
        '
        'ChkSelectAll
        '
        Me.ChkSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSelectAll.ForeColor = System.Drawing.Color.Navy
        Me.ChkSelectAll.Location = New System.Drawing.Point(491, 72)
        Me.ChkSelectAll.Name = "ChkSelectAll"
        Me.ChkSelectAll.Size = New System.Drawing.Size(115, 21)
        Me.ChkSelectAll.TabIndex = 20
        Me.ChkSelectAll.Text = "With BuyerPrice"
        '
        'GrpConfirm
        '
        Me.GrpConfirm.Controls.Add(Me.RadConfirmBoth)
        Me.GrpConfirm.Controls.Add(Me.RadNo)
        Me.GrpConfirm.Controls.Add(Me.RadConfirmYes)
        Me.GrpConfirm.Controls.Add(Me.RbtnPipeLine)
        Me.GrpConfirm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrpConfirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpConfirm.ForeColor = System.Drawing.Color.Navy
        Me.GrpConfirm.Location = New System.Drawing.Point(224, 66)
        Me.GrpConfirm.Name = "GrpConfirm"
        Me.GrpConfirm.Size = New System.Drawing.Size(147, 50)
        Me.GrpConfirm.TabIndex = 14
        Me.GrpConfirm.TabStop = False
        Me.GrpConfirm.Text = "Costing Status"
        '
        'RadConfirmBoth
        '
        Me.RadConfirmBoth.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadConfirmBoth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadConfirmBoth.Location = New System.Drawing.Point(82, 31)
        Me.RadConfirmBoth.Name = "RadConfirmBoth"
        Me.RadConfirmBoth.Size = New System.Drawing.Size(38, 16)
        Me.RadConfirmBoth.TabIndex = 2
        Me.RadConfirmBoth.Text = "All"
        '
        'RadNo
        '
        Me.RadNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadNo.Location = New System.Drawing.Point(9, 31)
        Me.RadNo.Name = "RadNo"
        Me.RadNo.Size = New System.Drawing.Size(60, 16)
        Me.RadNo.TabIndex = 1
        Me.RadNo.Text = "Cancel"
        '
        'RadConfirmYes
        '
        Me.RadConfirmYes.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadConfirmYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadConfirmYes.Location = New System.Drawing.Point(82, 16)
        Me.RadConfirmYes.Name = "RadConfirmYes"
        Me.RadConfirmYes.Size = New System.Drawing.Size(62, 16)
        Me.RadConfirmYes.TabIndex = 0
        Me.RadConfirmYes.Text = "Confirm"
        '
        'RbtnPipeLine
        '
        Me.RbtnPipeLine.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RbtnPipeLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtnPipeLine.Location = New System.Drawing.Point(9, 16)
        Me.RbtnPipeLine.Name = "RbtnPipeLine"
        Me.RbtnPipeLine.Size = New System.Drawing.Size(73, 16)
        Me.RbtnPipeLine.TabIndex = 3
        Me.RbtnPipeLine.Text = "PipeLine"
        Me.RbtnPipeLine.Visible = False
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.Location = New System.Drawing.Point(8, 235)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(86, 16)
        Me.lblUserName.TabIndex = 13
        Me.lblUserName.Text = "User Name"
        Me.lblUserName.Visible = False
        '
        'TxtCompany
        '
        Me.TxtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCompany.Location = New System.Drawing.Point(112, -22)
        Me.TxtCompany.Name = "TxtCompany"
        Me.TxtCompany.Size = New System.Drawing.Size(264, 20)
        Me.TxtCompany.TabIndex = 1
        Me.TxtCompany.Visible = False
        '
        'lblto
        '
        Me.lblto.AutoSize = True
        Me.lblto.Location = New System.Drawing.Point(73, 88)
        Me.lblto.Name = "lblto"
        Me.lblto.Size = New System.Drawing.Size(23, 13)
        Me.lblto.TabIndex = 8
        Me.lblto.Text = "To "
        '
        'DtpTo
        '
        Me.DtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpTo.Location = New System.Drawing.Point(116, 92)
        Me.DtpTo.Name = "DtpTo"
        Me.DtpTo.Size = New System.Drawing.Size(88, 20)
        Me.DtpTo.TabIndex = 10
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(73, 70)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(33, 13)
        Me.lblFromDate.TabIndex = 6
        Me.lblFromDate.Text = "From "
        '
        'DtpFrom
        '
        Me.DtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFrom.Location = New System.Drawing.Point(116, 66)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.Size = New System.Drawing.Size(88, 20)
        Me.DtpFrom.TabIndex = 9
        '
        'ChkWithDate
        '
        Me.ChkWithDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkWithDate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkWithDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkWithDate.ForeColor = System.Drawing.Color.Navy
        Me.ChkWithDate.Location = New System.Drawing.Point(14, 70)
        Me.ChkWithDate.Name = "ChkWithDate"
        Me.ChkWithDate.Size = New System.Drawing.Size(56, 16)
        Me.ChkWithDate.TabIndex = 9
        Me.ChkWithDate.Text = "Date"
        Me.ChkWithDate.UseVisualStyleBackColor = False
        '
        'GrpSampling
        '
        Me.GrpSampling.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpSampling.Controls.Add(Me.CmdCancel)
        Me.GrpSampling.Controls.Add(Me.CmdOk)
        Me.GrpSampling.Controls.Add(Me.ChkSampleSelectAll)
        Me.GrpSampling.Controls.Add(Me.chkCompleted)
        Me.GrpSampling.Controls.Add(Me.ChkAssign)
        Me.GrpSampling.Controls.Add(Me.ChkApproved)
        Me.GrpSampling.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrpSampling.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpSampling.Location = New System.Drawing.Point(782, 314)
        Me.GrpSampling.Name = "GrpSampling"
        Me.GrpSampling.Size = New System.Drawing.Size(128, 168)
        Me.GrpSampling.TabIndex = 3
        Me.GrpSampling.TabStop = False
        Me.GrpSampling.Text = "Sampling Filters"
        Me.GrpSampling.Visible = False
        '
        'CmdCancel
        '
        Me.CmdCancel.Location = New System.Drawing.Point(64, 128)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(56, 32)
        Me.CmdCancel.TabIndex = 5
        Me.CmdCancel.Text = "Cancel"
        '
        'CmdOk
        '
        Me.CmdOk.Location = New System.Drawing.Point(8, 128)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(48, 32)
        Me.CmdOk.TabIndex = 4
        Me.CmdOk.Text = "&Ok"
        '
        'ChkSampleSelectAll
        '
        Me.ChkSampleSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSampleSelectAll.ForeColor = System.Drawing.Color.Blue
        Me.ChkSampleSelectAll.Location = New System.Drawing.Point(18, 104)
        Me.ChkSampleSelectAll.Name = "ChkSampleSelectAll"
        Me.ChkSampleSelectAll.Size = New System.Drawing.Size(72, 16)
        Me.ChkSampleSelectAll.TabIndex = 3
        Me.ChkSampleSelectAll.Text = "Select All"
        '
        'chkCompleted
        '
        Me.chkCompleted.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompleted.Location = New System.Drawing.Point(18, 80)
        Me.chkCompleted.Name = "chkCompleted"
        Me.chkCompleted.Size = New System.Drawing.Size(104, 16)
        Me.chkCompleted.TabIndex = 2
        Me.chkCompleted.Text = "Job Completed"
        '
        'ChkAssign
        '
        Me.ChkAssign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAssign.Location = New System.Drawing.Point(18, 48)
        Me.ChkAssign.Name = "ChkAssign"
        Me.ChkAssign.Size = New System.Drawing.Size(80, 24)
        Me.ChkAssign.TabIndex = 1
        Me.ChkAssign.Text = "Job Assign"
        '
        'ChkApproved
        '
        Me.ChkApproved.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkApproved.Location = New System.Drawing.Point(18, 24)
        Me.ChkApproved.Name = "ChkApproved"
        Me.ChkApproved.Size = New System.Drawing.Size(96, 24)
        Me.ChkApproved.TabIndex = 0
        Me.ChkApproved.Text = "Job Approved"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabelTrackChanges)
        Me.Panel2.Controls.Add(Me.LblHeading)
        Me.Panel2.Location = New System.Drawing.Point(-5, -1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(982, 33)
        Me.Panel2.TabIndex = 4
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(867, 9)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.GrpDetail)
        Me.Panel3.Location = New System.Drawing.Point(-2, 31)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(979, 116)
        Me.Panel3.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblstyle)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.LlblEnqNo)
        Me.Panel1.Controls.Add(Me.LlblGArment)
        Me.Panel1.Controls.Add(Me.LlblBuyer)
        Me.Panel1.Controls.Add(Me.LlblCountry)
        Me.Panel1.Controls.Add(Me.llblcCompany)
        Me.Panel1.Location = New System.Drawing.Point(621, 72)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(96, 14)
        Me.Panel1.TabIndex = 7
        '
        'lblstyle
        '
        Me.lblstyle.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblstyle.Location = New System.Drawing.Point(8, 80)
        Me.lblstyle.Name = "lblstyle"
        Me.lblstyle.Size = New System.Drawing.Size(68, 16)
        Me.lblstyle.TabIndex = 7
        Me.lblstyle.TabStop = True
        Me.lblstyle.Text = "Style"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LinkLabel1.Location = New System.Drawing.Point(8, 56)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(68, 16)
        Me.LinkLabel1.TabIndex = 6
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Season"
        '
        'LlblEnqNo
        '
        Me.LlblEnqNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LlblEnqNo.Location = New System.Drawing.Point(8, 152)
        Me.LlblEnqNo.Name = "LlblEnqNo"
        Me.LlblEnqNo.Size = New System.Drawing.Size(68, 16)
        Me.LlblEnqNo.TabIndex = 5
        Me.LlblEnqNo.TabStop = True
        Me.LlblEnqNo.Text = "Enquiry No"
        '
        'LlblGArment
        '
        Me.LlblGArment.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LlblGArment.Location = New System.Drawing.Point(8, 104)
        Me.LlblGArment.Name = "LlblGArment"
        Me.LlblGArment.Size = New System.Drawing.Size(56, 16)
        Me.LlblGArment.TabIndex = 3
        Me.LlblGArment.TabStop = True
        Me.LlblGArment.Text = "Garment"
        '
        'LlblBuyer
        '
        Me.LlblBuyer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LlblBuyer.Location = New System.Drawing.Point(8, 32)
        Me.LlblBuyer.Name = "LlblBuyer"
        Me.LlblBuyer.Size = New System.Drawing.Size(56, 16)
        Me.LlblBuyer.TabIndex = 2
        Me.LlblBuyer.TabStop = True
        Me.LlblBuyer.Text = "Buyer"
        '
        'LlblCountry
        '
        Me.LlblCountry.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LlblCountry.Location = New System.Drawing.Point(8, 128)
        Me.LlblCountry.Name = "LlblCountry"
        Me.LlblCountry.Size = New System.Drawing.Size(56, 16)
        Me.LlblCountry.TabIndex = 1
        Me.LlblCountry.TabStop = True
        Me.LlblCountry.Text = "Country"
        '
        'llblcCompany
        '
        Me.llblcCompany.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.llblcCompany.Location = New System.Drawing.Point(8, 8)
        Me.llblcCompany.Name = "llblcCompany"
        Me.llblcCompany.Size = New System.Drawing.Size(56, 16)
        Me.llblcCompany.TabIndex = 0
        Me.llblcCompany.TabStop = True
        Me.llblcCompany.Text = "Company"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GrdDetails)
        Me.Panel4.Location = New System.Drawing.Point(0, 146)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(977, 408)
        Me.Panel4.TabIndex = 8
        '
        'GrdDetails
        '
        Me.GrdDetails.DataSource = Nothing
        Me.GrdDetails.Location = New System.Drawing.Point(3, 0)
        Me.GrdDetails.Name = "GrdDetails"
        Me.GrdDetails.OcxState = CType(resources.GetObject("GrdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdDetails.Size = New System.Drawing.Size(971, 409)
        Me.GrdDetails.TabIndex = 0
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPrint.ForeColor = System.Drawing.Color.Navy
        Me.ButtonPrint.Location = New System.Drawing.Point(810, 560)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(82, 25)
        Me.ButtonPrint.TabIndex = 12
        Me.ButtonPrint.Text = "Print"
        '
        'ButtonExit
        '
        Me.ButtonExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExit.ForeColor = System.Drawing.Color.Navy
        Me.ButtonExit.Location = New System.Drawing.Point(894, 560)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 25)
        Me.ButtonExit.TabIndex = 13
        Me.ButtonExit.Text = "Exit"
        '
        'frmCostingStatus
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(976, 589)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmCostingStatus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Costing Status"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GrpDetail.ResumeLayout(False)
        Me.GrpDetail.PerformLayout()
        Me.GrpButtons.ResumeLayout(False)
        Me.GroupBoxStatus.ResumeLayout(False)
        Me.GrpConfirm.ResumeLayout(False)
        Me.GrpSampling.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.GrdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
