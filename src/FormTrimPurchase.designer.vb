Partial Class FormTrimPurchase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormTrimPurchase))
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ComboBoxSource = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelCurrency = New System.Windows.Forms.Label
        Me.TextBoxCurrency = New System.Windows.Forms.TextBox
        Me.TextBoxCompany = New System.Windows.Forms.TextBox
        Me.LabelCompany = New System.Windows.Forms.Label
        Me.TextBoxPONo = New System.Windows.Forms.TextBox
        Me.LabelPONo = New System.Windows.Forms.Label
        Me.DateTimePickerPODate = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.DateTimePickerDelDate = New System.Windows.Forms.DateTimePicker
        Me.lblVendor_ = New System.Windows.Forms.Label
        Me.TextBoxVendor = New System.Windows.Forms.TextBox
        Me.LabelVendor = New System.Windows.Forms.Label
        Me.pnlType = New System.Windows.Forms.Panel
        Me.RatioButtonAddition = New System.Windows.Forms.RadioButton
        Me.RatioButtonRegular = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlPoType = New System.Windows.Forms.Panel
        Me.RadioButtonGeneral = New System.Windows.Forms.RadioButton
        Me.RadioButtonOrder = New System.Windows.Forms.RadioButton
        Me.lblDesign = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBoxItem = New System.Windows.Forms.TextBox
        Me.LabelItem = New System.Windows.Forms.Label
        Me.ComboBoxSourceType = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ComboBoxShow = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxBuyer = New System.Windows.Forms.TextBox
        Me.LabelBuyer = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GridMultipleOrder = New AxFPUSpreadADO.AxfpSpread
        Me.ButtonApplyFilter = New System.Windows.Forms.Button
        Me.ButtonGetOrders = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.CheckBoxSelect = New System.Windows.Forms.CheckBox
        Me.GrpSize = New System.Windows.Forms.GroupBox
        Me.lblMinus = New System.Windows.Forms.Label
        Me.btnSizeSub = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TextBoxTotalAmount = New System.Windows.Forms.TextBox
        Me.GridTrimDetails = New AxFPUSpreadADO.AxfpSpread
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ComboBoxPayMode = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBoxPaymentTerms = New System.Windows.Forms.TextBox
        Me.TextBoxLCTerms = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBoxBillAddress4 = New System.Windows.Forms.TextBox
        Me.TextBoxBillAddress3 = New System.Windows.Forms.TextBox
        Me.TextBoxBillAddress2 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBoxBillAddress1 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.CheckBoxSameAs = New System.Windows.Forms.CheckBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBoxBank = New System.Windows.Forms.TextBox
        Me.LabelBank = New System.Windows.Forms.Label
        Me.TextBoxDeliveryAddress4 = New System.Windows.Forms.TextBox
        Me.TextBoxDeliveryAddress3 = New System.Windows.Forms.TextBox
        Me.TextBoxDeliveryAddress2 = New System.Windows.Forms.TextBox
        Me.TextBoxDeliveryAddress1 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnAdd_Fab = New System.Windows.Forms.Button
        Me.btnSub_Fab = New System.Windows.Forms.Button
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.TextBoxSaveAsTemplate = New System.Windows.Forms.TextBox
        Me.ButtonSaveAsTemplate = New System.Windows.Forms.Button
        Me.TextBoxTemplate = New System.Windows.Forms.TextBox
        Me.LabelLoadFromTemplate = New System.Windows.Forms.Label
        Me.GridTemplate = New AxFPUSpreadADO.AxfpSpread
        Me.AxfpSpread2 = New AxFPUSpreadADO.AxfpSpread
        Me.LabelAttachment = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlType.SuspendLayout()
        Me.pnlPoType.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GridMultipleOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GrpSize.SuspendLayout()
        CType(Me.GridTrimDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.GridTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(973, 39)
        Me.tbrGeneral.TabIndex = 114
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
        Me.Panel2.Location = New System.Drawing.Point(4, 44)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(966, 25)
        Me.Panel2.TabIndex = 150
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(436, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(130, 14)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Trim Purchase Order"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBoxSource)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.LabelCurrency)
        Me.GroupBox1.Controls.Add(Me.TextBoxCurrency)
        Me.GroupBox1.Controls.Add(Me.TextBoxCompany)
        Me.GroupBox1.Controls.Add(Me.LabelCompany)
        Me.GroupBox1.Controls.Add(Me.TextBoxPONo)
        Me.GroupBox1.Controls.Add(Me.LabelPONo)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerPODate)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerDelDate)
        Me.GroupBox1.Controls.Add(Me.lblVendor_)
        Me.GroupBox1.Controls.Add(Me.TextBoxVendor)
        Me.GroupBox1.Controls.Add(Me.LabelVendor)
        Me.GroupBox1.Controls.Add(Me.pnlType)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.pnlPoType)
        Me.GroupBox1.Controls.Add(Me.lblDesign)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(962, 76)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'ComboBoxSource
        '
        Me.ComboBoxSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSource.FormattingEnabled = True
        Me.ComboBoxSource.Items.AddRange(New Object() {"Local", "Import"})
        Me.ComboBoxSource.Location = New System.Drawing.Point(844, 46)
        Me.ComboBoxSource.Name = "ComboBoxSource"
        Me.ComboBoxSource.Size = New System.Drawing.Size(84, 21)
        Me.ComboBoxSource.TabIndex = 86
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(784, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "Source"
        '
        'LabelCurrency
        '
        Me.LabelCurrency.AutoSize = True
        Me.LabelCurrency.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCurrency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCurrency.Location = New System.Drawing.Point(607, 48)
        Me.LabelCurrency.Name = "LabelCurrency"
        Me.LabelCurrency.Size = New System.Drawing.Size(39, 13)
        Me.LabelCurrency.TabIndex = 84
        Me.LabelCurrency.Text = "Curr."
        '
        'TextBoxCurrency
        '
        Me.TextBoxCurrency.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxCurrency.Location = New System.Drawing.Point(677, 45)
        Me.TextBoxCurrency.Name = "TextBoxCurrency"
        Me.TextBoxCurrency.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxCurrency.TabIndex = 83
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.BackColor = System.Drawing.Color.White
        Me.TextBoxCompany.Location = New System.Drawing.Point(677, 18)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.Size = New System.Drawing.Size(251, 20)
        Me.TextBoxCompany.TabIndex = 81
        '
        'LabelCompany
        '
        Me.LabelCompany.AutoSize = True
        Me.LabelCompany.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCompany.Location = New System.Drawing.Point(607, 21)
        Me.LabelCompany.Name = "LabelCompany"
        Me.LabelCompany.Size = New System.Drawing.Size(67, 13)
        Me.LabelCompany.TabIndex = 82
        Me.LabelCompany.Text = "Company"
        '
        'TextBoxPONo
        '
        Me.TextBoxPONo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxPONo.Location = New System.Drawing.Point(240, 43)
        Me.TextBoxPONo.Name = "TextBoxPONo"
        Me.TextBoxPONo.Size = New System.Drawing.Size(89, 20)
        Me.TextBoxPONo.TabIndex = 79
        '
        'LabelPONo
        '
        Me.LabelPONo.AutoSize = True
        Me.LabelPONo.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPONo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPONo.Location = New System.Drawing.Point(175, 46)
        Me.LabelPONo.Name = "LabelPONo"
        Me.LabelPONo.Size = New System.Drawing.Size(52, 13)
        Me.LabelPONo.TabIndex = 80
        Me.LabelPONo.Text = "Po. No."
        '
        'DateTimePickerPODate
        '
        Me.DateTimePickerPODate.AllowDrop = True
        Me.DateTimePickerPODate.Enabled = False
        Me.DateTimePickerPODate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerPODate.Location = New System.Drawing.Point(378, 44)
        Me.DateTimePickerPODate.Name = "DateTimePickerPODate"
        Me.DateTimePickerPODate.Size = New System.Drawing.Size(83, 20)
        Me.DateTimePickerPODate.TabIndex = 76
        '
        'Label10
        '
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(328, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 13)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "Po. Dt."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(461, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 13)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = "Del. Dt."
        '
        'DateTimePickerDelDate
        '
        Me.DateTimePickerDelDate.AllowDrop = True
        Me.DateTimePickerDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerDelDate.Location = New System.Drawing.Point(516, 44)
        Me.DateTimePickerDelDate.Name = "DateTimePickerDelDate"
        Me.DateTimePickerDelDate.Size = New System.Drawing.Size(84, 20)
        Me.DateTimePickerDelDate.TabIndex = 73
        '
        'lblVendor_
        '
        Me.lblVendor_.AutoSize = True
        Me.lblVendor_.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendor_.ForeColor = System.Drawing.Color.Red
        Me.lblVendor_.Location = New System.Drawing.Point(225, 18)
        Me.lblVendor_.Name = "lblVendor_"
        Me.lblVendor_.Size = New System.Drawing.Size(15, 13)
        Me.lblVendor_.TabIndex = 71
        Me.lblVendor_.Text = "*"
        '
        'TextBoxVendor
        '
        Me.TextBoxVendor.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxVendor.Location = New System.Drawing.Point(240, 17)
        Me.TextBoxVendor.Name = "TextBoxVendor"
        Me.TextBoxVendor.Size = New System.Drawing.Size(360, 20)
        Me.TextBoxVendor.TabIndex = 1
        '
        'LabelVendor
        '
        Me.LabelVendor.AutoSize = True
        Me.LabelVendor.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVendor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelVendor.Location = New System.Drawing.Point(175, 19)
        Me.LabelVendor.Name = "LabelVendor"
        Me.LabelVendor.Size = New System.Drawing.Size(53, 13)
        Me.LabelVendor.TabIndex = 70
        Me.LabelVendor.Text = "Vendor"
        '
        'pnlType
        '
        Me.pnlType.BackColor = System.Drawing.Color.White
        Me.pnlType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlType.Controls.Add(Me.RatioButtonAddition)
        Me.pnlType.Controls.Add(Me.RatioButtonRegular)
        Me.pnlType.Location = New System.Drawing.Point(89, 30)
        Me.pnlType.Name = "pnlType"
        Me.pnlType.Size = New System.Drawing.Size(79, 40)
        Me.pnlType.TabIndex = 19
        '
        'RatioButtonAddition
        '
        Me.RatioButtonAddition.Enabled = False
        Me.RatioButtonAddition.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RatioButtonAddition.ForeColor = System.Drawing.Color.Blue
        Me.RatioButtonAddition.Location = New System.Drawing.Point(7, 19)
        Me.RatioButtonAddition.Name = "RatioButtonAddition"
        Me.RatioButtonAddition.Size = New System.Drawing.Size(63, 16)
        Me.RatioButtonAddition.TabIndex = 14
        Me.RatioButtonAddition.Text = "Additional"
        '
        'RatioButtonRegular
        '
        Me.RatioButtonRegular.Checked = True
        Me.RatioButtonRegular.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RatioButtonRegular.ForeColor = System.Drawing.Color.Blue
        Me.RatioButtonRegular.Location = New System.Drawing.Point(7, 0)
        Me.RatioButtonRegular.Name = "RatioButtonRegular"
        Me.RatioButtonRegular.Size = New System.Drawing.Size(63, 16)
        Me.RatioButtonRegular.TabIndex = 13
        Me.RatioButtonRegular.TabStop = True
        Me.RatioButtonRegular.Text = "Regular"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(89, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 20)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlPoType
        '
        Me.pnlPoType.BackColor = System.Drawing.Color.White
        Me.pnlPoType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPoType.Controls.Add(Me.RadioButtonGeneral)
        Me.pnlPoType.Controls.Add(Me.RadioButtonOrder)
        Me.pnlPoType.Location = New System.Drawing.Point(9, 30)
        Me.pnlPoType.Name = "pnlPoType"
        Me.pnlPoType.Size = New System.Drawing.Size(81, 40)
        Me.pnlPoType.TabIndex = 17
        '
        'RadioButtonGeneral
        '
        Me.RadioButtonGeneral.Enabled = False
        Me.RadioButtonGeneral.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButtonGeneral.ForeColor = System.Drawing.Color.Blue
        Me.RadioButtonGeneral.Location = New System.Drawing.Point(3, 19)
        Me.RadioButtonGeneral.Name = "RadioButtonGeneral"
        Me.RadioButtonGeneral.Size = New System.Drawing.Size(73, 16)
        Me.RadioButtonGeneral.TabIndex = 14
        Me.RadioButtonGeneral.Text = "General"
        Me.RadioButtonGeneral.Visible = False
        '
        'RadioButtonOrder
        '
        Me.RadioButtonOrder.Checked = True
        Me.RadioButtonOrder.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButtonOrder.ForeColor = System.Drawing.Color.Blue
        Me.RadioButtonOrder.Location = New System.Drawing.Point(3, 2)
        Me.RadioButtonOrder.Name = "RadioButtonOrder"
        Me.RadioButtonOrder.Size = New System.Drawing.Size(69, 16)
        Me.RadioButtonOrder.TabIndex = 13
        Me.RadioButtonOrder.TabStop = True
        Me.RadioButtonOrder.Text = "Order"
        '
        'lblDesign
        '
        Me.lblDesign.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDesign.ForeColor = System.Drawing.Color.White
        Me.lblDesign.Location = New System.Drawing.Point(9, 11)
        Me.lblDesign.Name = "lblDesign"
        Me.lblDesign.Size = New System.Drawing.Size(81, 20)
        Me.lblDesign.TabIndex = 16
        Me.lblDesign.Text = "Purchase For"
        Me.lblDesign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBoxItem)
        Me.GroupBox2.Controls.Add(Me.LabelItem)
        Me.GroupBox2.Controls.Add(Me.ComboBoxSourceType)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.ComboBoxShow)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TextBoxBuyer)
        Me.GroupBox2.Controls.Add(Me.LabelBuyer)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 150)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(342, 100)
        Me.GroupBox2.TabIndex = 152
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filtering Conditions(Optional)"
        '
        'TextBoxItem
        '
        Me.TextBoxItem.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxItem.Location = New System.Drawing.Point(61, 72)
        Me.TextBoxItem.Name = "TextBoxItem"
        Me.TextBoxItem.Size = New System.Drawing.Size(275, 20)
        Me.TextBoxItem.TabIndex = 91
        '
        'LabelItem
        '
        Me.LabelItem.AutoSize = True
        Me.LabelItem.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelItem.Location = New System.Drawing.Point(7, 75)
        Me.LabelItem.Name = "LabelItem"
        Me.LabelItem.Size = New System.Drawing.Size(38, 13)
        Me.LabelItem.TabIndex = 92
        Me.LabelItem.Text = "Item"
        '
        'ComboBoxSourceType
        '
        Me.ComboBoxSourceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSourceType.FormattingEnabled = True
        Me.ComboBoxSourceType.Location = New System.Drawing.Point(249, 45)
        Me.ComboBoxSourceType.Name = "ComboBoxSourceType"
        Me.ComboBoxSourceType.Size = New System.Drawing.Size(84, 21)
        Me.ComboBoxSourceType.TabIndex = 90
        '
        'Label12
        '
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(156, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 13)
        Me.Label12.TabIndex = 89
        Me.Label12.Text = "Source Type"
        '
        'ComboBoxShow
        '
        Me.ComboBoxShow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxShow.FormattingEnabled = True
        Me.ComboBoxShow.Items.AddRange(New Object() {"Both", "Trims", "Packing"})
        Me.ComboBoxShow.Location = New System.Drawing.Point(61, 45)
        Me.ComboBoxShow.Name = "ComboBoxShow"
        Me.ComboBoxShow.Size = New System.Drawing.Size(93, 21)
        Me.ComboBoxShow.TabIndex = 88
        '
        'Label5
        '
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(6, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 87
        Me.Label5.Text = "Show"
        '
        'TextBoxBuyer
        '
        Me.TextBoxBuyer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxBuyer.Location = New System.Drawing.Point(61, 19)
        Me.TextBoxBuyer.Name = "TextBoxBuyer"
        Me.TextBoxBuyer.Size = New System.Drawing.Size(273, 20)
        Me.TextBoxBuyer.TabIndex = 67
        '
        'LabelBuyer
        '
        Me.LabelBuyer.AutoSize = True
        Me.LabelBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBuyer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBuyer.Location = New System.Drawing.Point(7, 22)
        Me.LabelBuyer.Name = "LabelBuyer"
        Me.LabelBuyer.Size = New System.Drawing.Size(45, 13)
        Me.LabelBuyer.TabIndex = 68
        Me.LabelBuyer.Text = "Buyer"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GridMultipleOrder)
        Me.GroupBox3.Location = New System.Drawing.Point(468, 145)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(498, 158)
        Me.GroupBox3.TabIndex = 153
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Mulitple Orders"
        '
        'GridMultipleOrder
        '
        Me.GridMultipleOrder.DataSource = Nothing
        Me.GridMultipleOrder.Location = New System.Drawing.Point(6, 14)
        Me.GridMultipleOrder.Name = "GridMultipleOrder"
        Me.GridMultipleOrder.OcxState = CType(resources.GetObject("GridMultipleOrder.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridMultipleOrder.Size = New System.Drawing.Size(485, 141)
        Me.GridMultipleOrder.TabIndex = 0
        '
        'ButtonApplyFilter
        '
        Me.ButtonApplyFilter.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ButtonApplyFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonApplyFilter.Location = New System.Drawing.Point(359, 188)
        Me.ButtonApplyFilter.Name = "ButtonApplyFilter"
        Me.ButtonApplyFilter.Size = New System.Drawing.Size(99, 27)
        Me.ButtonApplyFilter.TabIndex = 155
        Me.ButtonApplyFilter.Text = "Apply Filter >>>"
        Me.ButtonApplyFilter.UseVisualStyleBackColor = True
        '
        'ButtonGetOrders
        '
        Me.ButtonGetOrders.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ButtonGetOrders.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGetOrders.Location = New System.Drawing.Point(359, 222)
        Me.ButtonGetOrders.Name = "ButtonGetOrders"
        Me.ButtonGetOrders.Size = New System.Drawing.Size(99, 28)
        Me.ButtonGetOrders.TabIndex = 156
        Me.ButtonGetOrders.Text = "Get Orders"
        Me.ButtonGetOrders.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Location = New System.Drawing.Point(4, 305)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(962, 302)
        Me.Panel1.TabIndex = 154
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(958, 298)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.CheckBoxSelect)
        Me.TabPage1.Controls.Add(Me.GrpSize)
        Me.TabPage1.Controls.Add(Me.TextBoxTotalAmount)
        Me.TabPage1.Controls.Add(Me.GridTrimDetails)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(950, 272)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Item Details"
        '
        'CheckBoxSelect
        '
        Me.CheckBoxSelect.AllowDrop = True
        Me.CheckBoxSelect.ForeColor = System.Drawing.Color.Blue
        Me.CheckBoxSelect.Location = New System.Drawing.Point(47, 16)
        Me.CheckBoxSelect.Name = "CheckBoxSelect"
        Me.CheckBoxSelect.Size = New System.Drawing.Size(13, 13)
        Me.CheckBoxSelect.TabIndex = 158
        '
        'GrpSize
        '
        Me.GrpSize.Controls.Add(Me.lblMinus)
        Me.GrpSize.Controls.Add(Me.btnSizeSub)
        Me.GrpSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrpSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrpSize.Location = New System.Drawing.Point(3, 228)
        Me.GrpSize.Name = "GrpSize"
        Me.GrpSize.Size = New System.Drawing.Size(136, 33)
        Me.GrpSize.TabIndex = 127
        Me.GrpSize.TabStop = False
        '
        'lblMinus
        '
        Me.lblMinus.AutoSize = True
        Me.lblMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinus.ForeColor = System.Drawing.Color.Black
        Me.lblMinus.Location = New System.Drawing.Point(32, 14)
        Me.lblMinus.Name = "lblMinus"
        Me.lblMinus.Size = New System.Drawing.Size(96, 13)
        Me.lblMinus.TabIndex = 22
        Me.lblMinus.Text = "Delete Active Row"
        '
        'btnSizeSub
        '
        Me.btnSizeSub.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSizeSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSizeSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSizeSub.ImageIndex = 1
        Me.btnSizeSub.ImageList = Me.ImageList1
        Me.btnSizeSub.Location = New System.Drawing.Point(1, 6)
        Me.btnSizeSub.Name = "btnSizeSub"
        Me.btnSizeSub.Size = New System.Drawing.Size(26, 23)
        Me.btnSizeSub.TabIndex = 1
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
        'TextBoxTotalAmount
        '
        Me.TextBoxTotalAmount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxTotalAmount.Location = New System.Drawing.Point(827, 239)
        Me.TextBoxTotalAmount.Name = "TextBoxTotalAmount"
        Me.TextBoxTotalAmount.ReadOnly = True
        Me.TextBoxTotalAmount.Size = New System.Drawing.Size(119, 20)
        Me.TextBoxTotalAmount.TabIndex = 80
        Me.TextBoxTotalAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GridTrimDetails
        '
        Me.GridTrimDetails.DataSource = Nothing
        Me.GridTrimDetails.Location = New System.Drawing.Point(3, 3)
        Me.GridTrimDetails.Name = "GridTrimDetails"
        Me.GridTrimDetails.OcxState = CType(resources.GetObject("GridTrimDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridTrimDetails.Size = New System.Drawing.Size(944, 225)
        Me.GridTrimDetails.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(950, 272)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Delivery Details"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ComboBoxPayMode)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.TextBoxPaymentTerms)
        Me.GroupBox5.Controls.Add(Me.TextBoxLCTerms)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.TextBoxBillAddress4)
        Me.GroupBox5.Controls.Add(Me.TextBoxBillAddress3)
        Me.GroupBox5.Controls.Add(Me.TextBoxBillAddress2)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.TextBoxBillAddress1)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Location = New System.Drawing.Point(464, 9)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(468, 206)
        Me.GroupBox5.TabIndex = 154
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Bill At"
        '
        'ComboBoxPayMode
        '
        Me.ComboBoxPayMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPayMode.FormattingEnabled = True
        Me.ComboBoxPayMode.Items.AddRange(New Object() {"CNF", "C&F AIR", "C&F Sea"})
        Me.ComboBoxPayMode.Location = New System.Drawing.Point(118, 179)
        Me.ComboBoxPayMode.Name = "ComboBoxPayMode"
        Me.ComboBoxPayMode.Size = New System.Drawing.Size(136, 21)
        Me.ComboBoxPayMode.TabIndex = 157
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(8, 105)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(72, 13)
        Me.Label24.TabIndex = 155
        Me.Label24.Text = "Address 4"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(8, 183)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(102, 13)
        Me.Label25.TabIndex = 156
        Me.Label25.Text = "Payment Mode"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(7, 157)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(109, 13)
        Me.Label23.TabIndex = 103
        Me.Label23.Text = "Payment Terms"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(7, 79)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 13)
        Me.Label21.TabIndex = 101
        Me.Label21.Text = "Address 3"
        '
        'TextBoxPaymentTerms
        '
        Me.TextBoxPaymentTerms.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxPaymentTerms.Location = New System.Drawing.Point(118, 150)
        Me.TextBoxPaymentTerms.MaxLength = 100
        Me.TextBoxPaymentTerms.Name = "TextBoxPaymentTerms"
        Me.TextBoxPaymentTerms.Size = New System.Drawing.Size(339, 20)
        Me.TextBoxPaymentTerms.TabIndex = 97
        '
        'TextBoxLCTerms
        '
        Me.TextBoxLCTerms.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxLCTerms.Location = New System.Drawing.Point(117, 124)
        Me.TextBoxLCTerms.MaxLength = 100
        Me.TextBoxLCTerms.Name = "TextBoxLCTerms"
        Me.TextBoxLCTerms.Size = New System.Drawing.Size(339, 20)
        Me.TextBoxLCTerms.TabIndex = 95
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(8, 131)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(67, 13)
        Me.Label16.TabIndex = 96
        Me.Label16.Text = "LC Terms"
        '
        'TextBoxBillAddress4
        '
        Me.TextBoxBillAddress4.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxBillAddress4.Location = New System.Drawing.Point(117, 98)
        Me.TextBoxBillAddress4.MaxLength = 100
        Me.TextBoxBillAddress4.Name = "TextBoxBillAddress4"
        Me.TextBoxBillAddress4.Size = New System.Drawing.Size(339, 20)
        Me.TextBoxBillAddress4.TabIndex = 94
        '
        'TextBoxBillAddress3
        '
        Me.TextBoxBillAddress3.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxBillAddress3.Location = New System.Drawing.Point(117, 72)
        Me.TextBoxBillAddress3.MaxLength = 100
        Me.TextBoxBillAddress3.Name = "TextBoxBillAddress3"
        Me.TextBoxBillAddress3.Size = New System.Drawing.Size(339, 20)
        Me.TextBoxBillAddress3.TabIndex = 93
        '
        'TextBoxBillAddress2
        '
        Me.TextBoxBillAddress2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxBillAddress2.Location = New System.Drawing.Point(117, 46)
        Me.TextBoxBillAddress2.MaxLength = 100
        Me.TextBoxBillAddress2.Name = "TextBoxBillAddress2"
        Me.TextBoxBillAddress2.Size = New System.Drawing.Size(339, 20)
        Me.TextBoxBillAddress2.TabIndex = 91
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(7, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 13)
        Me.Label18.TabIndex = 92
        Me.Label18.Text = "Address 2"
        '
        'TextBoxBillAddress1
        '
        Me.TextBoxBillAddress1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxBillAddress1.Location = New System.Drawing.Point(117, 19)
        Me.TextBoxBillAddress1.MaxLength = 100
        Me.TextBoxBillAddress1.Name = "TextBoxBillAddress1"
        Me.TextBoxBillAddress1.Size = New System.Drawing.Size(340, 20)
        Me.TextBoxBillAddress1.TabIndex = 67
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(7, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 13)
        Me.Label19.TabIndex = 68
        Me.Label19.Text = "Address 1"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckBoxSameAs)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.TextBoxBank)
        Me.GroupBox4.Controls.Add(Me.LabelBank)
        Me.GroupBox4.Controls.Add(Me.TextBoxDeliveryAddress4)
        Me.GroupBox4.Controls.Add(Me.TextBoxDeliveryAddress3)
        Me.GroupBox4.Controls.Add(Me.TextBoxDeliveryAddress2)
        Me.GroupBox4.Controls.Add(Me.TextBoxDeliveryAddress1)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Location = New System.Drawing.Point(21, 9)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(433, 156)
        Me.GroupBox4.TabIndex = 153
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Delivery At"
        '
        'CheckBoxSameAs
        '
        Me.CheckBoxSameAs.Location = New System.Drawing.Point(257, -1)
        Me.CheckBoxSameAs.Name = "CheckBoxSameAs"
        Me.CheckBoxSameAs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBoxSameAs.Size = New System.Drawing.Size(160, 18)
        Me.CheckBoxSameAs.TabIndex = 160
        Me.CheckBoxSameAs.Text = "Same as Delivery Address"
        Me.CheckBoxSameAs.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(6, 105)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(72, 13)
        Me.Label27.TabIndex = 156
        Me.Label27.Text = "Address 4"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(6, 79)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 13)
        Me.Label26.TabIndex = 102
        Me.Label26.Text = "Address 3"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(7, 53)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 13)
        Me.Label14.TabIndex = 97
        Me.Label14.Text = "Address 2"
        '
        'TextBoxBank
        '
        Me.TextBoxBank.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxBank.Location = New System.Drawing.Point(95, 124)
        Me.TextBoxBank.Name = "TextBoxBank"
        Me.TextBoxBank.Size = New System.Drawing.Size(324, 20)
        Me.TextBoxBank.TabIndex = 95
        '
        'LabelBank
        '
        Me.LabelBank.AutoSize = True
        Me.LabelBank.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBank.Location = New System.Drawing.Point(6, 127)
        Me.LabelBank.Name = "LabelBank"
        Me.LabelBank.Size = New System.Drawing.Size(39, 13)
        Me.LabelBank.TabIndex = 96
        Me.LabelBank.Text = "Bank"
        '
        'TextBoxDeliveryAddress4
        '
        Me.TextBoxDeliveryAddress4.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxDeliveryAddress4.Location = New System.Drawing.Point(95, 98)
        Me.TextBoxDeliveryAddress4.MaxLength = 100
        Me.TextBoxDeliveryAddress4.Name = "TextBoxDeliveryAddress4"
        Me.TextBoxDeliveryAddress4.Size = New System.Drawing.Size(324, 20)
        Me.TextBoxDeliveryAddress4.TabIndex = 94
        '
        'TextBoxDeliveryAddress3
        '
        Me.TextBoxDeliveryAddress3.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxDeliveryAddress3.Location = New System.Drawing.Point(95, 72)
        Me.TextBoxDeliveryAddress3.MaxLength = 100
        Me.TextBoxDeliveryAddress3.Name = "TextBoxDeliveryAddress3"
        Me.TextBoxDeliveryAddress3.Size = New System.Drawing.Size(324, 20)
        Me.TextBoxDeliveryAddress3.TabIndex = 93
        '
        'TextBoxDeliveryAddress2
        '
        Me.TextBoxDeliveryAddress2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxDeliveryAddress2.Location = New System.Drawing.Point(95, 46)
        Me.TextBoxDeliveryAddress2.MaxLength = 100
        Me.TextBoxDeliveryAddress2.Name = "TextBoxDeliveryAddress2"
        Me.TextBoxDeliveryAddress2.Size = New System.Drawing.Size(324, 20)
        Me.TextBoxDeliveryAddress2.TabIndex = 91
        '
        'TextBoxDeliveryAddress1
        '
        Me.TextBoxDeliveryAddress1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxDeliveryAddress1.Location = New System.Drawing.Point(95, 19)
        Me.TextBoxDeliveryAddress1.MaxLength = 100
        Me.TextBoxDeliveryAddress1.Name = "TextBoxDeliveryAddress1"
        Me.TextBoxDeliveryAddress1.Size = New System.Drawing.Size(324, 20)
        Me.TextBoxDeliveryAddress1.TabIndex = 67
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(7, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 13)
        Me.Label17.TabIndex = 68
        Me.Label17.Text = "Address 1"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.TextBoxSaveAsTemplate)
        Me.TabPage2.Controls.Add(Me.ButtonSaveAsTemplate)
        Me.TabPage2.Controls.Add(Me.TextBoxTemplate)
        Me.TabPage2.Controls.Add(Me.LabelLoadFromTemplate)
        Me.TabPage2.Controls.Add(Me.GridTemplate)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(950, 272)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Terms And Conditions"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(394, 5)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(12, 7)
        Me.Label22.TabIndex = 161
        Me.Label22.Text = "*"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnAdd_Fab)
        Me.GroupBox6.Controls.Add(Me.btnSub_Fab)
        Me.GroupBox6.Location = New System.Drawing.Point(73, 233)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(64, 32)
        Me.GroupBox6.TabIndex = 160
        Me.GroupBox6.TabStop = False
        '
        'btnAdd_Fab
        '
        Me.btnAdd_Fab.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAdd_Fab.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd_Fab.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAdd_Fab.Image = CType(resources.GetObject("btnAdd_Fab.Image"), System.Drawing.Image)
        Me.btnAdd_Fab.Location = New System.Drawing.Point(4, 8)
        Me.btnAdd_Fab.Name = "btnAdd_Fab"
        Me.btnAdd_Fab.Size = New System.Drawing.Size(24, 20)
        Me.btnAdd_Fab.TabIndex = 159
        Me.btnAdd_Fab.UseVisualStyleBackColor = False
        '
        'btnSub_Fab
        '
        Me.btnSub_Fab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSub_Fab.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSub_Fab.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSub_Fab.ImageIndex = 8
        Me.btnSub_Fab.ImageList = Me.imgIcon
        Me.btnSub_Fab.Location = New System.Drawing.Point(32, 7)
        Me.btnSub_Fab.Name = "btnSub_Fab"
        Me.btnSub_Fab.Size = New System.Drawing.Size(26, 23)
        Me.btnSub_Fab.TabIndex = 158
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
        'TextBoxSaveAsTemplate
        '
        Me.TextBoxSaveAsTemplate.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxSaveAsTemplate.Location = New System.Drawing.Point(409, 240)
        Me.TextBoxSaveAsTemplate.Name = "TextBoxSaveAsTemplate"
        Me.TextBoxSaveAsTemplate.Size = New System.Drawing.Size(292, 20)
        Me.TextBoxSaveAsTemplate.TabIndex = 158
        '
        'ButtonSaveAsTemplate
        '
        Me.ButtonSaveAsTemplate.Location = New System.Drawing.Point(241, 236)
        Me.ButtonSaveAsTemplate.Name = "ButtonSaveAsTemplate"
        Me.ButtonSaveAsTemplate.Size = New System.Drawing.Size(162, 27)
        Me.ButtonSaveAsTemplate.TabIndex = 157
        Me.ButtonSaveAsTemplate.Text = "Save As Template"
        Me.ButtonSaveAsTemplate.UseVisualStyleBackColor = True
        '
        'TextBoxTemplate
        '
        Me.TextBoxTemplate.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxTemplate.Location = New System.Drawing.Point(409, 9)
        Me.TextBoxTemplate.Name = "TextBoxTemplate"
        Me.TextBoxTemplate.Size = New System.Drawing.Size(275, 20)
        Me.TextBoxTemplate.TabIndex = 93
        '
        'LabelLoadFromTemplate
        '
        Me.LabelLoadFromTemplate.AutoSize = True
        Me.LabelLoadFromTemplate.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLoadFromTemplate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelLoadFromTemplate.Location = New System.Drawing.Point(262, 13)
        Me.LabelLoadFromTemplate.Name = "LabelLoadFromTemplate"
        Me.LabelLoadFromTemplate.Size = New System.Drawing.Size(141, 13)
        Me.LabelLoadFromTemplate.TabIndex = 94
        Me.LabelLoadFromTemplate.Text = "Load From Template"
        '
        'GridTemplate
        '
        Me.GridTemplate.DataSource = Nothing
        Me.GridTemplate.Location = New System.Drawing.Point(73, 35)
        Me.GridTemplate.Name = "GridTemplate"
        Me.GridTemplate.OcxState = CType(resources.GetObject("GridTemplate.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridTemplate.Size = New System.Drawing.Size(811, 199)
        Me.GridTemplate.TabIndex = 0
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
        'LabelAttachment
        '
        Me.LabelAttachment.AutoSize = True
        Me.LabelAttachment.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAttachment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAttachment.Location = New System.Drawing.Point(374, 286)
        Me.LabelAttachment.Name = "LabelAttachment"
        Me.LabelAttachment.Size = New System.Drawing.Size(89, 13)
        Me.LabelAttachment.TabIndex = 157
        Me.LabelAttachment.Text = "Attachments"
        '
        'FormTrimPurchase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(973, 614)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelAttachment)
        Me.Controls.Add(Me.ButtonGetOrders)
        Me.Controls.Add(Me.ButtonApplyFilter)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "FormTrimPurchase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trim Purchase"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlType.ResumeLayout(False)
        Me.pnlPoType.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.GridMultipleOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GrpSize.ResumeLayout(False)
        Me.GrpSize.PerformLayout()
        CType(Me.GridTrimDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.GridTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
