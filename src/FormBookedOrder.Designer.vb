Partial Class FormBookedOrder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblReport = New System.Windows.Forms.Label
        Me.Groupbox = New System.Windows.Forms.GroupBox
        Me.lblMerch = New System.Windows.Forms.Label
        Me.txtMerch = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.rbtnClosedNo = New System.Windows.Forms.RadioButton
        Me.rbtnClosedYes = New System.Windows.Forms.RadioButton
        Me.lblClosed = New System.Windows.Forms.Label
        Me.CheckBoxWithOpenning = New System.Windows.Forms.CheckBox
        Me.LabelAsOnDate = New System.Windows.Forms.Label
        Me.butShow = New System.Windows.Forms.Button
        Me.ComboBoxFormat = New System.Windows.Forms.ComboBox
        Me.GroupBoxWith = New System.Windows.Forms.GroupBox
        Me.CheckBoxWithBalanceQty = New System.Windows.Forms.CheckBox
        Me.CheckBoxWithShipQty = New System.Windows.Forms.CheckBox
        Me.CheckBoxWithFabric = New System.Windows.Forms.CheckBox
        Me.CheckBoxWithFactory = New System.Windows.Forms.CheckBox
        Me.CheckBoxWithImage = New System.Windows.Forms.CheckBox
        Me.lblDivision = New System.Windows.Forms.Label
        Me.txtDivision = New System.Windows.Forms.TextBox
        Me.butexit = New System.Windows.Forms.Button
        Me.butClear = New System.Windows.Forms.Button
        Me.chkStyle = New System.Windows.Forms.CheckBox
        Me.chkDateFilter = New System.Windows.Forms.CheckBox
        Me.cboShipType = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.dtShipTo = New System.Windows.Forms.DateTimePicker
        Me.dtShipFrom = New System.Windows.Forms.DateTimePicker
        Me.Label20 = New System.Windows.Forms.Label
        Me.cboShipMode = New System.Windows.Forms.ComboBox
        Me.cmbgartype = New System.Windows.Forms.ComboBox
        Me.lblgrmtype = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtIPONO = New System.Windows.Forms.TextBox
        Me.txtOrdNo = New System.Windows.Forms.TextBox
        Me.lblOrdNo = New System.Windows.Forms.Label
        Me.lblIPONO = New System.Windows.Forms.Label
        Me.lblCountry = New System.Windows.Forms.Label
        Me.txtCurrency = New System.Windows.Forms.TextBox
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.lblGarment = New System.Windows.Forms.Label
        Me.lblStyle = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.lblSeason = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.txtBGroup = New System.Windows.Forms.TextBox
        Me.lblBuyerGroup = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblCompany = New System.Windows.Forms.Label
        Me.btnColumn = New System.Windows.Forms.Button
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Groupbox.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBoxWith.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblReport)
        Me.Panel1.Controls.Add(Me.Groupbox)
        Me.Panel1.Location = New System.Drawing.Point(9, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(380, 471)
        Me.Panel1.TabIndex = 147
        '
        'lblReport
        '
        Me.lblReport.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReport.ForeColor = System.Drawing.Color.Navy
        Me.lblReport.Location = New System.Drawing.Point(18, 3)
        Me.lblReport.Name = "lblReport"
        Me.lblReport.Size = New System.Drawing.Size(328, 23)
        Me.lblReport.TabIndex = 60
        Me.lblReport.Text = "Title"
        Me.lblReport.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Groupbox
        '
        Me.Groupbox.Controls.Add(Me.lblMerch)
        Me.Groupbox.Controls.Add(Me.txtMerch)
        Me.Groupbox.Controls.Add(Me.Panel5)
        Me.Groupbox.Controls.Add(Me.CheckBoxWithOpenning)
        Me.Groupbox.Controls.Add(Me.LabelAsOnDate)
        Me.Groupbox.Controls.Add(Me.butShow)
        Me.Groupbox.Controls.Add(Me.ComboBoxFormat)
        Me.Groupbox.Controls.Add(Me.GroupBoxWith)
        Me.Groupbox.Controls.Add(Me.CheckBoxWithImage)
        Me.Groupbox.Controls.Add(Me.lblDivision)
        Me.Groupbox.Controls.Add(Me.txtDivision)
        Me.Groupbox.Controls.Add(Me.butexit)
        Me.Groupbox.Controls.Add(Me.butClear)
        Me.Groupbox.Controls.Add(Me.chkStyle)
        Me.Groupbox.Controls.Add(Me.chkDateFilter)
        Me.Groupbox.Controls.Add(Me.cboShipType)
        Me.Groupbox.Controls.Add(Me.Label19)
        Me.Groupbox.Controls.Add(Me.dtShipTo)
        Me.Groupbox.Controls.Add(Me.dtShipFrom)
        Me.Groupbox.Controls.Add(Me.Label20)
        Me.Groupbox.Controls.Add(Me.cboShipMode)
        Me.Groupbox.Controls.Add(Me.cmbgartype)
        Me.Groupbox.Controls.Add(Me.lblgrmtype)
        Me.Groupbox.Controls.Add(Me.Label18)
        Me.Groupbox.Controls.Add(Me.txtIPONO)
        Me.Groupbox.Controls.Add(Me.txtOrdNo)
        Me.Groupbox.Controls.Add(Me.lblOrdNo)
        Me.Groupbox.Controls.Add(Me.lblIPONO)
        Me.Groupbox.Controls.Add(Me.lblCountry)
        Me.Groupbox.Controls.Add(Me.txtCurrency)
        Me.Groupbox.Controls.Add(Me.txtCountry)
        Me.Groupbox.Controls.Add(Me.lblCurrency)
        Me.Groupbox.Controls.Add(Me.txtGarment)
        Me.Groupbox.Controls.Add(Me.lblGarment)
        Me.Groupbox.Controls.Add(Me.lblStyle)
        Me.Groupbox.Controls.Add(Me.txtStyle)
        Me.Groupbox.Controls.Add(Me.cboType)
        Me.Groupbox.Controls.Add(Me.Label8)
        Me.Groupbox.Controls.Add(Me.txtSeason)
        Me.Groupbox.Controls.Add(Me.lblSeason)
        Me.Groupbox.Controls.Add(Me.txtBuyer)
        Me.Groupbox.Controls.Add(Me.lblBuyer)
        Me.Groupbox.Controls.Add(Me.txtBGroup)
        Me.Groupbox.Controls.Add(Me.lblBuyerGroup)
        Me.Groupbox.Controls.Add(Me.txtCompany)
        Me.Groupbox.Controls.Add(Me.lblCompany)
        Me.Groupbox.Controls.Add(Me.btnColumn)
        Me.Groupbox.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Groupbox.ForeColor = System.Drawing.Color.Green
        Me.Groupbox.Location = New System.Drawing.Point(10, 31)
        Me.Groupbox.Name = "Groupbox"
        Me.Groupbox.Size = New System.Drawing.Size(359, 429)
        Me.Groupbox.TabIndex = 59
        Me.Groupbox.TabStop = False
        '
        'lblMerch
        '
        Me.lblMerch.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMerch.ForeColor = System.Drawing.Color.Navy
        Me.lblMerch.Location = New System.Drawing.Point(8, 82)
        Me.lblMerch.Name = "lblMerch"
        Me.lblMerch.Size = New System.Drawing.Size(95, 20)
        Me.lblMerch.TabIndex = 153
        Me.lblMerch.Text = "Merchandiser"
        Me.lblMerch.Visible = False
        '
        'txtMerch
        '
        Me.txtMerch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMerch.Location = New System.Drawing.Point(106, 82)
        Me.txtMerch.Name = "txtMerch"
        Me.txtMerch.Size = New System.Drawing.Size(230, 20)
        Me.txtMerch.TabIndex = 152
        Me.txtMerch.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.RadioButton1)
        Me.Panel5.Controls.Add(Me.rbtnClosedNo)
        Me.Panel5.Controls.Add(Me.rbtnClosedYes)
        Me.Panel5.Controls.Add(Me.lblClosed)
        Me.Panel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel5.Location = New System.Drawing.Point(5, 308)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(335, 24)
        Me.Panel5.TabIndex = 128
        '
        'RadioButton1
        '
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.RadioButton1.Location = New System.Drawing.Point(260, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(53, 16)
        Me.RadioButton1.TabIndex = 3
        Me.RadioButton1.Text = "Both"
        '
        'rbtnClosedNo
        '
        Me.rbtnClosedNo.Checked = True
        Me.rbtnClosedNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbtnClosedNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.rbtnClosedNo.Location = New System.Drawing.Point(196, 3)
        Me.rbtnClosedNo.Name = "rbtnClosedNo"
        Me.rbtnClosedNo.Size = New System.Drawing.Size(43, 16)
        Me.rbtnClosedNo.TabIndex = 2
        Me.rbtnClosedNo.TabStop = True
        Me.rbtnClosedNo.Text = "No"
        '
        'rbtnClosedYes
        '
        Me.rbtnClosedYes.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbtnClosedYes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.rbtnClosedYes.Location = New System.Drawing.Point(129, 3)
        Me.rbtnClosedYes.Name = "rbtnClosedYes"
        Me.rbtnClosedYes.Size = New System.Drawing.Size(48, 16)
        Me.rbtnClosedYes.TabIndex = 1
        Me.rbtnClosedYes.Text = "Yes"
        '
        'lblClosed
        '
        Me.lblClosed.AutoSize = True
        Me.lblClosed.ForeColor = System.Drawing.Color.Navy
        Me.lblClosed.Location = New System.Drawing.Point(6, 5)
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Size = New System.Drawing.Size(58, 13)
        Me.lblClosed.TabIndex = 0
        Me.lblClosed.Text = "Closed :"
        '
        'CheckBoxWithOpenning
        '
        Me.CheckBoxWithOpenning.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBoxWithOpenning.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithOpenning.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxWithOpenning.Location = New System.Drawing.Point(204, 311)
        Me.CheckBoxWithOpenning.Name = "CheckBoxWithOpenning"
        Me.CheckBoxWithOpenning.Size = New System.Drawing.Size(148, 18)
        Me.CheckBoxWithOpenning.TabIndex = 151
        Me.CheckBoxWithOpenning.Text = "With Openning Bal."
        Me.CheckBoxWithOpenning.Visible = False
        '
        'LabelAsOnDate
        '
        Me.LabelAsOnDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelAsOnDate.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAsOnDate.ForeColor = System.Drawing.Color.Navy
        Me.LabelAsOnDate.Location = New System.Drawing.Point(5, 280)
        Me.LabelAsOnDate.Name = "LabelAsOnDate"
        Me.LabelAsOnDate.Size = New System.Drawing.Size(90, 24)
        Me.LabelAsOnDate.TabIndex = 150
        Me.LabelAsOnDate.Text = "As On Date"
        Me.LabelAsOnDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelAsOnDate.Visible = False
        '
        'butShow
        '
        Me.butShow.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.butShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.butShow.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butShow.ForeColor = System.Drawing.Color.Black
        Me.butShow.Location = New System.Drawing.Point(110, 371)
        Me.butShow.Name = "butShow"
        Me.butShow.Size = New System.Drawing.Size(75, 41)
        Me.butShow.TabIndex = 131
        Me.butShow.Text = "&Report"
        Me.butShow.UseVisualStyleBackColor = False
        '
        'ComboBoxFormat
        '
        Me.ComboBoxFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFormat.Items.AddRange(New Object() {"Format 1", "Format 2"})
        Me.ComboBoxFormat.Location = New System.Drawing.Point(4, 391)
        Me.ComboBoxFormat.Name = "ComboBoxFormat"
        Me.ComboBoxFormat.Size = New System.Drawing.Size(99, 21)
        Me.ComboBoxFormat.TabIndex = 149
        Me.ComboBoxFormat.Visible = False
        '
        'GroupBoxWith
        '
        Me.GroupBoxWith.Controls.Add(Me.CheckBoxWithBalanceQty)
        Me.GroupBoxWith.Controls.Add(Me.CheckBoxWithShipQty)
        Me.GroupBoxWith.Controls.Add(Me.CheckBoxWithFabric)
        Me.GroupBoxWith.Controls.Add(Me.CheckBoxWithFactory)
        Me.GroupBoxWith.Location = New System.Drawing.Point(5, 332)
        Me.GroupBoxWith.Name = "GroupBoxWith"
        Me.GroupBoxWith.Size = New System.Drawing.Size(341, 35)
        Me.GroupBoxWith.TabIndex = 148
        Me.GroupBoxWith.TabStop = False
        Me.GroupBoxWith.Text = "With"
        '
        'CheckBoxWithBalanceQty
        '
        Me.CheckBoxWithBalanceQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBoxWithBalanceQty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithBalanceQty.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxWithBalanceQty.Location = New System.Drawing.Point(235, 13)
        Me.CheckBoxWithBalanceQty.Name = "CheckBoxWithBalanceQty"
        Me.CheckBoxWithBalanceQty.Size = New System.Drawing.Size(102, 18)
        Me.CheckBoxWithBalanceQty.TabIndex = 149
        Me.CheckBoxWithBalanceQty.Text = "Balance Qty"
        '
        'CheckBoxWithShipQty
        '
        Me.CheckBoxWithShipQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBoxWithShipQty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithShipQty.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxWithShipQty.Location = New System.Drawing.Point(153, 13)
        Me.CheckBoxWithShipQty.Name = "CheckBoxWithShipQty"
        Me.CheckBoxWithShipQty.Size = New System.Drawing.Size(78, 18)
        Me.CheckBoxWithShipQty.TabIndex = 148
        Me.CheckBoxWithShipQty.Text = "Ship Qty"
        '
        'CheckBoxWithFabric
        '
        Me.CheckBoxWithFabric.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBoxWithFabric.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithFabric.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxWithFabric.Location = New System.Drawing.Point(83, 13)
        Me.CheckBoxWithFabric.Name = "CheckBoxWithFabric"
        Me.CheckBoxWithFabric.Size = New System.Drawing.Size(78, 18)
        Me.CheckBoxWithFabric.TabIndex = 147
        Me.CheckBoxWithFabric.Text = "Fabric"
        '
        'CheckBoxWithFactory
        '
        Me.CheckBoxWithFactory.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBoxWithFactory.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithFactory.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxWithFactory.Location = New System.Drawing.Point(7, 13)
        Me.CheckBoxWithFactory.Name = "CheckBoxWithFactory"
        Me.CheckBoxWithFactory.Size = New System.Drawing.Size(78, 18)
        Me.CheckBoxWithFactory.TabIndex = 146
        Me.CheckBoxWithFactory.Text = "Factory"
        '
        'CheckBoxWithImage
        '
        Me.CheckBoxWithImage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBoxWithImage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithImage.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxWithImage.Location = New System.Drawing.Point(6, 370)
        Me.CheckBoxWithImage.Name = "CheckBoxWithImage"
        Me.CheckBoxWithImage.Size = New System.Drawing.Size(106, 22)
        Me.CheckBoxWithImage.TabIndex = 143
        Me.CheckBoxWithImage.Text = "With Image"
        Me.CheckBoxWithImage.Visible = False
        '
        'lblDivision
        '
        Me.lblDivision.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDivision.ForeColor = System.Drawing.Color.Navy
        Me.lblDivision.Location = New System.Drawing.Point(7, 152)
        Me.lblDivision.Name = "lblDivision"
        Me.lblDivision.Size = New System.Drawing.Size(64, 20)
        Me.lblDivision.TabIndex = 139
        Me.lblDivision.Text = "Division"
        '
        'txtDivision
        '
        Me.txtDivision.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDivision.Location = New System.Drawing.Point(107, 152)
        Me.txtDivision.Name = "txtDivision"
        Me.txtDivision.Size = New System.Drawing.Size(229, 20)
        Me.txtDivision.TabIndex = 138
        '
        'butexit
        '
        Me.butexit.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.butexit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.butexit.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butexit.ForeColor = System.Drawing.Color.Black
        Me.butexit.Location = New System.Drawing.Point(264, 371)
        Me.butexit.Name = "butexit"
        Me.butexit.Size = New System.Drawing.Size(75, 41)
        Me.butexit.TabIndex = 133
        Me.butexit.Text = "E&xit"
        Me.butexit.UseVisualStyleBackColor = False
        '
        'butClear
        '
        Me.butClear.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.butClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.butClear.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClear.ForeColor = System.Drawing.Color.Black
        Me.butClear.Location = New System.Drawing.Point(187, 371)
        Me.butClear.Name = "butClear"
        Me.butClear.Size = New System.Drawing.Size(75, 41)
        Me.butClear.TabIndex = 130
        Me.butClear.Text = "C&lear"
        Me.butClear.UseVisualStyleBackColor = False
        '
        'chkStyle
        '
        Me.chkStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.chkStyle.Location = New System.Drawing.Point(11, 433)
        Me.chkStyle.Name = "chkStyle"
        Me.chkStyle.Size = New System.Drawing.Size(72, 16)
        Me.chkStyle.TabIndex = 135
        Me.chkStyle.Text = "Style"
        Me.chkStyle.Visible = False
        '
        'chkDateFilter
        '
        Me.chkDateFilter.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkDateFilter.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDateFilter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkDateFilter.Location = New System.Drawing.Point(5, 282)
        Me.chkDateFilter.Name = "chkDateFilter"
        Me.chkDateFilter.Size = New System.Drawing.Size(11, 16)
        Me.chkDateFilter.TabIndex = 122
        '
        'cboShipType
        '
        Me.cboShipType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShipType.Items.AddRange(New Object() {"ShipDt", "DelDt"})
        Me.cboShipType.Location = New System.Drawing.Point(18, 279)
        Me.cboShipType.Name = "cboShipType"
        Me.cboShipType.Size = New System.Drawing.Size(72, 21)
        Me.cboShipType.TabIndex = 121
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(93, 285)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 18)
        Me.Label19.TabIndex = 118
        Me.Label19.Text = "From"
        '
        'dtShipTo
        '
        Me.dtShipTo.CalendarFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtShipTo.CustomFormat = "dd/mm/yyyy"
        Me.dtShipTo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtShipTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtShipTo.Location = New System.Drawing.Point(248, 282)
        Me.dtShipTo.Name = "dtShipTo"
        Me.dtShipTo.Size = New System.Drawing.Size(92, 21)
        Me.dtShipTo.TabIndex = 120
        Me.dtShipTo.Value = New Date(2005, 6, 3, 0, 0, 0, 0)
        '
        'dtShipFrom
        '
        Me.dtShipFrom.CustomFormat = "dd/mm/yyyy"
        Me.dtShipFrom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtShipFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtShipFrom.Location = New System.Drawing.Point(135, 282)
        Me.dtShipFrom.Name = "dtShipFrom"
        Me.dtShipFrom.Size = New System.Drawing.Size(92, 21)
        Me.dtShipFrom.TabIndex = 119
        Me.dtShipFrom.Value = New Date(2005, 6, 3, 0, 0, 0, 0)
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(227, 287)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(23, 13)
        Me.Label20.TabIndex = 117
        Me.Label20.Text = "To"
        '
        'cboShipMode
        '
        Me.cboShipMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShipMode.Items.AddRange(New Object() {"All", "Sea", "Sea/Air", "Air", "Air/Sea", "Other"})
        Me.cboShipMode.Location = New System.Drawing.Point(258, 254)
        Me.cboShipMode.Name = "cboShipMode"
        Me.cboShipMode.Size = New System.Drawing.Size(80, 21)
        Me.cboShipMode.TabIndex = 114
        '
        'cmbgartype
        '
        Me.cmbgartype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbgartype.Items.AddRange(New Object() {"All", "Woven", "Knitted", "Leather", "Others"})
        Me.cmbgartype.Location = New System.Drawing.Point(107, 251)
        Me.cmbgartype.Name = "cmbgartype"
        Me.cmbgartype.Size = New System.Drawing.Size(78, 21)
        Me.cmbgartype.TabIndex = 116
        '
        'lblgrmtype
        '
        Me.lblgrmtype.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgrmtype.ForeColor = System.Drawing.Color.Navy
        Me.lblgrmtype.Location = New System.Drawing.Point(7, 254)
        Me.lblgrmtype.Name = "lblgrmtype"
        Me.lblgrmtype.Size = New System.Drawing.Size(99, 20)
        Me.lblgrmtype.TabIndex = 115
        Me.lblgrmtype.Text = "Garment Type"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(186, 258)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(73, 15)
        Me.Label18.TabIndex = 113
        Me.Label18.Text = "Ship Mode"
        '
        'txtIPONO
        '
        Me.txtIPONO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIPONO.Location = New System.Drawing.Point(107, 227)
        Me.txtIPONO.Name = "txtIPONO"
        Me.txtIPONO.Size = New System.Drawing.Size(78, 20)
        Me.txtIPONO.TabIndex = 112
        '
        'txtOrdNo
        '
        Me.txtOrdNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdNo.Location = New System.Drawing.Point(258, 230)
        Me.txtOrdNo.Name = "txtOrdNo"
        Me.txtOrdNo.Size = New System.Drawing.Size(80, 20)
        Me.txtOrdNo.TabIndex = 111
        '
        'lblOrdNo
        '
        Me.lblOrdNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdNo.ForeColor = System.Drawing.Color.Navy
        Me.lblOrdNo.Location = New System.Drawing.Point(186, 232)
        Me.lblOrdNo.Name = "lblOrdNo"
        Me.lblOrdNo.Size = New System.Drawing.Size(52, 15)
        Me.lblOrdNo.TabIndex = 110
        Me.lblOrdNo.Text = "OrdNo"
        '
        'lblIPONO
        '
        Me.lblIPONO.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPONO.ForeColor = System.Drawing.Color.Navy
        Me.lblIPONO.Location = New System.Drawing.Point(7, 227)
        Me.lblIPONO.Name = "lblIPONO"
        Me.lblIPONO.Size = New System.Drawing.Size(64, 20)
        Me.lblIPONO.TabIndex = 109
        Me.lblIPONO.Text = "IPO NO"
        '
        'lblCountry
        '
        Me.lblCountry.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.ForeColor = System.Drawing.Color.Navy
        Me.lblCountry.Location = New System.Drawing.Point(7, 202)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(72, 20)
        Me.lblCountry.TabIndex = 105
        Me.lblCountry.Text = "Country"
        '
        'txtCurrency
        '
        Me.txtCurrency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrency.Location = New System.Drawing.Point(258, 202)
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(80, 20)
        Me.txtCurrency.TabIndex = 108
        '
        'txtCountry
        '
        Me.txtCountry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCountry.Location = New System.Drawing.Point(107, 202)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(78, 20)
        Me.txtCountry.TabIndex = 107
        '
        'lblCurrency
        '
        Me.lblCurrency.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrency.ForeColor = System.Drawing.Color.Navy
        Me.lblCurrency.Location = New System.Drawing.Point(186, 204)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(69, 17)
        Me.lblCurrency.TabIndex = 106
        Me.lblCurrency.Text = "Currency"
        '
        'txtGarment
        '
        Me.txtGarment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarment.Location = New System.Drawing.Point(107, 177)
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.Size = New System.Drawing.Size(230, 20)
        Me.txtGarment.TabIndex = 104
        '
        'lblGarment
        '
        Me.lblGarment.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGarment.ForeColor = System.Drawing.Color.Navy
        Me.lblGarment.Location = New System.Drawing.Point(7, 177)
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.Size = New System.Drawing.Size(64, 20)
        Me.lblGarment.TabIndex = 103
        Me.lblGarment.Text = "Garment"
        '
        'lblStyle
        '
        Me.lblStyle.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStyle.ForeColor = System.Drawing.Color.Navy
        Me.lblStyle.Location = New System.Drawing.Point(7, 128)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(64, 20)
        Me.lblStyle.TabIndex = 101
        Me.lblStyle.Text = "Style"
        '
        'txtStyle
        '
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Location = New System.Drawing.Point(107, 128)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(229, 20)
        Me.txtStyle.TabIndex = 100
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Items.AddRange(New Object() {"Bulk", "Sample", "Job Order"})
        Me.cboType.Location = New System.Drawing.Point(258, 106)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(78, 21)
        Me.cboType.TabIndex = 99
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(213, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 20)
        Me.Label8.TabIndex = 98
        Me.Label8.Text = "Type"
        '
        'txtSeason
        '
        Me.txtSeason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeason.Location = New System.Drawing.Point(107, 106)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(102, 20)
        Me.txtSeason.TabIndex = 97
        '
        'lblSeason
        '
        Me.lblSeason.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeason.ForeColor = System.Drawing.Color.Navy
        Me.lblSeason.Location = New System.Drawing.Point(7, 106)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(56, 20)
        Me.lblSeason.TabIndex = 96
        Me.lblSeason.Text = "Season"
        '
        'txtBuyer
        '
        Me.txtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyer.Location = New System.Drawing.Point(106, 60)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(230, 20)
        Me.txtBuyer.TabIndex = 95
        '
        'lblBuyer
        '
        Me.lblBuyer.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.Navy
        Me.lblBuyer.Location = New System.Drawing.Point(7, 60)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(48, 20)
        Me.lblBuyer.TabIndex = 94
        Me.lblBuyer.Text = "Buyer"
        '
        'txtBGroup
        '
        Me.txtBGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBGroup.Location = New System.Drawing.Point(107, 37)
        Me.txtBGroup.Name = "txtBGroup"
        Me.txtBGroup.Size = New System.Drawing.Size(230, 20)
        Me.txtBGroup.TabIndex = 93
        '
        'lblBuyerGroup
        '
        Me.lblBuyerGroup.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyerGroup.ForeColor = System.Drawing.Color.Navy
        Me.lblBuyerGroup.Location = New System.Drawing.Point(7, 37)
        Me.lblBuyerGroup.Name = "lblBuyerGroup"
        Me.lblBuyerGroup.Size = New System.Drawing.Size(88, 20)
        Me.lblBuyerGroup.TabIndex = 92
        Me.lblBuyerGroup.Text = "Buyer Group"
        '
        'txtCompany
        '
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(107, 13)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(230, 20)
        Me.txtCompany.TabIndex = 16
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Navy
        Me.lblCompany.Location = New System.Drawing.Point(7, 13)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(72, 20)
        Me.lblCompany.TabIndex = 15
        Me.lblCompany.Text = "Company"
        '
        'btnColumn
        '
        Me.btnColumn.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnColumn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnColumn.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColumn.ForeColor = System.Drawing.Color.White
        Me.btnColumn.Location = New System.Drawing.Point(7, 434)
        Me.btnColumn.Name = "btnColumn"
        Me.btnColumn.Size = New System.Drawing.Size(342, 24)
        Me.btnColumn.TabIndex = 134
        Me.btnColumn.Text = "Customize Title"
        Me.btnColumn.UseVisualStyleBackColor = False
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(266, 6)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 148
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'FormBookedOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(398, 504)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBookedOrder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Booked Order"
        Me.Panel1.ResumeLayout(False)
        Me.Groupbox.ResumeLayout(False)
        Me.Groupbox.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBoxWith.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
