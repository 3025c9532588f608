<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSupplierPIAdjustment
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSupplierPIAdjustment))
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
        Me.TextBoxBuyerSearch = New System.Windows.Forms.TextBox
        Me.TextBoxSearchOrderNo = New System.Windows.Forms.TextBox
        Me.TextBoxSearchIPONo = New System.Windows.Forms.TextBox
        Me.LabelSearch = New System.Windows.Forms.Label
        Me.ButtonInsert = New System.Windows.Forms.Button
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
        Me.TextBoxCurrency = New System.Windows.Forms.TextBox
        Me.DtpDeliveryDate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBoxPaymentTerms = New System.Windows.Forms.TextBox
        Me.LabelPaymentTerms = New System.Windows.Forms.Label
        Me.DtpDueDate = New System.Windows.Forms.DateTimePicker
        Me.LabelDueDate = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBoxDetail = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextBoxAdjustAmount = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBoxTotalAmount = New System.Windows.Forms.TextBox
        Me.LabelTotalAMount = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.SpreadDetail = New AxFPSpreadADO.AxfpSpread
        Me.AxfpSpread3 = New AxFPSpreadADO.AxfpSpread
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox
        Me.LabelRemarks = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.DTPSupPIDate = New System.Windows.Forms.DateTimePicker
        Me.LblSupplierPIDate = New System.Windows.Forms.Label
        Me.TextBoxSupplierPINo = New System.Windows.Forms.TextBox
        Me.LabelSupplierPINo = New System.Windows.Forms.Label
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
        Me.tbrGeneral.Size = New System.Drawing.Size(1012, 42)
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
        Me.Panel2.Size = New System.Drawing.Size(1013, 29)
        Me.Panel2.TabIndex = 150
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(416, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(179, 22)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Supplier PI Adjustment"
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
        Me.TextBoxPINo.Location = New System.Drawing.Point(95, 100)
        Me.TextBoxPINo.Name = "TextBoxPINo"
        Me.TextBoxPINo.Size = New System.Drawing.Size(98, 23)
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
        Me.TextBoxSupplyTo.Location = New System.Drawing.Point(131, 23)
        Me.TextBoxSupplyTo.Name = "TextBoxSupplyTo"
        Me.TextBoxSupplyTo.Size = New System.Drawing.Size(517, 23)
        Me.TextBoxSupplyTo.TabIndex = 11
        '
        'LabelSupplyTo
        '
        Me.LabelSupplyTo.AutoSize = True
        Me.LabelSupplyTo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelSupplyTo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSupplyTo.Location = New System.Drawing.Point(10, 26)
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
        Me.lblVendor_.Location = New System.Drawing.Point(118, 22)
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
        Me.Label1.Location = New System.Drawing.Point(78, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 158
        Me.Label1.Text = "*"
        '
        'GroupBoxOrderDetails
        '
        Me.GroupBoxOrderDetails.Controls.Add(Me.TextBoxBuyerSearch)
        Me.GroupBoxOrderDetails.Controls.Add(Me.TextBoxSearchOrderNo)
        Me.GroupBoxOrderDetails.Controls.Add(Me.TextBoxSearchIPONo)
        Me.GroupBoxOrderDetails.Controls.Add(Me.LabelSearch)
        Me.GroupBoxOrderDetails.Controls.Add(Me.ButtonInsert)
        Me.GroupBoxOrderDetails.Controls.Add(Me.SpreadOrderDetail)
        Me.GroupBoxOrderDetails.Controls.Add(Me.TextBoxSupplyTo)
        Me.GroupBoxOrderDetails.Controls.Add(Me.LabelSupplyTo)
        Me.GroupBoxOrderDetails.Controls.Add(Me.lblVendor_)
        Me.GroupBoxOrderDetails.Location = New System.Drawing.Point(339, 93)
        Me.GroupBoxOrderDetails.Name = "GroupBoxOrderDetails"
        Me.GroupBoxOrderDetails.Size = New System.Drawing.Size(657, 257)
        Me.GroupBoxOrderDetails.TabIndex = 159
        Me.GroupBoxOrderDetails.TabStop = False
        Me.GroupBoxOrderDetails.Text = "Order Details"
        '
        'TextBoxBuyerSearch
        '
        Me.TextBoxBuyerSearch.Location = New System.Drawing.Point(150, 51)
        Me.TextBoxBuyerSearch.MaxLength = 150
        Me.TextBoxBuyerSearch.Name = "TextBoxBuyerSearch"
        Me.TextBoxBuyerSearch.Size = New System.Drawing.Size(115, 23)
        Me.TextBoxBuyerSearch.TabIndex = 178
        '
        'TextBoxSearchOrderNo
        '
        Me.TextBoxSearchOrderNo.Location = New System.Drawing.Point(395, 51)
        Me.TextBoxSearchOrderNo.MaxLength = 150
        Me.TextBoxSearchOrderNo.Name = "TextBoxSearchOrderNo"
        Me.TextBoxSearchOrderNo.Size = New System.Drawing.Size(108, 23)
        Me.TextBoxSearchOrderNo.TabIndex = 177
        '
        'TextBoxSearchIPONo
        '
        Me.TextBoxSearchIPONo.Location = New System.Drawing.Point(87, 51)
        Me.TextBoxSearchIPONo.MaxLength = 150
        Me.TextBoxSearchIPONo.Name = "TextBoxSearchIPONo"
        Me.TextBoxSearchIPONo.Size = New System.Drawing.Size(62, 23)
        Me.TextBoxSearchIPONo.TabIndex = 175
        '
        'LabelSearch
        '
        Me.LabelSearch.AutoSize = True
        Me.LabelSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearch.Location = New System.Drawing.Point(43, 52)
        Me.LabelSearch.Name = "LabelSearch"
        Me.LabelSearch.Size = New System.Drawing.Size(42, 15)
        Me.LabelSearch.TabIndex = 176
        Me.LabelSearch.Text = "Search"
        '
        'ButtonInsert
        '
        Me.ButtonInsert.BackColor = System.Drawing.Color.PeachPuff
        Me.ButtonInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonInsert.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ButtonInsert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonInsert.Location = New System.Drawing.Point(532, 221)
        Me.ButtonInsert.Name = "ButtonInsert"
        Me.ButtonInsert.Size = New System.Drawing.Size(99, 28)
        Me.ButtonInsert.TabIndex = 14
        Me.ButtonInsert.Text = "Insert"
        Me.ButtonInsert.UseVisualStyleBackColor = False
        Me.ButtonInsert.Visible = False
        '
        'SpreadOrderDetail
        '
        Me.SpreadOrderDetail.DataSource = Nothing
        Me.SpreadOrderDetail.Location = New System.Drawing.Point(13, 73)
        Me.SpreadOrderDetail.Name = "SpreadOrderDetail"
        Me.SpreadOrderDetail.OcxState = CType(resources.GetObject("SpreadOrderDetail.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SpreadOrderDetail.Size = New System.Drawing.Size(635, 141)
        Me.SpreadOrderDetail.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(78, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "*"
        '
        'TextBoxSupplier
        '
        Me.TextBoxSupplier.Location = New System.Drawing.Point(95, 129)
        Me.TextBoxSupplier.Name = "TextBoxSupplier"
        Me.TextBoxSupplier.Size = New System.Drawing.Size(238, 23)
        Me.TextBoxSupplier.TabIndex = 3
        '
        'LabelSupplier
        '
        Me.LabelSupplier.AutoSize = True
        Me.LabelSupplier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelSupplier.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSupplier.Location = New System.Drawing.Point(3, 133)
        Me.LabelSupplier.Name = "LabelSupplier"
        Me.LabelSupplier.Size = New System.Drawing.Size(50, 15)
        Me.LabelSupplier.TabIndex = 160
        Me.LabelSupplier.Text = "Supplier"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(78, 155)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 165
        Me.Label3.Text = "*"
        '
        'TextBoxProduct
        '
        Me.TextBoxProduct.Location = New System.Drawing.Point(95, 158)
        Me.TextBoxProduct.Name = "TextBoxProduct"
        Me.TextBoxProduct.Size = New System.Drawing.Size(238, 23)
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
        Me.LabelRatePerPcs.Location = New System.Drawing.Point(3, 191)
        Me.LabelRatePerPcs.Name = "LabelRatePerPcs"
        Me.LabelRatePerPcs.Size = New System.Drawing.Size(53, 15)
        Me.LabelRatePerPcs.TabIndex = 166
        Me.LabelRatePerPcs.Text = "Rate/Pcs"
        '
        'TextBoxRatePerPcs
        '
        Me.TextBoxRatePerPcs.Location = New System.Drawing.Point(95, 187)
        Me.TextBoxRatePerPcs.Name = "TextBoxRatePerPcs"
        Me.TextBoxRatePerPcs.Size = New System.Drawing.Size(98, 23)
        Me.TextBoxRatePerPcs.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(78, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 168
        Me.Label4.Text = "*"
        '
        'LabelCurrency
        '
        Me.LabelCurrency.AutoSize = True
        Me.LabelCurrency.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCurrency.Location = New System.Drawing.Point(193, 191)
        Me.LabelCurrency.Name = "LabelCurrency"
        Me.LabelCurrency.Size = New System.Drawing.Size(55, 15)
        Me.LabelCurrency.TabIndex = 169
        Me.LabelCurrency.Text = "Currency"
        '
        'TextBoxCurrency
        '
        Me.TextBoxCurrency.Location = New System.Drawing.Point(249, 187)
        Me.TextBoxCurrency.Name = "TextBoxCurrency"
        Me.TextBoxCurrency.Size = New System.Drawing.Size(84, 23)
        Me.TextBoxCurrency.TabIndex = 6
        '
        'DtpDeliveryDate
        '
        Me.DtpDeliveryDate.AllowDrop = True
        Me.DtpDeliveryDate.Enabled = False
        Me.DtpDeliveryDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDeliveryDate.Location = New System.Drawing.Point(95, 216)
        Me.DtpDeliveryDate.Name = "DtpDeliveryDate"
        Me.DtpDeliveryDate.Size = New System.Drawing.Size(98, 23)
        Me.DtpDeliveryDate.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 220)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 15)
        Me.Label5.TabIndex = 171
        Me.Label5.Text = "Delivery Date"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(78, 211)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 173
        Me.Label6.Text = "*"
        '
        'TextBoxPaymentTerms
        '
        Me.TextBoxPaymentTerms.Location = New System.Drawing.Point(95, 245)
        Me.TextBoxPaymentTerms.MaxLength = 150
        Me.TextBoxPaymentTerms.Name = "TextBoxPaymentTerms"
        Me.TextBoxPaymentTerms.Size = New System.Drawing.Size(238, 23)
        Me.TextBoxPaymentTerms.TabIndex = 9
        '
        'LabelPaymentTerms
        '
        Me.LabelPaymentTerms.AutoSize = True
        Me.LabelPaymentTerms.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPaymentTerms.Location = New System.Drawing.Point(3, 248)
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
        Me.DtpDueDate.Location = New System.Drawing.Point(249, 216)
        Me.DtpDueDate.Name = "DtpDueDate"
        Me.DtpDueDate.Size = New System.Drawing.Size(84, 23)
        Me.DtpDueDate.TabIndex = 8
        '
        'LabelDueDate
        '
        Me.LabelDueDate.AutoSize = True
        Me.LabelDueDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDueDate.Location = New System.Drawing.Point(193, 220)
        Me.LabelDueDate.Name = "LabelDueDate"
        Me.LabelDueDate.Size = New System.Drawing.Size(55, 15)
        Me.LabelDueDate.TabIndex = 176
        Me.LabelDueDate.Text = "Due Date"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(237, 212)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 178
        Me.Label8.Text = "*"
        '
        'GroupBoxDetail
        '
        Me.GroupBoxDetail.Controls.Add(Me.Panel1)
        Me.GroupBoxDetail.Location = New System.Drawing.Point(6, 355)
        Me.GroupBoxDetail.Name = "GroupBoxDetail"
        Me.GroupBoxDetail.Size = New System.Drawing.Size(994, 221)
        Me.GroupBoxDetail.TabIndex = 179
        Me.GroupBoxDetail.TabStop = False
        Me.GroupBoxDetail.Text = "Detail"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TextBoxAdjustAmount)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TextBoxTotalAmount)
        Me.Panel1.Controls.Add(Me.LabelTotalAMount)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.SpreadDetail)
        Me.Panel1.Location = New System.Drawing.Point(11, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(977, 192)
        Me.Panel1.TabIndex = 1
        '
        'TextBoxAdjustAmount
        '
        Me.TextBoxAdjustAmount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxAdjustAmount.Location = New System.Drawing.Point(788, 160)
        Me.TextBoxAdjustAmount.Name = "TextBoxAdjustAmount"
        Me.TextBoxAdjustAmount.ReadOnly = True
        Me.TextBoxAdjustAmount.Size = New System.Drawing.Size(94, 23)
        Me.TextBoxAdjustAmount.TabIndex = 178
        Me.TextBoxAdjustAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(699, 164)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 15)
        Me.Label7.TabIndex = 179
        Me.Label7.Text = "Adjust Amount"
        '
        'TextBoxTotalAmount
        '
        Me.TextBoxTotalAmount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxTotalAmount.Location = New System.Drawing.Point(592, 160)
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
        Me.LabelTotalAMount.Location = New System.Drawing.Point(507, 164)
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
        Me.SpreadDetail.Size = New System.Drawing.Size(961, 145)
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
        Me.TextBoxRemarks.Location = New System.Drawing.Point(95, 274)
        Me.TextBoxRemarks.MaxLength = 150
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(238, 23)
        Me.TextBoxRemarks.TabIndex = 10
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRemarks.Location = New System.Drawing.Point(3, 277)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(52, 15)
        Me.LabelRemarks.TabIndex = 180
        Me.LabelRemarks.Text = "Remarks"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(78, 296)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 190
        Me.Label9.Text = "*"
        '
        'DTPSupPIDate
        '
        Me.DTPSupPIDate.AllowDrop = True
        Me.DTPSupPIDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPSupPIDate.Location = New System.Drawing.Point(95, 331)
        Me.DTPSupPIDate.Name = "DTPSupPIDate"
        Me.DTPSupPIDate.Size = New System.Drawing.Size(98, 23)
        Me.DTPSupPIDate.TabIndex = 188
        '
        'LblSupplierPIDate
        '
        Me.LblSupplierPIDate.AutoSize = True
        Me.LblSupplierPIDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSupplierPIDate.Location = New System.Drawing.Point(3, 335)
        Me.LblSupplierPIDate.Name = "LblSupplierPIDate"
        Me.LblSupplierPIDate.Size = New System.Drawing.Size(74, 15)
        Me.LblSupplierPIDate.TabIndex = 189
        Me.LblSupplierPIDate.Text = "Supp PI Date"
        '
        'TextBoxSupplierPINo
        '
        Me.TextBoxSupplierPINo.Location = New System.Drawing.Point(95, 302)
        Me.TextBoxSupplierPINo.MaxLength = 30
        Me.TextBoxSupplierPINo.Name = "TextBoxSupplierPINo"
        Me.TextBoxSupplierPINo.Size = New System.Drawing.Size(238, 23)
        Me.TextBoxSupplierPINo.TabIndex = 186
        '
        'LabelSupplierPINo
        '
        Me.LabelSupplierPINo.AutoSize = True
        Me.LabelSupplierPINo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSupplierPINo.Location = New System.Drawing.Point(3, 305)
        Me.LabelSupplierPINo.Name = "LabelSupplierPINo"
        Me.LabelSupplierPINo.Size = New System.Drawing.Size(82, 15)
        Me.LabelSupplierPINo.TabIndex = 187
        Me.LabelSupplierPINo.Text = "Supplier PI No"
        '
        'FormSupplierPIAdjustment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1012, 588)
        Me.ControlBox = False
        Me.Controls.Add(Me.DTPSupPIDate)
        Me.Controls.Add(Me.LblSupplierPIDate)
        Me.Controls.Add(Me.TextBoxSupplierPINo)
        Me.Controls.Add(Me.LabelSupplierPINo)
        Me.Controls.Add(Me.TextBoxRemarks)
        Me.Controls.Add(Me.LabelRemarks)
        Me.Controls.Add(Me.GroupBoxDetail)
        Me.Controls.Add(Me.DtpDueDate)
        Me.Controls.Add(Me.LabelDueDate)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBoxPaymentTerms)
        Me.Controls.Add(Me.LabelPaymentTerms)
        Me.Controls.Add(Me.DtpDeliveryDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxCurrency)
        Me.Controls.Add(Me.LabelCurrency)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxRatePerPcs)
        Me.Controls.Add(Me.LabelRatePerPcs)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxProduct)
        Me.Controls.Add(Me.LabelProduct)
        Me.Controls.Add(Me.Label2)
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
        Me.Controls.Add(Me.Label9)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "FormSupplierPIAdjustment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supplier PI Adjustment"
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
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents AxfpSpread2 As AxFPUSpreadADO.AxfpSpread
    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents LabelPINO As System.Windows.Forms.Label
    Friend WithEvents LabelPIDate As System.Windows.Forms.Label
    Friend WithEvents TextBoxPINo As System.Windows.Forms.TextBox
    Friend WithEvents DtpPIDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxSupplyTo As System.Windows.Forms.TextBox
    Friend WithEvents LabelSupplyTo As System.Windows.Forms.Label
    Friend WithEvents lblVendor_ As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxOrderDetails As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSupplier As System.Windows.Forms.TextBox
    Friend WithEvents LabelSupplier As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProduct As System.Windows.Forms.TextBox
    Friend WithEvents LabelProduct As System.Windows.Forms.Label
    Friend WithEvents LabelRatePerPcs As System.Windows.Forms.Label
    Friend WithEvents TextBoxRatePerPcs As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelCurrency As System.Windows.Forms.Label
    Friend WithEvents TextBoxCurrency As System.Windows.Forms.TextBox
    Friend WithEvents DtpDeliveryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPaymentTerms As System.Windows.Forms.TextBox
    Friend WithEvents LabelPaymentTerms As System.Windows.Forms.Label
    Friend WithEvents DtpDueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDueDate As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxDetail As System.Windows.Forms.GroupBox
    Friend WithEvents SpreadOrderDetail As AxFPSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread3 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SpreadDetail As AxFPSpreadADO.AxfpSpread
    Friend WithEvents ButtonInsert As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBoxTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelTotalAMount As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents TextBoxSearchOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSearchIPONo As System.Windows.Forms.TextBox
    Friend WithEvents LabelSearch As System.Windows.Forms.Label
    Friend WithEvents TextBoxAdjustAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DTPSupPIDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblSupplierPIDate As System.Windows.Forms.Label
    Friend WithEvents TextBoxSupplierPINo As System.Windows.Forms.TextBox
    Friend WithEvents LabelSupplierPINo As System.Windows.Forms.Label
    Friend WithEvents TextBoxBuyerSearch As System.Windows.Forms.TextBox
End Class
