Partial Class FormSupplierPI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSupplierPI))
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
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.AxfpSpread2 = New AxFPUSpreadADO.AxfpSpread
        Me.LabelPINO = New System.Windows.Forms.Label
        Me.LabelPIDate = New System.Windows.Forms.Label
        Me.TextBoxPINo = New System.Windows.Forms.TextBox
        Me.DtpPIDate = New System.Windows.Forms.DateTimePicker
        Me.TextBoxSupplyTo = New System.Windows.Forms.TextBox
        Me.LabelSupplyTo = New System.Windows.Forms.Label
        Me.lblVendor_ = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBoxOrderDetails = New System.Windows.Forms.GroupBox
        Me.ButtonInsert = New System.Windows.Forms.Button
        Me.ButtonLoad = New System.Windows.Forms.Button
        Me.CheckBoxshipdate = New System.Windows.Forms.CheckBox
        Me.DtpShipDateTo = New System.Windows.Forms.DateTimePicker
        Me.LabelToDate = New System.Windows.Forms.Label
        Me.DtpShipDateFrom = New System.Windows.Forms.DateTimePicker
        Me.LabelShipDate = New System.Windows.Forms.Label
        Me.TextBoxOrderNo = New System.Windows.Forms.TextBox
        Me.LabelOrderNo = New System.Windows.Forms.Label
        Me.TextBoxStyle = New System.Windows.Forms.TextBox
        Me.LabelStyle = New System.Windows.Forms.Label
        Me.TextBoxBuyer = New System.Windows.Forms.TextBox
        Me.LabelBuyer = New System.Windows.Forms.Label
        Me.TextBoxARTNo = New System.Windows.Forms.TextBox
        Me.LabelArtNo = New System.Windows.Forms.Label
        Me.TxtSearchBuyer = New System.Windows.Forms.TextBox
        Me.TextBoxSearchOrderNo = New System.Windows.Forms.TextBox
        Me.TextBoxSearchIPONo = New System.Windows.Forms.TextBox
        Me.LabelSearch = New System.Windows.Forms.Label
        Me.SpreadOrderDetail = New AxFPSpreadADO.AxfpSpread
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxSupplier = New System.Windows.Forms.TextBox
        Me.LabelSupplier = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxProduct = New System.Windows.Forms.TextBox
        Me.LabelProduct = New System.Windows.Forms.Label
        Me.LabelRatePerPcs = New System.Windows.Forms.Label
        Me.TextBoxRatePerPcs = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelCurrency = New System.Windows.Forms.Label
        Me.DtpDeliveryDate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxPaymentTerms = New System.Windows.Forms.TextBox
        Me.LabelPaymentTerms = New System.Windows.Forms.Label
        Me.DtpDueDate = New System.Windows.Forms.DateTimePicker
        Me.LabelDueDate = New System.Windows.Forms.Label
        Me.GroupBoxDetail = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TxtTotalPOQty = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBoxTotalAmount = New System.Windows.Forms.TextBox
        Me.LabelTotalAMount = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.SpreadDetail = New AxFPSpreadADO.AxfpSpread
        Me.AxfpSpread3 = New AxFPSpreadADO.AxfpSpread
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox
        Me.LabelRemarks = New System.Windows.Forms.Label
        Me.TextBoxSupplierPINo = New System.Windows.Forms.TextBox
        Me.LabelSupplierPINo = New System.Windows.Forms.Label
        Me.DTPSupPIDate = New System.Windows.Forms.DateTimePicker
        Me.LblSupplierPIDate = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBoxTotalRate = New System.Windows.Forms.TextBox
        Me.LabelRate = New System.Windows.Forms.Label
        Me.TextBoxConvertRate = New System.Windows.Forms.TextBox
        Me.LblConvertRate = New System.Windows.Forms.Label
        Me.CmbCurrency = New System.Windows.Forms.ComboBox
        Me.ButtonApplyRate = New System.Windows.Forms.Button
        Me.TextBoxBillAmount = New System.Windows.Forms.TextBox
        Me.LabelBillAmount = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        CType(Me.AxfpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxOrderDetails.SuspendLayout()
        CType(Me.SpreadOrderDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDetail.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.SpreadDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Cursor = System.Windows.Forms.Cursors.Default
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(953, 42)
        Me.tbrGeneral.TabIndex = 19
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Edit An Existing Record"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete An Existing Record"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = False
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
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
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Exit"
        Me.ToolBarButton8.ToolTipText = "Close Current Working Form"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search A Record"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.ForeColor = System.Drawing.Color.White
        Me.Panel2.Location = New System.Drawing.Point(-1, 45)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(954, 29)
        Me.Panel2.TabIndex = 150
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(432, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 22)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Supplier PI"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        '
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "orangeaddbt.png")
        Me.imgIcon.Images.SetKeyName(1, "orgedit2.png")
        Me.imgIcon.Images.SetKeyName(2, "orangedel-button.png")
        Me.imgIcon.Images.SetKeyName(3, "orangesave.png")
        Me.imgIcon.Images.SetKeyName(4, "orangedel.png")
        Me.imgIcon.Images.SetKeyName(5, "close.png")
        Me.imgIcon.Images.SetKeyName(6, "orangesearch1.png")
        Me.imgIcon.Images.SetKeyName(7, "")
        Me.imgIcon.Images.SetKeyName(8, "")
        Me.imgIcon.Images.SetKeyName(9, "orangeprintbt.png")
        Me.imgIcon.Images.SetKeyName(10, "")
        Me.imgIcon.Images.SetKeyName(11, "")
        Me.imgIcon.Images.SetKeyName(12, "")
        Me.imgIcon.Images.SetKeyName(13, "")
        Me.imgIcon.Images.SetKeyName(14, "")
        Me.imgIcon.Images.SetKeyName(15, "")
        Me.imgIcon.Images.SetKeyName(16, "")
        '
        'AxfpSpread2
        '
        Me.AxfpSpread2.DataSource = Nothing
        Me.AxfpSpread2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxfpSpread2.Location = New System.Drawing.Point(0, 0)
        Me.AxfpSpread2.Name = "AxfpSpread2"
        Me.AxfpSpread2.OcxState = CType(resources.GetObject("AxfpSpread2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread2.Size = New System.Drawing.Size(950, 244)
        Me.AxfpSpread2.TabIndex = 0
        '
        'LabelPINO
        '
        Me.LabelPINO.AutoSize = True
        Me.LabelPINO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPINO.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPINO.Location = New System.Drawing.Point(3, 104)
        Me.LabelPINO.Name = "LabelPINO"
        Me.LabelPINO.Size = New System.Drawing.Size(38, 15)
        Me.LabelPINO.TabIndex = 151
        Me.LabelPINO.Text = "PI NO"
        '
        'LabelPIDate
        '
        Me.LabelPIDate.AutoSize = True
        Me.LabelPIDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPIDate.Location = New System.Drawing.Point(193, 104)
        Me.LabelPIDate.Name = "LabelPIDate"
        Me.LabelPIDate.Size = New System.Drawing.Size(44, 15)
        Me.LabelPIDate.TabIndex = 152
        Me.LabelPIDate.Text = "PI Date"
        '
        'TextBoxPINo
        '
        Me.TextBoxPINo.Location = New System.Drawing.Point(106, 100)
        Me.TextBoxPINo.Name = "TextBoxPINo"
        Me.TextBoxPINo.Size = New System.Drawing.Size(87, 23)
        Me.TextBoxPINo.TabIndex = 1
        '
        'DtpPIDate
        '
        Me.DtpPIDate.AllowDrop = True
        Me.DtpPIDate.Enabled = False
        Me.DtpPIDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpPIDate.Location = New System.Drawing.Point(249, 100)
        Me.DtpPIDate.Name = "DtpPIDate"
        Me.DtpPIDate.Size = New System.Drawing.Size(84, 23)
        Me.DtpPIDate.TabIndex = 2
        '
        'TextBoxSupplyTo
        '
        Me.TextBoxSupplyTo.Location = New System.Drawing.Point(131, 52)
        Me.TextBoxSupplyTo.Name = "TextBoxSupplyTo"
        Me.TextBoxSupplyTo.Size = New System.Drawing.Size(461, 23)
        Me.TextBoxSupplyTo.TabIndex = 11
        '
        'LabelSupplyTo
        '
        Me.LabelSupplyTo.AutoSize = True
        Me.LabelSupplyTo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelSupplyTo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSupplyTo.Location = New System.Drawing.Point(13, 56)
        Me.LabelSupplyTo.Name = "LabelSupplyTo"
        Me.LabelSupplyTo.Size = New System.Drawing.Size(110, 15)
        Me.LabelSupplyTo.TabIndex = 155
        Me.LabelSupplyTo.Text = "Supply To (Factory)"
        '
        'lblVendor_
        '
        Me.lblVendor_.AutoSize = True
        Me.lblVendor_.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendor_.ForeColor = System.Drawing.Color.Red
        Me.lblVendor_.Location = New System.Drawing.Point(113, 21)
        Me.lblVendor_.Name = "lblVendor_"
        Me.lblVendor_.Size = New System.Drawing.Size(15, 13)
        Me.lblVendor_.TabIndex = 157
        Me.lblVendor_.Text = "*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(93, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 158
        Me.Label1.Text = "*"
        '
        'GroupBoxOrderDetails
        '
        Me.GroupBoxOrderDetails.Controls.Add(Me.ButtonInsert)
        Me.GroupBoxOrderDetails.Controls.Add(Me.ButtonLoad)
        Me.GroupBoxOrderDetails.Controls.Add(Me.CheckBoxshipdate)
        Me.GroupBoxOrderDetails.Controls.Add(Me.DtpShipDateTo)
        Me.GroupBoxOrderDetails.Controls.Add(Me.LabelToDate)
        Me.GroupBoxOrderDetails.Controls.Add(Me.DtpShipDateFrom)
        Me.GroupBoxOrderDetails.Controls.Add(Me.LabelShipDate)
        Me.GroupBoxOrderDetails.Controls.Add(Me.TextBoxOrderNo)
        Me.GroupBoxOrderDetails.Controls.Add(Me.LabelOrderNo)
        Me.GroupBoxOrderDetails.Controls.Add(Me.TextBoxStyle)
        Me.GroupBoxOrderDetails.Controls.Add(Me.LabelStyle)
        Me.GroupBoxOrderDetails.Controls.Add(Me.TextBoxBuyer)
        Me.GroupBoxOrderDetails.Controls.Add(Me.LabelBuyer)
        Me.GroupBoxOrderDetails.Controls.Add(Me.TextBoxARTNo)
        Me.GroupBoxOrderDetails.Controls.Add(Me.LabelArtNo)
        Me.GroupBoxOrderDetails.Controls.Add(Me.TxtSearchBuyer)
        Me.GroupBoxOrderDetails.Controls.Add(Me.TextBoxSearchOrderNo)
        Me.GroupBoxOrderDetails.Controls.Add(Me.TextBoxSearchIPONo)
        Me.GroupBoxOrderDetails.Controls.Add(Me.LabelSearch)
        Me.GroupBoxOrderDetails.Controls.Add(Me.SpreadOrderDetail)
        Me.GroupBoxOrderDetails.Controls.Add(Me.TextBoxSupplyTo)
        Me.GroupBoxOrderDetails.Controls.Add(Me.LabelSupplyTo)
        Me.GroupBoxOrderDetails.Controls.Add(Me.lblVendor_)
        Me.GroupBoxOrderDetails.Location = New System.Drawing.Point(343, 93)
        Me.GroupBoxOrderDetails.Name = "GroupBoxOrderDetails"
        Me.GroupBoxOrderDetails.Size = New System.Drawing.Size(598, 349)
        Me.GroupBoxOrderDetails.TabIndex = 159
        Me.GroupBoxOrderDetails.TabStop = False
        Me.GroupBoxOrderDetails.Text = "Order Details"
        '
        'ButtonInsert
        '
        Me.ButtonInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonInsert.Location = New System.Drawing.Point(517, 313)
        Me.ButtonInsert.Name = "ButtonInsert"
        Me.ButtonInsert.Size = New System.Drawing.Size(75, 23)
        Me.ButtonInsert.TabIndex = 194
        Me.ButtonInsert.Text = "Insert"
        Me.ButtonInsert.UseVisualStyleBackColor = True
        '
        'ButtonLoad
        '
        Me.ButtonLoad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLoad.Location = New System.Drawing.Point(517, 109)
        Me.ButtonLoad.Name = "ButtonLoad"
        Me.ButtonLoad.Size = New System.Drawing.Size(75, 23)
        Me.ButtonLoad.TabIndex = 193
        Me.ButtonLoad.Text = "Load"
        Me.ButtonLoad.UseVisualStyleBackColor = True
        '
        'CheckBoxshipdate
        '
        Me.CheckBoxshipdate.AutoSize = True
        Me.CheckBoxshipdate.Location = New System.Drawing.Point(110, 114)
        Me.CheckBoxshipdate.Name = "CheckBoxshipdate"
        Me.CheckBoxshipdate.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxshipdate.TabIndex = 192
        Me.CheckBoxshipdate.UseVisualStyleBackColor = True
        '
        'DtpShipDateTo
        '
        Me.DtpShipDateTo.AllowDrop = True
        Me.DtpShipDateTo.Enabled = False
        Me.DtpShipDateTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpShipDateTo.Location = New System.Drawing.Point(274, 110)
        Me.DtpShipDateTo.Name = "DtpShipDateTo"
        Me.DtpShipDateTo.Size = New System.Drawing.Size(84, 23)
        Me.DtpShipDateTo.TabIndex = 189
        '
        'LabelToDate
        '
        Me.LabelToDate.AutoSize = True
        Me.LabelToDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelToDate.Location = New System.Drawing.Point(218, 114)
        Me.LabelToDate.Name = "LabelToDate"
        Me.LabelToDate.Size = New System.Drawing.Size(48, 15)
        Me.LabelToDate.TabIndex = 191
        Me.LabelToDate.Text = "To Date"
        '
        'DtpShipDateFrom
        '
        Me.DtpShipDateFrom.AllowDrop = True
        Me.DtpShipDateFrom.Enabled = False
        Me.DtpShipDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpShipDateFrom.Location = New System.Drawing.Point(131, 110)
        Me.DtpShipDateFrom.Name = "DtpShipDateFrom"
        Me.DtpShipDateFrom.Size = New System.Drawing.Size(87, 23)
        Me.DtpShipDateFrom.TabIndex = 188
        '
        'LabelShipDate
        '
        Me.LabelShipDate.AutoSize = True
        Me.LabelShipDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelShipDate.Location = New System.Drawing.Point(13, 114)
        Me.LabelShipDate.Name = "LabelShipDate"
        Me.LabelShipDate.Size = New System.Drawing.Size(91, 15)
        Me.LabelShipDate.TabIndex = 190
        Me.LabelShipDate.Text = "Ship Date From "
        '
        'TextBoxOrderNo
        '
        Me.TextBoxOrderNo.Location = New System.Drawing.Point(518, 81)
        Me.TextBoxOrderNo.MaxLength = 150
        Me.TextBoxOrderNo.Name = "TextBoxOrderNo"
        Me.TextBoxOrderNo.Size = New System.Drawing.Size(74, 23)
        Me.TextBoxOrderNo.TabIndex = 186
        '
        'LabelOrderNo
        '
        Me.LabelOrderNo.AutoSize = True
        Me.LabelOrderNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelOrderNo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOrderNo.Location = New System.Drawing.Point(462, 85)
        Me.LabelOrderNo.Name = "LabelOrderNo"
        Me.LabelOrderNo.Size = New System.Drawing.Size(56, 15)
        Me.LabelOrderNo.TabIndex = 185
        Me.LabelOrderNo.Text = "Order No"
        '
        'TextBoxStyle
        '
        Me.TextBoxStyle.Location = New System.Drawing.Point(309, 81)
        Me.TextBoxStyle.MaxLength = 150
        Me.TextBoxStyle.Name = "TextBoxStyle"
        Me.TextBoxStyle.Size = New System.Drawing.Size(147, 23)
        Me.TextBoxStyle.TabIndex = 184
        '
        'LabelStyle
        '
        Me.LabelStyle.AutoSize = True
        Me.LabelStyle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelStyle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStyle.Location = New System.Drawing.Point(271, 85)
        Me.LabelStyle.Name = "LabelStyle"
        Me.LabelStyle.Size = New System.Drawing.Size(32, 15)
        Me.LabelStyle.TabIndex = 183
        Me.LabelStyle.Text = "Style"
        '
        'TextBoxBuyer
        '
        Me.TextBoxBuyer.Location = New System.Drawing.Point(131, 23)
        Me.TextBoxBuyer.MaxLength = 150
        Me.TextBoxBuyer.Name = "TextBoxBuyer"
        Me.TextBoxBuyer.Size = New System.Drawing.Size(461, 23)
        Me.TextBoxBuyer.TabIndex = 182
        '
        'LabelBuyer
        '
        Me.LabelBuyer.AutoSize = True
        Me.LabelBuyer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelBuyer.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBuyer.Location = New System.Drawing.Point(13, 26)
        Me.LabelBuyer.Name = "LabelBuyer"
        Me.LabelBuyer.Size = New System.Drawing.Size(37, 15)
        Me.LabelBuyer.TabIndex = 181
        Me.LabelBuyer.Text = "Buyer"
        '
        'TextBoxARTNo
        '
        Me.TextBoxARTNo.Location = New System.Drawing.Point(131, 81)
        Me.TextBoxARTNo.MaxLength = 150
        Me.TextBoxARTNo.Name = "TextBoxARTNo"
        Me.TextBoxARTNo.Size = New System.Drawing.Size(134, 23)
        Me.TextBoxARTNo.TabIndex = 180
        '
        'LabelArtNo
        '
        Me.LabelArtNo.AutoSize = True
        Me.LabelArtNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelArtNo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelArtNo.Location = New System.Drawing.Point(13, 85)
        Me.LabelArtNo.Name = "LabelArtNo"
        Me.LabelArtNo.Size = New System.Drawing.Size(42, 15)
        Me.LabelArtNo.TabIndex = 179
        Me.LabelArtNo.Text = "Art No"
        '
        'TxtSearchBuyer
        '
        Me.TxtSearchBuyer.Location = New System.Drawing.Point(136, 144)
        Me.TxtSearchBuyer.MaxLength = 150
        Me.TxtSearchBuyer.Name = "TxtSearchBuyer"
        Me.TxtSearchBuyer.Size = New System.Drawing.Size(108, 23)
        Me.TxtSearchBuyer.TabIndex = 178
        '
        'TextBoxSearchOrderNo
        '
        Me.TextBoxSearchOrderNo.Location = New System.Drawing.Point(409, 144)
        Me.TextBoxSearchOrderNo.MaxLength = 150
        Me.TextBoxSearchOrderNo.Name = "TextBoxSearchOrderNo"
        Me.TextBoxSearchOrderNo.Size = New System.Drawing.Size(73, 23)
        Me.TextBoxSearchOrderNo.TabIndex = 177
        '
        'TextBoxSearchIPONo
        '
        Me.TextBoxSearchIPONo.Location = New System.Drawing.Point(87, 144)
        Me.TextBoxSearchIPONo.MaxLength = 150
        Me.TextBoxSearchIPONo.Name = "TextBoxSearchIPONo"
        Me.TextBoxSearchIPONo.Size = New System.Drawing.Size(49, 23)
        Me.TextBoxSearchIPONo.TabIndex = 175
        '
        'LabelSearch
        '
        Me.LabelSearch.AutoSize = True
        Me.LabelSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearch.Location = New System.Drawing.Point(43, 145)
        Me.LabelSearch.Name = "LabelSearch"
        Me.LabelSearch.Size = New System.Drawing.Size(42, 15)
        Me.LabelSearch.TabIndex = 176
        Me.LabelSearch.Text = "Search"
        '
        'SpreadOrderDetail
        '
        Me.SpreadOrderDetail.DataSource = Nothing
        Me.SpreadOrderDetail.Location = New System.Drawing.Point(13, 166)
        Me.SpreadOrderDetail.Name = "SpreadOrderDetail"
        Me.SpreadOrderDetail.OcxState = CType(resources.GetObject("SpreadOrderDetail.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SpreadOrderDetail.Size = New System.Drawing.Size(579, 141)
        Me.SpreadOrderDetail.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(93, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "*"
        '
        'TextBoxSupplier
        '
        Me.TextBoxSupplier.Location = New System.Drawing.Point(106, 129)
        Me.TextBoxSupplier.Name = "TextBoxSupplier"
        Me.TextBoxSupplier.Size = New System.Drawing.Size(227, 23)
        Me.TextBoxSupplier.TabIndex = 3
        '
        'LabelSupplier
        '
        Me.LabelSupplier.AutoSize = True
        Me.LabelSupplier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelSupplier.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSupplier.Location = New System.Drawing.Point(3, 133)
        Me.LabelSupplier.Name = "LabelSupplier"
        Me.LabelSupplier.Size = New System.Drawing.Size(96, 15)
        Me.LabelSupplier.TabIndex = 160
        Me.LabelSupplier.Text = "Material Supplier"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(93, 155)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 165
        Me.Label3.Text = "*"
        '
        'TextBoxProduct
        '
        Me.TextBoxProduct.Location = New System.Drawing.Point(106, 158)
        Me.TextBoxProduct.Name = "TextBoxProduct"
        Me.TextBoxProduct.Size = New System.Drawing.Size(227, 23)
        Me.TextBoxProduct.TabIndex = 4
        '
        'LabelProduct
        '
        Me.LabelProduct.AutoSize = True
        Me.LabelProduct.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelProduct.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProduct.Location = New System.Drawing.Point(3, 162)
        Me.LabelProduct.Name = "LabelProduct"
        Me.LabelProduct.Size = New System.Drawing.Size(49, 15)
        Me.LabelProduct.TabIndex = 163
        Me.LabelProduct.Text = "Product"
        '
        'LabelRatePerPcs
        '
        Me.LabelRatePerPcs.AutoSize = True
        Me.LabelRatePerPcs.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRatePerPcs.Location = New System.Drawing.Point(3, 334)
        Me.LabelRatePerPcs.Name = "LabelRatePerPcs"
        Me.LabelRatePerPcs.Size = New System.Drawing.Size(53, 15)
        Me.LabelRatePerPcs.TabIndex = 166
        Me.LabelRatePerPcs.Text = "Rate/Pcs"
        '
        'TextBoxRatePerPcs
        '
        Me.TextBoxRatePerPcs.Location = New System.Drawing.Point(106, 330)
        Me.TextBoxRatePerPcs.Name = "TextBoxRatePerPcs"
        Me.TextBoxRatePerPcs.Size = New System.Drawing.Size(87, 23)
        Me.TextBoxRatePerPcs.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(93, 330)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 168
        Me.Label4.Text = "*"
        '
        'LabelCurrency
        '
        Me.LabelCurrency.AutoSize = True
        Me.LabelCurrency.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCurrency.Location = New System.Drawing.Point(193, 334)
        Me.LabelCurrency.Name = "LabelCurrency"
        Me.LabelCurrency.Size = New System.Drawing.Size(55, 15)
        Me.LabelCurrency.TabIndex = 169
        Me.LabelCurrency.Text = "Currency"
        '
        'DtpDeliveryDate
        '
        Me.DtpDeliveryDate.AllowDrop = True
        Me.DtpDeliveryDate.Enabled = False
        Me.DtpDeliveryDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDeliveryDate.Location = New System.Drawing.Point(106, 186)
        Me.DtpDeliveryDate.Name = "DtpDeliveryDate"
        Me.DtpDeliveryDate.Size = New System.Drawing.Size(87, 23)
        Me.DtpDeliveryDate.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 15)
        Me.Label5.TabIndex = 171
        Me.Label5.Text = "Delivery Date"
        '
        'TextBoxPaymentTerms
        '
        Me.TextBoxPaymentTerms.Location = New System.Drawing.Point(106, 215)
        Me.TextBoxPaymentTerms.MaxLength = 150
        Me.TextBoxPaymentTerms.Name = "TextBoxPaymentTerms"
        Me.TextBoxPaymentTerms.Size = New System.Drawing.Size(227, 23)
        Me.TextBoxPaymentTerms.TabIndex = 9
        '
        'LabelPaymentTerms
        '
        Me.LabelPaymentTerms.AutoSize = True
        Me.LabelPaymentTerms.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPaymentTerms.Location = New System.Drawing.Point(3, 218)
        Me.LabelPaymentTerms.Name = "LabelPaymentTerms"
        Me.LabelPaymentTerms.Size = New System.Drawing.Size(90, 15)
        Me.LabelPaymentTerms.TabIndex = 174
        Me.LabelPaymentTerms.Text = "Payment Terms"
        '
        'DtpDueDate
        '
        Me.DtpDueDate.AllowDrop = True
        Me.DtpDueDate.Enabled = False
        Me.DtpDueDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDueDate.Location = New System.Drawing.Point(249, 186)
        Me.DtpDueDate.Name = "DtpDueDate"
        Me.DtpDueDate.Size = New System.Drawing.Size(84, 23)
        Me.DtpDueDate.TabIndex = 8
        '
        'LabelDueDate
        '
        Me.LabelDueDate.AutoSize = True
        Me.LabelDueDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDueDate.Location = New System.Drawing.Point(193, 190)
        Me.LabelDueDate.Name = "LabelDueDate"
        Me.LabelDueDate.Size = New System.Drawing.Size(55, 15)
        Me.LabelDueDate.TabIndex = 176
        Me.LabelDueDate.Text = "Due Date"
        '
        'GroupBoxDetail
        '
        Me.GroupBoxDetail.Controls.Add(Me.Panel1)
        Me.GroupBoxDetail.Location = New System.Drawing.Point(6, 441)
        Me.GroupBoxDetail.Name = "GroupBoxDetail"
        Me.GroupBoxDetail.Size = New System.Drawing.Size(929, 221)
        Me.GroupBoxDetail.TabIndex = 179
        Me.GroupBoxDetail.TabStop = False
        Me.GroupBoxDetail.Text = "Detail"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TxtTotalPOQty)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TextBoxTotalAmount)
        Me.Panel1.Controls.Add(Me.LabelTotalAMount)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.SpreadDetail)
        Me.Panel1.Location = New System.Drawing.Point(11, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(912, 192)
        Me.Panel1.TabIndex = 1
        '
        'TxtTotalPOQty
        '
        Me.TxtTotalPOQty.BackColor = System.Drawing.SystemColors.Info
        Me.TxtTotalPOQty.Location = New System.Drawing.Point(527, 160)
        Me.TxtTotalPOQty.Name = "TxtTotalPOQty"
        Me.TxtTotalPOQty.ReadOnly = True
        Me.TxtTotalPOQty.Size = New System.Drawing.Size(94, 23)
        Me.TxtTotalPOQty.TabIndex = 178
        Me.TxtTotalPOQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(440, 163)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 15)
        Me.Label7.TabIndex = 179
        Me.Label7.Text = "Total PO Qty"
        '
        'TextBoxTotalAmount
        '
        Me.TextBoxTotalAmount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxTotalAmount.Location = New System.Drawing.Point(714, 160)
        Me.TextBoxTotalAmount.Name = "TextBoxTotalAmount"
        Me.TextBoxTotalAmount.ReadOnly = True
        Me.TextBoxTotalAmount.Size = New System.Drawing.Size(94, 23)
        Me.TextBoxTotalAmount.TabIndex = 18
        Me.TextBoxTotalAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelTotalAMount
        '
        Me.LabelTotalAMount.AutoSize = True
        Me.LabelTotalAMount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotalAMount.Location = New System.Drawing.Point(627, 163)
        Me.LabelTotalAMount.Name = "LabelTotalAMount"
        Me.LabelTotalAMount.Size = New System.Drawing.Size(81, 15)
        Me.LabelTotalAMount.TabIndex = 177
        Me.LabelTotalAMount.Text = "Total Amount"
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.ImageIndex = 1
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(9, 160)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 23)
        Me.Button1.TabIndex = 16
        '
        'SpreadDetail
        '
        Me.SpreadDetail.DataSource = Nothing
        Me.SpreadDetail.Location = New System.Drawing.Point(9, 9)
        Me.SpreadDetail.Name = "SpreadDetail"
        Me.SpreadDetail.OcxState = CType(resources.GetObject("SpreadDetail.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SpreadDetail.Size = New System.Drawing.Size(900, 145)
        Me.SpreadDetail.TabIndex = 15
        '
        'AxfpSpread3
        '
        Me.AxfpSpread3.DataSource = Nothing
        Me.AxfpSpread3.Location = New System.Drawing.Point(219, 84)
        Me.AxfpSpread3.Name = "AxfpSpread3"
        Me.AxfpSpread3.OcxState = CType(resources.GetObject("AxfpSpread3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread3.Size = New System.Drawing.Size(144, 66)
        Me.AxfpSpread3.TabIndex = 0
        '
        'TextBoxRemarks
        '
        Me.TextBoxRemarks.Location = New System.Drawing.Point(106, 244)
        Me.TextBoxRemarks.MaxLength = 150
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(227, 23)
        Me.TextBoxRemarks.TabIndex = 10
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRemarks.Location = New System.Drawing.Point(3, 247)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(52, 15)
        Me.LabelRemarks.TabIndex = 180
        Me.LabelRemarks.Text = "Remarks"
        '
        'TextBoxSupplierPINo
        '
        Me.TextBoxSupplierPINo.Location = New System.Drawing.Point(106, 273)
        Me.TextBoxSupplierPINo.MaxLength = 30
        Me.TextBoxSupplierPINo.Name = "TextBoxSupplierPINo"
        Me.TextBoxSupplierPINo.Size = New System.Drawing.Size(87, 23)
        Me.TextBoxSupplierPINo.TabIndex = 181
        '
        'LabelSupplierPINo
        '
        Me.LabelSupplierPINo.AutoSize = True
        Me.LabelSupplierPINo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSupplierPINo.Location = New System.Drawing.Point(3, 276)
        Me.LabelSupplierPINo.Name = "LabelSupplierPINo"
        Me.LabelSupplierPINo.Size = New System.Drawing.Size(82, 15)
        Me.LabelSupplierPINo.TabIndex = 182
        Me.LabelSupplierPINo.Text = "Supplier PI No"
        '
        'DTPSupPIDate
        '
        Me.DTPSupPIDate.AllowDrop = True
        Me.DTPSupPIDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPSupPIDate.Location = New System.Drawing.Point(235, 273)
        Me.DTPSupPIDate.Name = "DTPSupPIDate"
        Me.DTPSupPIDate.Size = New System.Drawing.Size(95, 23)
        Me.DTPSupPIDate.TabIndex = 183
        '
        'LblSupplierPIDate
        '
        Me.LblSupplierPIDate.AutoSize = True
        Me.LblSupplierPIDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSupplierPIDate.Location = New System.Drawing.Point(195, 276)
        Me.LblSupplierPIDate.Name = "LblSupplierPIDate"
        Me.LblSupplierPIDate.Size = New System.Drawing.Size(44, 15)
        Me.LblSupplierPIDate.TabIndex = 184
        Me.LblSupplierPIDate.Text = "PI Date"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(93, 269)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 185
        Me.Label6.Text = "*"
        '
        'TextBoxTotalRate
        '
        Me.TextBoxTotalRate.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxTotalRate.Location = New System.Drawing.Point(254, 358)
        Me.TextBoxTotalRate.Name = "TextBoxTotalRate"
        Me.TextBoxTotalRate.ReadOnly = True
        Me.TextBoxTotalRate.Size = New System.Drawing.Size(84, 23)
        Me.TextBoxTotalRate.TabIndex = 187
        Me.TextBoxTotalRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelRate
        '
        Me.LabelRate.AutoSize = True
        Me.LabelRate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRate.Location = New System.Drawing.Point(193, 362)
        Me.LabelRate.Name = "LabelRate"
        Me.LabelRate.Size = New System.Drawing.Size(30, 15)
        Me.LabelRate.TabIndex = 190
        Me.LabelRate.Text = "Rate"
        '
        'TextBoxConvertRate
        '
        Me.TextBoxConvertRate.Location = New System.Drawing.Point(106, 358)
        Me.TextBoxConvertRate.Name = "TextBoxConvertRate"
        Me.TextBoxConvertRate.Size = New System.Drawing.Size(87, 23)
        Me.TextBoxConvertRate.TabIndex = 186
        '
        'LblConvertRate
        '
        Me.LblConvertRate.AutoSize = True
        Me.LblConvertRate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblConvertRate.Location = New System.Drawing.Point(3, 362)
        Me.LblConvertRate.Name = "LblConvertRate"
        Me.LblConvertRate.Size = New System.Drawing.Size(75, 15)
        Me.LblConvertRate.TabIndex = 188
        Me.LblConvertRate.Text = "Convert Rate"
        '
        'CmbCurrency
        '
        Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrency.FormattingEnabled = True
        Me.CmbCurrency.Items.AddRange(New Object() {"USD", "EURO"})
        Me.CmbCurrency.Location = New System.Drawing.Point(254, 330)
        Me.CmbCurrency.Name = "CmbCurrency"
        Me.CmbCurrency.Size = New System.Drawing.Size(84, 23)
        Me.CmbCurrency.TabIndex = 191
        '
        'ButtonApplyRate
        '
        Me.ButtonApplyRate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonApplyRate.Location = New System.Drawing.Point(263, 387)
        Me.ButtonApplyRate.Name = "ButtonApplyRate"
        Me.ButtonApplyRate.Size = New System.Drawing.Size(75, 23)
        Me.ButtonApplyRate.TabIndex = 195
        Me.ButtonApplyRate.Text = "Apply Rate"
        Me.ButtonApplyRate.UseVisualStyleBackColor = True
        '
        'TextBoxBillAmount
        '
        Me.TextBoxBillAmount.Location = New System.Drawing.Point(106, 302)
        Me.TextBoxBillAmount.MaxLength = 150
        Me.TextBoxBillAmount.Name = "TextBoxBillAmount"
        Me.TextBoxBillAmount.Size = New System.Drawing.Size(87, 23)
        Me.TextBoxBillAmount.TabIndex = 196
        '
        'LabelBillAmount
        '
        Me.LabelBillAmount.AutoSize = True
        Me.LabelBillAmount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBillAmount.Location = New System.Drawing.Point(3, 305)
        Me.LabelBillAmount.Name = "LabelBillAmount"
        Me.LabelBillAmount.Size = New System.Drawing.Size(70, 15)
        Me.LabelBillAmount.TabIndex = 198
        Me.LabelBillAmount.Text = "Bill Amount"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(93, 301)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 197
        Me.Label8.Text = "*"
        '
        'FormSupplierPI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(953, 667)
        Me.ControlBox = False
        Me.Controls.Add(Me.TextBoxBillAmount)
        Me.Controls.Add(Me.LabelBillAmount)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ButtonApplyRate)
        Me.Controls.Add(Me.CmbCurrency)
        Me.Controls.Add(Me.TextBoxTotalRate)
        Me.Controls.Add(Me.LabelRate)
        Me.Controls.Add(Me.TextBoxConvertRate)
        Me.Controls.Add(Me.LblConvertRate)
        Me.Controls.Add(Me.DTPSupPIDate)
        Me.Controls.Add(Me.TextBoxSupplierPINo)
        Me.Controls.Add(Me.LabelSupplierPINo)
        Me.Controls.Add(Me.TextBoxRemarks)
        Me.Controls.Add(Me.LabelRemarks)
        Me.Controls.Add(Me.GroupBoxDetail)
        Me.Controls.Add(Me.DtpDueDate)
        Me.Controls.Add(Me.LabelDueDate)
        Me.Controls.Add(Me.TextBoxPaymentTerms)
        Me.Controls.Add(Me.LabelPaymentTerms)
        Me.Controls.Add(Me.DtpDeliveryDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LabelCurrency)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxRatePerPcs)
        Me.Controls.Add(Me.LabelRatePerPcs)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxProduct)
        Me.Controls.Add(Me.LabelProduct)
        Me.Controls.Add(Me.TextBoxSupplier)
        Me.Controls.Add(Me.LabelSupplier)
        Me.Controls.Add(Me.GroupBoxOrderDetails)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DtpPIDate)
        Me.Controls.Add(Me.TextBoxPINo)
        Me.Controls.Add(Me.LabelPIDate)
        Me.Controls.Add(Me.LabelPINO)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LblSupplierPIDate)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "FormSupplierPI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supplier PI"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.AxfpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxOrderDetails.ResumeLayout(False)
        Me.GroupBoxOrderDetails.PerformLayout()
        CType(Me.SpreadOrderDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDetail.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.SpreadDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
