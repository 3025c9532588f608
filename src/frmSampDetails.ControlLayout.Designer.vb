Partial Class frmSampDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSampDetails))
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.cmdExit = New System.Windows.Forms.Button
        Me.CheckBoxWithImage = New System.Windows.Forms.CheckBox
        Me.ChkColor = New System.Windows.Forms.CheckBox
        Me.ComboBoxApprovalStatus = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DtpFromDt = New System.Windows.Forms.DateTimePicker
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.dtptoDate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.RadCustom = New System.Windows.Forms.RadioButton
        Me.RadFullYear = New System.Windows.Forms.RadioButton
        Me.RadMonthtoDate = New System.Windows.Forms.RadioButton
        Me.RadOn = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDivision = New System.Windows.Forms.TextBox
        Me.lblDivision = New System.Windows.Forms.LinkLabel
        Me.txtBGroup = New System.Windows.Forms.TextBox
        Me.lilblBuyerGroup = New System.Windows.Forms.LinkLabel
        Me.TextBoxSampleType = New System.Windows.Forms.TextBox
        Me.LinkLabelSampleType = New System.Windows.Forms.LinkLabel
        Me.txtProgramRef = New System.Windows.Forms.TextBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.lblSeason = New System.Windows.Forms.LinkLabel
        Me.pnlCommandDetails = New System.Windows.Forms.Panel
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.txtMerchandiser = New System.Windows.Forms.TextBox
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lilblMerchandiser = New System.Windows.Forms.LinkLabel
        Me.lblStyle = New System.Windows.Forms.LinkLabel
        Me.lilblGarment = New System.Windows.Forms.LinkLabel
        Me.lilblBuyer = New System.Windows.Forms.LinkLabel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ButtonShow = New System.Windows.Forms.Button
        Me.lblHeading = New System.Windows.Forms.Label
        Me.RadNo = New System.Windows.Forms.RadioButton
        Me.RadFiscalYear = New System.Windows.Forms.RadioButton
        Me.RadYeartoDateCurrent = New System.Windows.Forms.RadioButton
        Me.RadWeektoDate = New System.Windows.Forms.RadioButton
        Me.pnlJobcompleted = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.RadJobCompletedNone = New System.Windows.Forms.RadioButton
        Me.RadJobCompletedNo = New System.Windows.Forms.RadioButton
        Me.RadJobCompletedYes = New System.Windows.Forms.RadioButton
        Me.pnlJobasign = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.RadJobAssignNone = New System.Windows.Forms.RadioButton
        Me.radJobAssignNo = New System.Windows.Forms.RadioButton
        Me.RadJobassignYes = New System.Windows.Forms.RadioButton
        Me.pnlApproved = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.RadApprovedNone = New System.Windows.Forms.RadioButton
        Me.RadapprovedNo = New System.Windows.Forms.RadioButton
        Me.RadApprovedYes = New System.Windows.Forms.RadioButton
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.PanelGrid = New System.Windows.Forms.Panel
        Me.grdDetails = New AxFPUSpreadADO.AxfpSpread
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.ButtonPrint = New System.Windows.Forms.Button
        Me.PanelHeader.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlCommandDetails.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlJobcompleted.SuspendLayout()
        Me.pnlJobasign.SuspendLayout()
        Me.pnlApproved.SuspendLayout()
        Me.PanelGrid.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.cmdExit)
        Me.PanelHeader.Controls.Add(Me.CheckBoxWithImage)
        Me.PanelHeader.Controls.Add(Me.ChkColor)
        Me.PanelHeader.Controls.Add(Me.ComboBoxApprovalStatus)
        Me.PanelHeader.Controls.Add(Me.GroupBox1)
        Me.PanelHeader.Controls.Add(Me.Label5)
        Me.PanelHeader.Controls.Add(Me.txtDivision)
        Me.PanelHeader.Controls.Add(Me.lblDivision)
        Me.PanelHeader.Controls.Add(Me.txtBGroup)
        Me.PanelHeader.Controls.Add(Me.lilblBuyerGroup)
        Me.PanelHeader.Controls.Add(Me.TextBoxSampleType)
        Me.PanelHeader.Controls.Add(Me.LinkLabelSampleType)
        Me.PanelHeader.Controls.Add(Me.txtProgramRef)
        Me.PanelHeader.Controls.Add(Me.LinkLabel1)
        Me.PanelHeader.Controls.Add(Me.txtSeason)
        Me.PanelHeader.Controls.Add(Me.lblSeason)
        Me.PanelHeader.Controls.Add(Me.pnlCommandDetails)
        Me.PanelHeader.Controls.Add(Me.txtMerchandiser)
        Me.PanelHeader.Controls.Add(Me.txtStyle)
        Me.PanelHeader.Controls.Add(Me.txtGarment)
        Me.PanelHeader.Controls.Add(Me.txtBuyer)
        Me.PanelHeader.Controls.Add(Me.lilblMerchandiser)
        Me.PanelHeader.Controls.Add(Me.lblStyle)
        Me.PanelHeader.Controls.Add(Me.lilblGarment)
        Me.PanelHeader.Controls.Add(Me.lilblBuyer)
        Me.PanelHeader.Controls.Add(Me.Panel2)
        Me.PanelHeader.Location = New System.Drawing.Point(-2, -2)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(995, 117)
        Me.PanelHeader.TabIndex = 0
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.White
        Me.cmdExit.Location = New System.Drawing.Point(907, 83)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(65, 26)
        Me.cmdExit.TabIndex = 25
        Me.cmdExit.Text = "Hide"
        Me.cmdExit.UseVisualStyleBackColor = False
        Me.cmdExit.Visible = False
        '
        'CheckBoxWithImage
        '
        Me.CheckBoxWithImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithImage.Location = New System.Drawing.Point(809, 89)
        Me.CheckBoxWithImage.Name = "CheckBoxWithImage"
        Me.CheckBoxWithImage.Size = New System.Drawing.Size(83, 17)
        Me.CheckBoxWithImage.TabIndex = 21
        Me.CheckBoxWithImage.Text = "With Image"
        Me.CheckBoxWithImage.Visible = False
        '
        'ChkColor
        '
        Me.ChkColor.Location = New System.Drawing.Point(726, 89)
        Me.ChkColor.Name = "ChkColor"
        Me.ChkColor.Size = New System.Drawing.Size(81, 18)
        Me.ChkColor.TabIndex = 20
        Me.ChkColor.Text = "ColorWise"
        Me.ChkColor.Visible = False
        '
        'ComboBoxApprovalStatus
        '
        Me.ComboBoxApprovalStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxApprovalStatus.FormattingEnabled = True
        Me.ComboBoxApprovalStatus.Items.AddRange(New Object() {"All", "Approved", "Not Approved"})
        Me.ComboBoxApprovalStatus.Location = New System.Drawing.Point(622, 88)
        Me.ComboBoxApprovalStatus.Name = "ComboBoxApprovalStatus"
        Me.ComboBoxApprovalStatus.Size = New System.Drawing.Size(95, 21)
        Me.ComboBoxApprovalStatus.TabIndex = 19
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DtpFromDt)
        Me.GroupBox1.Controls.Add(Me.lblFromDate)
        Me.GroupBox1.Controls.Add(Me.dtptoDate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.RadCustom)
        Me.GroupBox1.Controls.Add(Me.RadFullYear)
        Me.GroupBox1.Controls.Add(Me.RadMonthtoDate)
        Me.GroupBox1.Controls.Add(Me.RadOn)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 77)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(514, 35)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'DtpFromDt
        '
        Me.DtpFromDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFromDt.Location = New System.Drawing.Point(316, 10)
        Me.DtpFromDt.Name = "DtpFromDt"
        Me.DtpFromDt.Size = New System.Drawing.Size(83, 20)
        Me.DtpFromDt.TabIndex = 17
        Me.DtpFromDt.Value = New Date(2005, 10, 24, 5, 57, 59, 953)
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.Location = New System.Drawing.Point(282, 14)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(34, 13)
        Me.lblFromDate.TabIndex = 37
        Me.lblFromDate.Text = "From"
        '
        'dtptoDate
        '
        Me.dtptoDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtptoDate.Location = New System.Drawing.Point(426, 10)
        Me.dtptoDate.Name = "dtptoDate"
        Me.dtptoDate.Size = New System.Drawing.Size(83, 20)
        Me.dtptoDate.TabIndex = 18
        Me.dtptoDate.Value = New Date(2005, 10, 24, 5, 57, 59, 906)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(404, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "To"
        '
        'RadCustom
        '
        Me.RadCustom.Location = New System.Drawing.Point(224, 11)
        Me.RadCustom.Name = "RadCustom"
        Me.RadCustom.Size = New System.Drawing.Size(62, 18)
        Me.RadCustom.TabIndex = 16
        Me.RadCustom.Text = "Custom"
        '
        'RadFullYear
        '
        Me.RadFullYear.Location = New System.Drawing.Point(156, 11)
        Me.RadFullYear.Name = "RadFullYear"
        Me.RadFullYear.Size = New System.Drawing.Size(77, 18)
        Me.RadFullYear.TabIndex = 15
        Me.RadFullYear.Text = "Full Year"
        '
        'RadMonthtoDate
        '
        Me.RadMonthtoDate.Location = New System.Drawing.Point(62, 11)
        Me.RadMonthtoDate.Name = "RadMonthtoDate"
        Me.RadMonthtoDate.Size = New System.Drawing.Size(101, 18)
        Me.RadMonthtoDate.TabIndex = 14
        Me.RadMonthtoDate.Text = "Month to Date"
        '
        'RadOn
        '
        Me.RadOn.AutoSize = True
        Me.RadOn.Location = New System.Drawing.Point(5, 12)
        Me.RadOn.Name = "RadOn"
        Me.RadOn.Size = New System.Drawing.Size(55, 17)
        Me.RadOn.TabIndex = 13
        Me.RadOn.Text = "Today"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(526, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Approval Status"
        '
        'txtDivision
        '
        Me.txtDivision.Location = New System.Drawing.Point(76, 53)
        Me.txtDivision.Name = "txtDivision"
        Me.txtDivision.Size = New System.Drawing.Size(167, 20)
        Me.txtDivision.TabIndex = 7
        '
        'lblDivision
        '
        Me.lblDivision.AutoSize = True
        Me.lblDivision.Location = New System.Drawing.Point(3, 53)
        Me.lblDivision.Name = "lblDivision"
        Me.lblDivision.Size = New System.Drawing.Size(44, 13)
        Me.lblDivision.TabIndex = 7
        Me.lblDivision.TabStop = True
        Me.lblDivision.Text = "Division"
        '
        'txtBGroup
        '
        Me.txtBGroup.Location = New System.Drawing.Point(76, 28)
        Me.txtBGroup.Name = "txtBGroup"
        Me.txtBGroup.Size = New System.Drawing.Size(167, 20)
        Me.txtBGroup.TabIndex = 2
        '
        'lilblBuyerGroup
        '
        Me.lilblBuyerGroup.AutoSize = True
        Me.lilblBuyerGroup.Location = New System.Drawing.Point(3, 31)
        Me.lilblBuyerGroup.Name = "lilblBuyerGroup"
        Me.lilblBuyerGroup.Size = New System.Drawing.Size(64, 13)
        Me.lilblBuyerGroup.TabIndex = 2
        Me.lilblBuyerGroup.TabStop = True
        Me.lilblBuyerGroup.Text = "Buyer group"
        '
        'TextBoxSampleType
        '
        Me.TextBoxSampleType.Location = New System.Drawing.Point(321, 57)
        Me.TextBoxSampleType.Name = "TextBoxSampleType"
        Me.TextBoxSampleType.Size = New System.Drawing.Size(133, 20)
        Me.TextBoxSampleType.TabIndex = 8
        '
        'LinkLabelSampleType
        '
        Me.LinkLabelSampleType.AutoSize = True
        Me.LinkLabelSampleType.Location = New System.Drawing.Point(246, 57)
        Me.LinkLabelSampleType.Name = "LinkLabelSampleType"
        Me.LinkLabelSampleType.Size = New System.Drawing.Size(69, 13)
        Me.LinkLabelSampleType.TabIndex = 8
        Me.LinkLabelSampleType.TabStop = True
        Me.LinkLabelSampleType.Text = "Sample Type"
        '
        'txtProgramRef
        '
        Me.txtProgramRef.Location = New System.Drawing.Point(687, 28)
        Me.txtProgramRef.Name = "txtProgramRef"
        Me.txtProgramRef.Size = New System.Drawing.Size(133, 20)
        Me.txtProgramRef.TabIndex = 5
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(614, 31)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(66, 13)
        Me.LinkLabel1.TabIndex = 5
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Program Ref"
        '
        'txtSeason
        '
        Me.txtSeason.Location = New System.Drawing.Point(501, 28)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(110, 20)
        Me.txtSeason.TabIndex = 4
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Location = New System.Drawing.Point(457, 31)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(43, 13)
        Me.lblSeason.TabIndex = 4
        Me.lblSeason.TabStop = True
        Me.lblSeason.Text = "Season"
        '
        'pnlCommandDetails
        '
        Me.pnlCommandDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCommandDetails.Controls.Add(Me.cmdCancel)
        Me.pnlCommandDetails.Controls.Add(Me.cmdPrint)
        Me.pnlCommandDetails.Location = New System.Drawing.Point(826, 51)
        Me.pnlCommandDetails.Name = "pnlCommandDetails"
        Me.pnlCommandDetails.Size = New System.Drawing.Size(147, 30)
        Me.pnlCommandDetails.TabIndex = 22
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.White
        Me.cmdCancel.Location = New System.Drawing.Point(75, 1)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 26)
        Me.cmdCancel.TabIndex = 24
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.Color.White
        Me.cmdPrint.Location = New System.Drawing.Point(3, 1)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(65, 26)
        Me.cmdPrint.TabIndex = 23
        Me.cmdPrint.Text = "&View"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'txtMerchandiser
        '
        Me.txtMerchandiser.Location = New System.Drawing.Point(687, 57)
        Me.txtMerchandiser.Name = "txtMerchandiser"
        Me.txtMerchandiser.Size = New System.Drawing.Size(133, 20)
        Me.txtMerchandiser.TabIndex = 10
        '
        'txtStyle
        '
        Me.txtStyle.Location = New System.Drawing.Point(854, 28)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(119, 20)
        Me.txtStyle.TabIndex = 6
        '
        'txtGarment
        '
        Me.txtGarment.Location = New System.Drawing.Point(501, 57)
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.Size = New System.Drawing.Size(110, 20)
        Me.txtGarment.TabIndex = 9
        '
        'txtBuyer
        '
        Me.txtBuyer.Location = New System.Drawing.Point(321, 28)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(133, 20)
        Me.txtBuyer.TabIndex = 3
        '
        'lilblMerchandiser
        '
        Me.lilblMerchandiser.AutoSize = True
        Me.lilblMerchandiser.Location = New System.Drawing.Point(617, 60)
        Me.lilblMerchandiser.Name = "lilblMerchandiser"
        Me.lilblMerchandiser.Size = New System.Drawing.Size(71, 13)
        Me.lilblMerchandiser.TabIndex = 10
        Me.lilblMerchandiser.TabStop = True
        Me.lilblMerchandiser.Text = "Merchandiser"
        '
        'lblStyle
        '
        Me.lblStyle.AutoSize = True
        Me.lblStyle.Location = New System.Drawing.Point(821, 31)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(30, 13)
        Me.lblStyle.TabIndex = 6
        Me.lblStyle.TabStop = True
        Me.lblStyle.Text = "Style"
        '
        'lilblGarment
        '
        Me.lilblGarment.AutoSize = True
        Me.lilblGarment.Location = New System.Drawing.Point(457, 60)
        Me.lilblGarment.Name = "lilblGarment"
        Me.lilblGarment.Size = New System.Drawing.Size(47, 13)
        Me.lilblGarment.TabIndex = 9
        Me.lilblGarment.TabStop = True
        Me.lilblGarment.Text = "Garment"
        '
        'lilblBuyer
        '
        Me.lilblBuyer.AutoSize = True
        Me.lilblBuyer.Location = New System.Drawing.Point(246, 31)
        Me.lilblBuyer.Name = "lilblBuyer"
        Me.lilblBuyer.Size = New System.Drawing.Size(34, 13)
        Me.lilblBuyer.TabIndex = 3
        Me.lilblBuyer.TabStop = True
        Me.lilblBuyer.Text = "Buyer"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ButtonShow)
        Me.Panel2.Controls.Add(Me.lblHeading)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(994, 22)
        Me.Panel2.TabIndex = 0
        '
        'ButtonShow
        '
        Me.ButtonShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ButtonShow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShow.ForeColor = System.Drawing.Color.White
        Me.ButtonShow.Location = New System.Drawing.Point(907, -3)
        Me.ButtonShow.Name = "ButtonShow"
        Me.ButtonShow.Size = New System.Drawing.Size(65, 26)
        Me.ButtonShow.TabIndex = 26
        Me.ButtonShow.Text = "Show"
        Me.ButtonShow.UseVisualStyleBackColor = False
        Me.ButtonShow.Visible = False
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.White
        Me.lblHeading.Location = New System.Drawing.Point(398, 1)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(212, 19)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Sample Status"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadNo
        '
        Me.RadNo.Checked = True
        Me.RadNo.Location = New System.Drawing.Point(13, 392)
        Me.RadNo.Name = "RadNo"
        Me.RadNo.Size = New System.Drawing.Size(43, 20)
        Me.RadNo.TabIndex = 12
        Me.RadNo.TabStop = True
        Me.RadNo.Text = "No"
        Me.RadNo.Visible = False
        '
        'RadFiscalYear
        '
        Me.RadFiscalYear.Location = New System.Drawing.Point(0, 250)
        Me.RadFiscalYear.Name = "RadFiscalYear"
        Me.RadFiscalYear.Size = New System.Drawing.Size(83, 18)
        Me.RadFiscalYear.TabIndex = 14
        Me.RadFiscalYear.Text = "Fiscal Year"
        Me.RadFiscalYear.Visible = False
        '
        'RadYeartoDateCurrent
        '
        Me.RadYeartoDateCurrent.Location = New System.Drawing.Point(73, 250)
        Me.RadYeartoDateCurrent.Name = "RadYeartoDateCurrent"
        Me.RadYeartoDateCurrent.Size = New System.Drawing.Size(85, 15)
        Me.RadYeartoDateCurrent.TabIndex = 13
        Me.RadYeartoDateCurrent.Text = "Year to Date"
        Me.RadYeartoDateCurrent.Visible = False
        '
        'RadWeektoDate
        '
        Me.RadWeektoDate.Location = New System.Drawing.Point(119, 249)
        Me.RadWeektoDate.Name = "RadWeektoDate"
        Me.RadWeektoDate.Size = New System.Drawing.Size(98, 21)
        Me.RadWeektoDate.TabIndex = 12
        Me.RadWeektoDate.Text = "Week to Date"
        Me.RadWeektoDate.Visible = False
        '
        'pnlJobcompleted
        '
        Me.pnlJobcompleted.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlJobcompleted.Controls.Add(Me.Label4)
        Me.pnlJobcompleted.Controls.Add(Me.RadJobCompletedNone)
        Me.pnlJobcompleted.Controls.Add(Me.RadJobCompletedNo)
        Me.pnlJobcompleted.Controls.Add(Me.RadJobCompletedYes)
        Me.pnlJobcompleted.Location = New System.Drawing.Point(-93, 193)
        Me.pnlJobcompleted.Name = "pnlJobcompleted"
        Me.pnlJobcompleted.Size = New System.Drawing.Size(126, 76)
        Me.pnlJobcompleted.TabIndex = 40
        Me.pnlJobcompleted.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Completed Sample"
        '
        'RadJobCompletedNone
        '
        Me.RadJobCompletedNone.Checked = True
        Me.RadJobCompletedNone.Location = New System.Drawing.Point(76, 54)
        Me.RadJobCompletedNone.Name = "RadJobCompletedNone"
        Me.RadJobCompletedNone.Size = New System.Drawing.Size(49, 20)
        Me.RadJobCompletedNone.TabIndex = 2
        Me.RadJobCompletedNone.TabStop = True
        Me.RadJobCompletedNone.Text = "None"
        '
        'RadJobCompletedNo
        '
        Me.RadJobCompletedNo.Location = New System.Drawing.Point(76, 35)
        Me.RadJobCompletedNo.Name = "RadJobCompletedNo"
        Me.RadJobCompletedNo.Size = New System.Drawing.Size(37, 21)
        Me.RadJobCompletedNo.TabIndex = 1
        Me.RadJobCompletedNo.Text = "No"
        '
        'RadJobCompletedYes
        '
        Me.RadJobCompletedYes.Location = New System.Drawing.Point(76, 22)
        Me.RadJobCompletedYes.Name = "RadJobCompletedYes"
        Me.RadJobCompletedYes.Size = New System.Drawing.Size(42, 14)
        Me.RadJobCompletedYes.TabIndex = 0
        Me.RadJobCompletedYes.Text = "Yes"
        '
        'pnlJobasign
        '
        Me.pnlJobasign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlJobasign.Controls.Add(Me.Label3)
        Me.pnlJobasign.Controls.Add(Me.RadJobAssignNone)
        Me.pnlJobasign.Controls.Add(Me.radJobAssignNo)
        Me.pnlJobasign.Controls.Add(Me.RadJobassignYes)
        Me.pnlJobasign.Location = New System.Drawing.Point(-93, 111)
        Me.pnlJobasign.Name = "pnlJobasign"
        Me.pnlJobasign.Size = New System.Drawing.Size(108, 76)
        Me.pnlJobasign.TabIndex = 39
        Me.pnlJobasign.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Delivery Confirm"
        '
        'RadJobAssignNone
        '
        Me.RadJobAssignNone.Checked = True
        Me.RadJobAssignNone.Location = New System.Drawing.Point(57, 54)
        Me.RadJobAssignNone.Name = "RadJobAssignNone"
        Me.RadJobAssignNone.Size = New System.Drawing.Size(49, 20)
        Me.RadJobAssignNone.TabIndex = 2
        Me.RadJobAssignNone.TabStop = True
        Me.RadJobAssignNone.Text = "None"
        '
        'radJobAssignNo
        '
        Me.radJobAssignNo.Location = New System.Drawing.Point(57, 35)
        Me.radJobAssignNo.Name = "radJobAssignNo"
        Me.radJobAssignNo.Size = New System.Drawing.Size(37, 21)
        Me.radJobAssignNo.TabIndex = 1
        Me.radJobAssignNo.Text = "No"
        '
        'RadJobassignYes
        '
        Me.RadJobassignYes.Location = New System.Drawing.Point(57, 22)
        Me.RadJobassignYes.Name = "RadJobassignYes"
        Me.RadJobassignYes.Size = New System.Drawing.Size(42, 14)
        Me.RadJobassignYes.TabIndex = 0
        Me.RadJobassignYes.Text = "Yes"
        '
        'pnlApproved
        '
        Me.pnlApproved.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlApproved.Controls.Add(Me.Label2)
        Me.pnlApproved.Controls.Add(Me.RadApprovedNone)
        Me.pnlApproved.Controls.Add(Me.RadapprovedNo)
        Me.pnlApproved.Controls.Add(Me.RadApprovedYes)
        Me.pnlApproved.Location = New System.Drawing.Point(-90, 30)
        Me.pnlApproved.Name = "pnlApproved"
        Me.pnlApproved.Size = New System.Drawing.Size(103, 75)
        Me.pnlApproved.TabIndex = 38
        Me.pnlApproved.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Request Accepted"
        '
        'RadApprovedNone
        '
        Me.RadApprovedNone.Checked = True
        Me.RadApprovedNone.Location = New System.Drawing.Point(51, 54)
        Me.RadApprovedNone.Name = "RadApprovedNone"
        Me.RadApprovedNone.Size = New System.Drawing.Size(50, 20)
        Me.RadApprovedNone.TabIndex = 2
        Me.RadApprovedNone.TabStop = True
        Me.RadApprovedNone.Text = "None"
        '
        'RadapprovedNo
        '
        Me.RadapprovedNo.Location = New System.Drawing.Point(51, 35)
        Me.RadapprovedNo.Name = "RadapprovedNo"
        Me.RadapprovedNo.Size = New System.Drawing.Size(37, 21)
        Me.RadapprovedNo.TabIndex = 1
        Me.RadapprovedNo.Text = "No"
        '
        'RadApprovedYes
        '
        Me.RadApprovedYes.Location = New System.Drawing.Point(51, 22)
        Me.RadApprovedYes.Name = "RadApprovedYes"
        Me.RadApprovedYes.Size = New System.Drawing.Size(42, 14)
        Me.RadApprovedYes.TabIndex = 0
        Me.RadApprovedYes.Text = "Yes"
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(883, 391)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(105, 3)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(133, 20)
        Me.txtCompany.TabIndex = 146
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(30, 6)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(51, 13)
        Me.LinkLabel2.TabIndex = 145
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Company"
        '
        'PanelGrid
        '
        Me.PanelGrid.Controls.Add(Me.grdDetails)
        Me.PanelGrid.Controls.Add(Me.RadFiscalYear)
        Me.PanelGrid.Controls.Add(Me.RadYeartoDateCurrent)
        Me.PanelGrid.Controls.Add(Me.RadWeektoDate)
        Me.PanelGrid.Location = New System.Drawing.Point(0, 116)
        Me.PanelGrid.Name = "PanelGrid"
        Me.PanelGrid.Size = New System.Drawing.Size(995, 496)
        Me.PanelGrid.TabIndex = 147
        '
        'grdDetails
        '
        Me.grdDetails.DataSource = Nothing
        Me.grdDetails.Location = New System.Drawing.Point(4, 0)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(991, 497)
        Me.grdDetails.TabIndex = 15
        '
        'ButtonExit
        '
        Me.ButtonExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExit.ForeColor = System.Drawing.Color.Navy
        Me.ButtonExit.Location = New System.Drawing.Point(910, 619)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 25)
        Me.ButtonExit.TabIndex = 149
        Me.ButtonExit.Text = "Exit"
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPrint.ForeColor = System.Drawing.Color.Navy
        Me.ButtonPrint.Location = New System.Drawing.Point(823, 619)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(82, 25)
        Me.ButtonPrint.TabIndex = 148
        Me.ButtonPrint.Text = "Print"
        '
        'frmSampDetails
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(993, 650)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.PanelGrid)
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.pnlApproved)
        Me.Controls.Add(Me.pnlJobasign)
        Me.Controls.Add(Me.pnlJobcompleted)
        Me.Controls.Add(Me.RadNo)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.txtCompany)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSampDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sample Status"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelHeader.ResumeLayout(false)
        Me.PanelHeader.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.pnlCommandDetails.ResumeLayout(false)
        Me.Panel2.ResumeLayout(false)
        Me.pnlJobcompleted.ResumeLayout(false)
        Me.pnlJobcompleted.PerformLayout
        Me.pnlJobasign.ResumeLayout(false)
        Me.pnlJobasign.PerformLayout
        Me.pnlApproved.ResumeLayout(false)
        Me.pnlApproved.PerformLayout
        Me.PanelGrid.ResumeLayout(false)
        CType(Me.grdDetails,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
