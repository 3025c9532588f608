Partial Class frmSchedule
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelDet = New System.Windows.Forms.Panel
        Me.GroupBoxFactorywise = New System.Windows.Forms.GroupBox
        Me.RadioButtonFactory = New System.Windows.Forms.RadioButton
        Me.RadioButtonBuyer = New System.Windows.Forms.RadioButton
        Me.CmbMonthAndDay = New System.Windows.Forms.ComboBox
        Me.GrpPrintDtl = New System.Windows.Forms.GroupBox
        Me.BtnGraph = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdClear = New System.Windows.Forms.Button
        Me.GrpCustom = New System.Windows.Forms.GroupBox
        Me.DtpCustomTo = New System.Windows.Forms.DateTimePicker
        Me.DtpCustomFrom = New System.Windows.Forms.DateTimePicker
        Me.GrpPeriod = New System.Windows.Forms.GroupBox
        Me.RadCustom = New System.Windows.Forms.RadioButton
        Me.RadFiscialYear = New System.Windows.Forms.RadioButton
        Me.RadFullYear = New System.Windows.Forms.RadioButton
        Me.Rad2Half = New System.Windows.Forms.RadioButton
        Me.Rad1Half = New System.Windows.Forms.RadioButton
        Me.GrpActProjStatus = New System.Windows.Forms.GroupBox
        Me.RadActProjection = New System.Windows.Forms.RadioButton
        Me.RadProjection = New System.Windows.Forms.RadioButton
        Me.RadActual = New System.Windows.Forms.RadioButton
        Me.PanelOrderStatus = New System.Windows.Forms.Panel
        Me.RadDelivered = New System.Windows.Forms.RadioButton
        Me.RadtoDelivered = New System.Windows.Forms.RadioButton
        Me.RadOrdered = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabelFactory = New System.Windows.Forms.Label
        Me.TxtFactory = New System.Windows.Forms.TextBox
        Me.LLblMerch = New System.Windows.Forms.LinkLabel
        Me.LLblStyle = New System.Windows.Forms.LinkLabel
        Me.TxtStyle = New System.Windows.Forms.TextBox
        Me.TxtMerch = New System.Windows.Forms.TextBox
        Me.TxtBuyer = New System.Windows.Forms.TextBox
        Me.TxtCompany = New System.Windows.Forms.TextBox
        Me.LiLblBuyer = New System.Windows.Forms.LinkLabel
        Me.LiCompanyName = New System.Windows.Forms.LinkLabel
        Me.GrpYear = New System.Windows.Forms.GroupBox
        Me.lblAssortmentYear = New System.Windows.Forms.Label
        Me.dtpAssortYear = New System.Windows.Forms.DateTimePicker
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.lblHeading = New System.Windows.Forms.Label
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.PanelDet.SuspendLayout()
        Me.GroupBoxFactorywise.SuspendLayout()
        Me.GrpPrintDtl.SuspendLayout()
        Me.GrpCustom.SuspendLayout()
        Me.GrpPeriod.SuspendLayout()
        Me.GrpActProjStatus.SuspendLayout()
        Me.PanelOrderStatus.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GrpYear.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelDet
        '
        Me.PanelDet.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelDet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelDet.Controls.Add(Me.GroupBoxFactorywise)
        Me.PanelDet.Controls.Add(Me.CmbMonthAndDay)
        Me.PanelDet.Controls.Add(Me.GrpPrintDtl)
        Me.PanelDet.Controls.Add(Me.GrpCustom)
        Me.PanelDet.Controls.Add(Me.GrpPeriod)
        Me.PanelDet.Controls.Add(Me.GrpActProjStatus)
        Me.PanelDet.Controls.Add(Me.PanelOrderStatus)
        Me.PanelDet.Controls.Add(Me.Panel2)
        Me.PanelDet.Controls.Add(Me.GrpYear)
        Me.PanelDet.Location = New System.Drawing.Point(12, 34)
        Me.PanelDet.Name = "PanelDet"
        Me.PanelDet.Size = New System.Drawing.Size(376, 376)
        Me.PanelDet.TabIndex = 0
        '
        'GroupBoxFactorywise
        '
        Me.GroupBoxFactorywise.Controls.Add(Me.RadioButtonFactory)
        Me.GroupBoxFactorywise.Controls.Add(Me.RadioButtonBuyer)
        Me.GroupBoxFactorywise.Location = New System.Drawing.Point(235, 200)
        Me.GroupBoxFactorywise.Name = "GroupBoxFactorywise"
        Me.GroupBoxFactorywise.Size = New System.Drawing.Size(128, 48)
        Me.GroupBoxFactorywise.TabIndex = 11
        Me.GroupBoxFactorywise.TabStop = False
        '
        'RadioButtonFactory
        '
        Me.RadioButtonFactory.Location = New System.Drawing.Point(8, 28)
        Me.RadioButtonFactory.Name = "RadioButtonFactory"
        Me.RadioButtonFactory.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonFactory.TabIndex = 1
        Me.RadioButtonFactory.Text = "Factory"
        '
        'RadioButtonBuyer
        '
        Me.RadioButtonBuyer.Checked = True
        Me.RadioButtonBuyer.Location = New System.Drawing.Point(8, 9)
        Me.RadioButtonBuyer.Name = "RadioButtonBuyer"
        Me.RadioButtonBuyer.Size = New System.Drawing.Size(56, 16)
        Me.RadioButtonBuyer.TabIndex = 0
        Me.RadioButtonBuyer.TabStop = True
        Me.RadioButtonBuyer.Text = "Buyer "
        '
        'CmbMonthAndDay
        '
        Me.CmbMonthAndDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMonthAndDay.FormattingEnabled = True
        Me.CmbMonthAndDay.Items.AddRange(New Object() {"Month Wise", "Day Wise"})
        Me.CmbMonthAndDay.Location = New System.Drawing.Point(104, 213)
        Me.CmbMonthAndDay.Name = "CmbMonthAndDay"
        Me.CmbMonthAndDay.Size = New System.Drawing.Size(121, 21)
        Me.CmbMonthAndDay.TabIndex = 10
        '
        'GrpPrintDtl
        '
        Me.GrpPrintDtl.Controls.Add(Me.BtnGraph)
        Me.GrpPrintDtl.Controls.Add(Me.CmdExit)
        Me.GrpPrintDtl.Controls.Add(Me.cmdPrint)
        Me.GrpPrintDtl.Controls.Add(Me.cmdClear)
        Me.GrpPrintDtl.Location = New System.Drawing.Point(108, 282)
        Me.GrpPrintDtl.Name = "GrpPrintDtl"
        Me.GrpPrintDtl.Size = New System.Drawing.Size(256, 45)
        Me.GrpPrintDtl.TabIndex = 8
        Me.GrpPrintDtl.TabStop = False
        '
        'BtnGraph
        '
        Me.BtnGraph.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.BtnGraph.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGraph.ForeColor = System.Drawing.Color.Navy
        Me.BtnGraph.Location = New System.Drawing.Point(74, 16)
        Me.BtnGraph.Name = "BtnGraph"
        Me.BtnGraph.Size = New System.Drawing.Size(56, 23)
        Me.BtnGraph.TabIndex = 3
        Me.BtnGraph.Text = "&Graph"
        Me.BtnGraph.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.CmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.ForeColor = System.Drawing.Color.Navy
        Me.CmdExit.Location = New System.Drawing.Point(190, 16)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(56, 22)
        Me.CmdExit.TabIndex = 2
        Me.CmdExit.Text = "&Exit"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.Color.Navy
        Me.cmdPrint.Location = New System.Drawing.Point(16, 16)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(56, 23)
        Me.cmdPrint.TabIndex = 0
        Me.cmdPrint.Text = "&View"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.ForeColor = System.Drawing.Color.Navy
        Me.cmdClear.Location = New System.Drawing.Point(132, 16)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(56, 23)
        Me.cmdClear.TabIndex = 1
        Me.cmdClear.Text = "&Clear"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'GrpCustom
        '
        Me.GrpCustom.Controls.Add(Me.DtpCustomTo)
        Me.GrpCustom.Controls.Add(Me.DtpCustomFrom)
        Me.GrpCustom.Location = New System.Drawing.Point(107, 242)
        Me.GrpCustom.Name = "GrpCustom"
        Me.GrpCustom.Size = New System.Drawing.Size(257, 40)
        Me.GrpCustom.TabIndex = 7
        Me.GrpCustom.TabStop = False
        '
        'DtpCustomTo
        '
        Me.DtpCustomTo.CustomFormat = "dd/MM/yyyy"
        Me.DtpCustomTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpCustomTo.Location = New System.Drawing.Point(123, 14)
        Me.DtpCustomTo.Name = "DtpCustomTo"
        Me.DtpCustomTo.Size = New System.Drawing.Size(128, 20)
        Me.DtpCustomTo.TabIndex = 1
        '
        'DtpCustomFrom
        '
        Me.DtpCustomFrom.CustomFormat = "dd/MM/yyyy"
        Me.DtpCustomFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpCustomFrom.Location = New System.Drawing.Point(8, 14)
        Me.DtpCustomFrom.Name = "DtpCustomFrom"
        Me.DtpCustomFrom.Size = New System.Drawing.Size(104, 20)
        Me.DtpCustomFrom.TabIndex = 0
        '
        'GrpPeriod
        '
        Me.GrpPeriod.Controls.Add(Me.RadCustom)
        Me.GrpPeriod.Controls.Add(Me.RadFiscialYear)
        Me.GrpPeriod.Controls.Add(Me.RadFullYear)
        Me.GrpPeriod.Controls.Add(Me.Rad2Half)
        Me.GrpPeriod.Controls.Add(Me.Rad1Half)
        Me.GrpPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpPeriod.Location = New System.Drawing.Point(8, 206)
        Me.GrpPeriod.Name = "GrpPeriod"
        Me.GrpPeriod.Size = New System.Drawing.Size(92, 124)
        Me.GrpPeriod.TabIndex = 5
        Me.GrpPeriod.TabStop = False
        Me.GrpPeriod.Text = "Period"
        '
        'RadCustom
        '
        Me.RadCustom.Location = New System.Drawing.Point(5, 98)
        Me.RadCustom.Name = "RadCustom"
        Me.RadCustom.Size = New System.Drawing.Size(67, 16)
        Me.RadCustom.TabIndex = 4
        Me.RadCustom.Text = "Custom"
        '
        'RadFiscialYear
        '
        Me.RadFiscialYear.Location = New System.Drawing.Point(5, 77)
        Me.RadFiscialYear.Name = "RadFiscialYear"
        Me.RadFiscialYear.Size = New System.Drawing.Size(79, 16)
        Me.RadFiscialYear.TabIndex = 3
        Me.RadFiscialYear.Text = "Fiscal Year"
        '
        'RadFullYear
        '
        Me.RadFullYear.Location = New System.Drawing.Point(5, 55)
        Me.RadFullYear.Name = "RadFullYear"
        Me.RadFullYear.Size = New System.Drawing.Size(75, 16)
        Me.RadFullYear.TabIndex = 2
        Me.RadFullYear.Text = "Full Year"
        '
        'Rad2Half
        '
        Me.Rad2Half.Location = New System.Drawing.Point(5, 33)
        Me.Rad2Half.Name = "Rad2Half"
        Me.Rad2Half.Size = New System.Drawing.Size(67, 16)
        Me.Rad2Half.TabIndex = 1
        Me.Rad2Half.Text = "2nd Half"
        '
        'Rad1Half
        '
        Me.Rad1Half.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rad1Half.Location = New System.Drawing.Point(5, 12)
        Me.Rad1Half.Name = "Rad1Half"
        Me.Rad1Half.Size = New System.Drawing.Size(64, 16)
        Me.Rad1Half.TabIndex = 0
        Me.Rad1Half.Text = "1st Half"
        '
        'GrpActProjStatus
        '
        Me.GrpActProjStatus.Controls.Add(Me.RadActProjection)
        Me.GrpActProjStatus.Controls.Add(Me.RadProjection)
        Me.GrpActProjStatus.Controls.Add(Me.RadActual)
        Me.GrpActProjStatus.Location = New System.Drawing.Point(350, 206)
        Me.GrpActProjStatus.Name = "GrpActProjStatus"
        Me.GrpActProjStatus.Size = New System.Drawing.Size(14, 36)
        Me.GrpActProjStatus.TabIndex = 4
        Me.GrpActProjStatus.TabStop = False
        Me.GrpActProjStatus.Visible = False
        '
        'RadActProjection
        '
        Me.RadActProjection.Location = New System.Drawing.Point(140, 11)
        Me.RadActProjection.Name = "RadActProjection"
        Me.RadActProjection.Size = New System.Drawing.Size(112, 16)
        Me.RadActProjection.TabIndex = 2
        Me.RadActProjection.Text = "Act Vs Projection"
        '
        'RadProjection
        '
        Me.RadProjection.Location = New System.Drawing.Point(68, 11)
        Me.RadProjection.Name = "RadProjection"
        Me.RadProjection.Size = New System.Drawing.Size(80, 16)
        Me.RadProjection.TabIndex = 1
        Me.RadProjection.Text = "Projection"
        '
        'RadActual
        '
        Me.RadActual.Location = New System.Drawing.Point(8, 11)
        Me.RadActual.Name = "RadActual"
        Me.RadActual.Size = New System.Drawing.Size(56, 16)
        Me.RadActual.TabIndex = 0
        Me.RadActual.Text = "Actual"
        '
        'PanelOrderStatus
        '
        Me.PanelOrderStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelOrderStatus.Controls.Add(Me.RadDelivered)
        Me.PanelOrderStatus.Controls.Add(Me.RadtoDelivered)
        Me.PanelOrderStatus.Controls.Add(Me.RadOrdered)
        Me.PanelOrderStatus.Location = New System.Drawing.Point(91, 148)
        Me.PanelOrderStatus.Name = "PanelOrderStatus"
        Me.PanelOrderStatus.Size = New System.Drawing.Size(274, 48)
        Me.PanelOrderStatus.TabIndex = 3
        '
        'RadDelivered
        '
        Me.RadDelivered.Location = New System.Drawing.Point(193, 13)
        Me.RadDelivered.Name = "RadDelivered"
        Me.RadDelivered.Size = New System.Drawing.Size(72, 16)
        Me.RadDelivered.TabIndex = 2
        Me.RadDelivered.Text = "Delivered"
        '
        'RadtoDelivered
        '
        Me.RadtoDelivered.Location = New System.Drawing.Point(81, 14)
        Me.RadtoDelivered.Name = "RadtoDelivered"
        Me.RadtoDelivered.Size = New System.Drawing.Size(104, 16)
        Me.RadtoDelivered.TabIndex = 1
        Me.RadtoDelivered.Text = "To be Delivered"
        '
        'RadOrdered
        '
        Me.RadOrdered.Location = New System.Drawing.Point(8, 14)
        Me.RadOrdered.Name = "RadOrdered"
        Me.RadOrdered.Size = New System.Drawing.Size(64, 16)
        Me.RadOrdered.TabIndex = 0
        Me.RadOrdered.Text = "Ordered"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabelFactory)
        Me.Panel2.Controls.Add(Me.TxtFactory)
        Me.Panel2.Controls.Add(Me.LLblMerch)
        Me.Panel2.Controls.Add(Me.LLblStyle)
        Me.Panel2.Controls.Add(Me.TxtStyle)
        Me.Panel2.Controls.Add(Me.TxtMerch)
        Me.Panel2.Controls.Add(Me.TxtBuyer)
        Me.Panel2.Controls.Add(Me.TxtCompany)
        Me.Panel2.Controls.Add(Me.LiLblBuyer)
        Me.Panel2.Controls.Add(Me.LiCompanyName)
        Me.Panel2.Location = New System.Drawing.Point(12, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(352, 134)
        Me.Panel2.TabIndex = 0
        '
        'LabelFactory
        '
        Me.LabelFactory.AutoSize = True
        Me.LabelFactory.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFactory.ForeColor = System.Drawing.Color.Blue
        Me.LabelFactory.Location = New System.Drawing.Point(8, 36)
        Me.LabelFactory.Name = "LabelFactory"
        Me.LabelFactory.Size = New System.Drawing.Size(57, 13)
        Me.LabelFactory.TabIndex = 10
        Me.LabelFactory.Text = "Factory"
        '
        'TxtFactory
        '
        Me.TxtFactory.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFactory.Location = New System.Drawing.Point(96, 32)
        Me.TxtFactory.Name = "TxtFactory"
        Me.TxtFactory.Size = New System.Drawing.Size(248, 21)
        Me.TxtFactory.TabIndex = 9
        '
        'LLblMerch
        '
        Me.LLblMerch.AutoSize = True
        Me.LLblMerch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLblMerch.Location = New System.Drawing.Point(8, 85)
        Me.LLblMerch.Name = "LLblMerch"
        Me.LLblMerch.Size = New System.Drawing.Size(83, 13)
        Me.LLblMerch.TabIndex = 7
        Me.LLblMerch.TabStop = True
        Me.LLblMerch.Text = "Merchandiser"
        '
        'LLblStyle
        '
        Me.LLblStyle.AutoSize = True
        Me.LLblStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLblStyle.Location = New System.Drawing.Point(8, 109)
        Me.LLblStyle.Name = "LLblStyle"
        Me.LLblStyle.Size = New System.Drawing.Size(35, 13)
        Me.LLblStyle.TabIndex = 6
        Me.LLblStyle.TabStop = True
        Me.LLblStyle.Text = "Style"
        '
        'TxtStyle
        '
        Me.TxtStyle.Location = New System.Drawing.Point(96, 105)
        Me.TxtStyle.Name = "TxtStyle"
        Me.TxtStyle.Size = New System.Drawing.Size(248, 20)
        Me.TxtStyle.TabIndex = 5
        '
        'TxtMerch
        '
        Me.TxtMerch.Location = New System.Drawing.Point(96, 81)
        Me.TxtMerch.Name = "TxtMerch"
        Me.TxtMerch.Size = New System.Drawing.Size(248, 20)
        Me.TxtMerch.TabIndex = 4
        '
        'TxtBuyer
        '
        Me.TxtBuyer.Location = New System.Drawing.Point(96, 57)
        Me.TxtBuyer.Name = "TxtBuyer"
        Me.TxtBuyer.Size = New System.Drawing.Size(248, 20)
        Me.TxtBuyer.TabIndex = 3
        '
        'TxtCompany
        '
        Me.TxtCompany.Location = New System.Drawing.Point(96, 8)
        Me.TxtCompany.Name = "TxtCompany"
        Me.TxtCompany.Size = New System.Drawing.Size(248, 20)
        Me.TxtCompany.TabIndex = 2
        '
        'LiLblBuyer
        '
        Me.LiLblBuyer.AutoSize = True
        Me.LiLblBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiLblBuyer.Location = New System.Drawing.Point(8, 61)
        Me.LiLblBuyer.Name = "LiLblBuyer"
        Me.LiLblBuyer.Size = New System.Drawing.Size(43, 13)
        Me.LiLblBuyer.TabIndex = 1
        Me.LiLblBuyer.TabStop = True
        Me.LiLblBuyer.Text = "Buyer "
        '
        'LiCompanyName
        '
        Me.LiCompanyName.AutoSize = True
        Me.LiCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiCompanyName.Location = New System.Drawing.Point(8, 10)
        Me.LiCompanyName.Name = "LiCompanyName"
        Me.LiCompanyName.Size = New System.Drawing.Size(62, 13)
        Me.LiCompanyName.TabIndex = 0
        Me.LiCompanyName.TabStop = True
        Me.LiCompanyName.Text = "Company "
        '
        'GrpYear
        '
        Me.GrpYear.Controls.Add(Me.lblAssortmentYear)
        Me.GrpYear.Controls.Add(Me.dtpAssortYear)
        Me.GrpYear.Location = New System.Drawing.Point(8, 145)
        Me.GrpYear.Name = "GrpYear"
        Me.GrpYear.Size = New System.Drawing.Size(80, 56)
        Me.GrpYear.TabIndex = 9
        Me.GrpYear.TabStop = False
        '
        'lblAssortmentYear
        '
        Me.lblAssortmentYear.AutoSize = True
        Me.lblAssortmentYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssortmentYear.Location = New System.Drawing.Point(13, 10)
        Me.lblAssortmentYear.Name = "lblAssortmentYear"
        Me.lblAssortmentYear.Size = New System.Drawing.Size(61, 13)
        Me.lblAssortmentYear.TabIndex = 1
        Me.lblAssortmentYear.Text = "Ass. Year"
        '
        'dtpAssortYear
        '
        Me.dtpAssortYear.CustomFormat = "yyyy"
        Me.dtpAssortYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpAssortYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAssortYear.Location = New System.Drawing.Point(10, 29)
        Me.dtpAssortYear.Name = "dtpAssortYear"
        Me.dtpAssortYear.Size = New System.Drawing.Size(60, 20)
        Me.dtpAssortYear.TabIndex = 2
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.pnlTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTop.Controls.Add(Me.lblHeading)
        Me.pnlTop.ForeColor = System.Drawing.Color.White
        Me.pnlTop.Location = New System.Drawing.Point(12, 12)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(376, 24)
        Me.pnlTop.TabIndex = 1
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.Navy
        Me.lblHeading.Location = New System.Drawing.Point(13, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(360, 16)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Delivery Schedule"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(607, 486)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'frmSchedule
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(400, 442)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.PanelDet)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmSchedule"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delivery Schedule"
        Me.PanelDet.ResumeLayout(False)
        Me.GroupBoxFactorywise.ResumeLayout(False)
        Me.GrpPrintDtl.ResumeLayout(False)
        Me.GrpCustom.ResumeLayout(False)
        Me.GrpPeriod.ResumeLayout(False)
        Me.GrpActProjStatus.ResumeLayout(False)
        Me.PanelOrderStatus.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GrpYear.ResumeLayout(False)
        Me.GrpYear.PerformLayout()
        Me.pnlTop.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
