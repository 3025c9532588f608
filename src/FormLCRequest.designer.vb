Partial Class FormLCRequest
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormLCRequest))
        Me.tbrGeneral = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBoxBuyer = New System.Windows.Forms.TextBox()
        Me.LabelBuyer = New System.Windows.Forms.Label()
        Me.TextBoxPresentPeriod = New System.Windows.Forms.TextBox()
        Me.TextBoxCurrency = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LabelFactoryBank = New System.Windows.Forms.Label()
        Me.TextBoxFactoryBank = New System.Windows.Forms.TextBox()
        Me.TextBoxPayMents = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxLCValue = New System.Windows.Forms.TextBox()
        Me.TextBoxAttenPerson = New System.Windows.Forms.TextBox()
        Me.LabelFactory = New System.Windows.Forms.Label()
        Me.TextBoxFactory = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBoxSupplier = New System.Windows.Forms.TextBox()
        Me.LabelSupplierBank = New System.Windows.Forms.Label()
        Me.DateTimePickerLCReqDate = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DateTimePickerShipmentDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelCurrency = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LabelLcReqNO = New System.Windows.Forms.Label()
        Me.TextBoxLCReqNo = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GridLCRequest = New AxFPUSpreadADO.AxfpSpread()
        Me.lblGoodsDesc = New System.Windows.Forms.Label()
        Me.TextBoxtGoodsDesc = New System.Windows.Forms.TextBox()
        Me.ButtonAddrow = New System.Windows.Forms.Button()
        Me.ButtonDeleteRow = New System.Windows.Forms.Button()
        Me.TabControlLcRequest = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.RichTextBoxFooter = New System.Windows.Forms.RichTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RichTextBoxHeader = New System.Windows.Forms.RichTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RichTextBoxSubject = New System.Windows.Forms.RichTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxTotalBuyerAmount = New System.Windows.Forms.TextBox()
        Me.TextBoxFactoryAmountTotal = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxTotalOrderQuantity = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.GridLCRequest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlLcRequest.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel3.SuspendLayout()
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
        Me.tbrGeneral.Size = New System.Drawing.Size(957, 39)
        Me.tbrGeneral.TabIndex = 120
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Inser A New Record"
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
        Me.ToolBarButton6.ToolTipText = "Cancle The Current Action"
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
        Me.ToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search A Record"
        Me.ToolBarButton9.Visible = False
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print "
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(1, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(946, 114)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.TextBoxBuyer)
        Me.GroupBox1.Controls.Add(Me.LabelBuyer)
        Me.GroupBox1.Controls.Add(Me.TextBoxPresentPeriod)
        Me.GroupBox1.Controls.Add(Me.TextBoxCurrency)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.LabelFactoryBank)
        Me.GroupBox1.Controls.Add(Me.TextBoxFactoryBank)
        Me.GroupBox1.Controls.Add(Me.TextBoxPayMents)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TextBoxLCValue)
        Me.GroupBox1.Controls.Add(Me.TextBoxAttenPerson)
        Me.GroupBox1.Controls.Add(Me.LabelFactory)
        Me.GroupBox1.Controls.Add(Me.TextBoxFactory)
        Me.GroupBox1.Controls.Add(Me.Label72)
        Me.GroupBox1.Controls.Add(Me.TextBoxSupplier)
        Me.GroupBox1.Controls.Add(Me.LabelSupplierBank)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerLCReqDate)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerShipmentDate)
        Me.GroupBox1.Controls.Add(Me.LabelCurrency)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.LabelLcReqNO)
        Me.GroupBox1.Controls.Add(Me.TextBoxLCReqNo)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(937, 107)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(367, 33)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 15)
        Me.Label18.TabIndex = 149
        Me.Label18.Text = "*"
        '
        'TextBoxBuyer
        '
        Me.TextBoxBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBuyer.Location = New System.Drawing.Point(381, 34)
        Me.TextBoxBuyer.Name = "TextBoxBuyer"
        Me.TextBoxBuyer.Size = New System.Drawing.Size(259, 20)
        Me.TextBoxBuyer.TabIndex = 4
        '
        'LabelBuyer
        '
        Me.LabelBuyer.AutoSize = True
        Me.LabelBuyer.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBuyer.Location = New System.Drawing.Point(289, 38)
        Me.LabelBuyer.Name = "LabelBuyer"
        Me.LabelBuyer.Size = New System.Drawing.Size(43, 13)
        Me.LabelBuyer.TabIndex = 148
        Me.LabelBuyer.Text = "Buyer "
        '
        'TextBoxPresentPeriod
        '
        Me.TextBoxPresentPeriod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPresentPeriod.Location = New System.Drawing.Point(760, 34)
        Me.TextBoxPresentPeriod.MaxLength = 20
        Me.TextBoxPresentPeriod.Name = "TextBoxPresentPeriod"
        Me.TextBoxPresentPeriod.Size = New System.Drawing.Size(170, 20)
        Me.TextBoxPresentPeriod.TabIndex = COLFactoryCurr
        '
        'TextBoxCurrency
        '
        Me.TextBoxCurrency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCurrency.Location = New System.Drawing.Point(760, 58)
        Me.TextBoxCurrency.MaxLength = 10
        Me.TextBoxCurrency.Name = "TextBoxCurrency"
        Me.TextBoxCurrency.Size = New System.Drawing.Size(170, 20)
        Me.TextBoxCurrency.TabIndex = COLFactoryFOB
        Me.TextBoxCurrency.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(747, 57)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 15)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "*"
        Me.Label16.Visible = False
        '
        'LabelFactoryBank
        '
        Me.LabelFactoryBank.AutoSize = True
        Me.LabelFactoryBank.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFactoryBank.Location = New System.Drawing.Point(290, 13)
        Me.LabelFactoryBank.Name = "LabelFactoryBank"
        Me.LabelFactoryBank.Size = New System.Drawing.Size(81, 13)
        Me.LabelFactoryBank.TabIndex = 106
        Me.LabelFactoryBank.Text = "Factory Bank"
        '
        'TextBoxFactoryBank
        '
        Me.TextBoxFactoryBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFactoryBank.Location = New System.Drawing.Point(381, COLFactoryFOB)
        Me.TextBoxFactoryBank.Name = "TextBoxFactoryBank"
        Me.TextBoxFactoryBank.Size = New System.Drawing.Size(259, 20)
        Me.TextBoxFactoryBank.TabIndex = 7
        '
        'TextBoxPayMents
        '
        Me.TextBoxPayMents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPayMents.Location = New System.Drawing.Point(130, 81)
        Me.TextBoxPayMents.MaxLength = 100
        Me.TextBoxPayMents.Name = "TextBoxPayMents"
        Me.TextBoxPayMents.Size = New System.Drawing.Size(157, 20)
        Me.TextBoxPayMents.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(118, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 15)
        Me.Label12.TabIndex = 142
        Me.Label12.Text = "*"
        '
        'TextBoxLCValue
        '
        Me.TextBoxLCValue.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxLCValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxLCValue.Location = New System.Drawing.Point(381, 81)
        Me.TextBoxLCValue.MaxLength = 50
        Me.TextBoxLCValue.Name = "TextBoxLCValue"
        Me.TextBoxLCValue.ReadOnly = True
        Me.TextBoxLCValue.Size = New System.Drawing.Size(88, 20)
        Me.TextBoxLCValue.TabIndex = 8
        Me.TextBoxLCValue.TabStop = False
        '
        'TextBoxAttenPerson
        '
        Me.TextBoxAttenPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAttenPerson.Location = New System.Drawing.Point(130, 58)
        Me.TextBoxAttenPerson.MaxLength = 50
        Me.TextBoxAttenPerson.Name = "TextBoxAttenPerson"
        Me.TextBoxAttenPerson.Size = New System.Drawing.Size(157, 20)
        Me.TextBoxAttenPerson.TabIndex = 5
        '
        'LabelFactory
        '
        Me.LabelFactory.AutoSize = True
        Me.LabelFactory.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFactory.Location = New System.Drawing.Point(4, 14)
        Me.LabelFactory.Name = "LabelFactory"
        Me.LabelFactory.Size = New System.Drawing.Size(125, 13)
        Me.LabelFactory.TabIndex = 100
        Me.LabelFactory.Text = "Factory / Beneficiary"
        '
        'TextBoxFactory
        '
        Me.TextBoxFactory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFactory.Location = New System.Drawing.Point(130, 10)
        Me.TextBoxFactory.Name = "TextBoxFactory"
        Me.TextBoxFactory.Size = New System.Drawing.Size(157, 20)
        Me.TextBoxFactory.TabIndex = 1
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Red
        Me.Label72.Location = New System.Drawing.Point(118, 6)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(13, 15)
        Me.Label72.TabIndex = 139
        Me.Label72.Text = "*"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBoxSupplier
        '
        Me.TextBoxSupplier.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSupplier.Location = New System.Drawing.Point(381, 58)
        Me.TextBoxSupplier.Name = "TextBoxSupplier"
        Me.TextBoxSupplier.Size = New System.Drawing.Size(259, 20)
        Me.TextBoxSupplier.TabIndex = 8
        '
        'LabelSupplierBank
        '
        Me.LabelSupplierBank.AutoSize = True
        Me.LabelSupplierBank.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSupplierBank.Location = New System.Drawing.Point(290, 62)
        Me.LabelSupplierBank.Name = "LabelSupplierBank"
        Me.LabelSupplierBank.Size = New System.Drawing.Size(71, 13)
        Me.LabelSupplierBank.TabIndex = 112
        Me.LabelSupplierBank.Text = "Buyer Bank"
        '
        'DateTimePickerLCReqDate
        '
        Me.DateTimePickerLCReqDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerLCReqDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerLCReqDate.Location = New System.Drawing.Point(204, 34)
        Me.DateTimePickerLCReqDate.Name = "DateTimePickerLCReqDate"
        Me.DateTimePickerLCReqDate.Size = New System.Drawing.Size(83, 20)
        Me.DateTimePickerLCReqDate.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(645, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 13)
        Me.Label8.TabIndex = 110
        Me.Label8.Text = "Presentation Period"
        '
        'DateTimePickerShipmentDate
        '
        Me.DateTimePickerShipmentDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerShipmentDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerShipmentDate.Location = New System.Drawing.Point(760, 10)
        Me.DateTimePickerShipmentDate.Name = "DateTimePickerShipmentDate"
        Me.DateTimePickerShipmentDate.Size = New System.Drawing.Size(98, 20)
        Me.DateTimePickerShipmentDate.TabIndex = 10
        '
        'LabelCurrency
        '
        Me.LabelCurrency.AutoSize = True
        Me.LabelCurrency.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCurrency.Location = New System.Drawing.Point(645, 62)
        Me.LabelCurrency.Name = "LabelCurrency"
        Me.LabelCurrency.Size = New System.Drawing.Size(58, 13)
        Me.LabelCurrency.TabIndex = 102
        Me.LabelCurrency.Text = "Currency"
        Me.LabelCurrency.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(645, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "Shipment Date"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Atten Person"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 85)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 13)
        Me.Label10.TabIndex = 107
        Me.Label10.Text = "Payment"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(290, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 105
        Me.Label6.Text = "LC Value"
        '
        'LabelLcReqNO
        '
        Me.LabelLcReqNO.AutoSize = True
        Me.LabelLcReqNO.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLcReqNO.Location = New System.Drawing.Point(4, 38)
        Me.LabelLcReqNO.Name = "LabelLcReqNO"
        Me.LabelLcReqNO.Size = New System.Drawing.Size(99, 13)
        Me.LabelLcReqNO.TabIndex = 109
        Me.LabelLcReqNO.Text = "LC Req. NO/Date"
        '
        'TextBoxLCReqNo
        '
        Me.TextBoxLCReqNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxLCReqNo.Location = New System.Drawing.Point(130, 34)
        Me.TextBoxLCReqNo.MaxLength = 50
        Me.TextBoxLCReqNo.Name = "TextBoxLCReqNo"
        Me.TextBoxLCReqNo.Size = New System.Drawing.Size(72, 20)
        Me.TextBoxLCReqNo.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GridLCRequest)
        Me.Panel2.Location = New System.Drawing.Point(0, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(935, 263)
        Me.Panel2.TabIndex = 122
        '
        'GridLCRequest
        '
        Me.GridLCRequest.DataSource = Nothing
        Me.GridLCRequest.Location = New System.Drawing.Point(0, 0)
        Me.GridLCRequest.Name = "GridLCRequest"
        Me.GridLCRequest.OcxState = CType(resources.GetObject("GridLCRequest.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridLCRequest.Size = New System.Drawing.Size(933, 261)
        Me.GridLCRequest.TabIndex = COLFactoryCurr
        '
        'lblGoodsDesc
        '
        Me.lblGoodsDesc.AutoSize = True
        Me.lblGoodsDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGoodsDesc.ForeColor = System.Drawing.Color.Black
        Me.lblGoodsDesc.Location = New System.Drawing.Point(75, 461)
        Me.lblGoodsDesc.Name = "lblGoodsDesc"
        Me.lblGoodsDesc.Size = New System.Drawing.Size(72, 13)
        Me.lblGoodsDesc.TabIndex = 111
        Me.lblGoodsDesc.Text = "Goods Desc"
        '
        'TextBoxtGoodsDesc
        '
        Me.TextBoxtGoodsDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxtGoodsDesc.Location = New System.Drawing.Point(153, 457)
        Me.TextBoxtGoodsDesc.MaxLength = 100
        Me.TextBoxtGoodsDesc.Multiline = True
        Me.TextBoxtGoodsDesc.Name = "TextBoxtGoodsDesc"
        Me.TextBoxtGoodsDesc.Size = New System.Drawing.Size(343, 36)
        Me.TextBoxtGoodsDesc.TabIndex = 15
        '
        'ButtonAddrow
        '
        Me.ButtonAddrow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAddrow.Location = New System.Drawing.Point(4, 456)
        Me.ButtonAddrow.Name = "ButtonAddrow"
        Me.ButtonAddrow.Size = New System.Drawing.Size(29, 23)
        Me.ButtonAddrow.TabIndex = 13
        Me.ButtonAddrow.Text = "+"
        Me.ButtonAddrow.UseVisualStyleBackColor = True
        '
        'ButtonDeleteRow
        '
        Me.ButtonDeleteRow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDeleteRow.Location = New System.Drawing.Point(35, 456)
        Me.ButtonDeleteRow.Name = "ButtonDeleteRow"
        Me.ButtonDeleteRow.Size = New System.Drawing.Size(29, 23)
        Me.ButtonDeleteRow.TabIndex = 14
        Me.ButtonDeleteRow.Text = "-"
        Me.ButtonDeleteRow.UseVisualStyleBackColor = True
        '
        'TabControlLcRequest
        '
        Me.TabControlLcRequest.Controls.Add(Me.TabPage1)
        Me.TabControlLcRequest.Controls.Add(Me.TabPage2)
        Me.TabControlLcRequest.Location = New System.Drawing.Point(4, 165)
        Me.TabControlLcRequest.Name = "TabControlLcRequest"
        Me.TabControlLcRequest.SelectedIndex = 0
        Me.TabControlLcRequest.Size = New System.Drawing.Size(947, 288)
        Me.TabControlLcRequest.TabIndex = 13
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(939, 262)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "LC Request Details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(939, 262)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "LC Request Header Details"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.RichTextBoxFooter)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.RichTextBoxHeader)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.RichTextBoxSubject)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(943, 262)
        Me.Panel3.TabIndex = 15
        '
        'RichTextBoxFooter
        '
        Me.RichTextBoxFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBoxFooter.Location = New System.Drawing.Point(55, 155)
        Me.RichTextBoxFooter.MaxLength = 500
        Me.RichTextBoxFooter.Name = "RichTextBoxFooter"
        Me.RichTextBoxFooter.Size = New System.Drawing.Size(728, 83)
        Me.RichTextBoxFooter.TabIndex = 18
        Me.RichTextBoxFooter.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 155)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = "Footer"
        '
        'RichTextBoxHeader
        '
        Me.RichTextBoxHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBoxHeader.Location = New System.Drawing.Point(55, 66)
        Me.RichTextBoxHeader.MaxLength = 500
        Me.RichTextBoxHeader.Name = "RichTextBoxHeader"
        Me.RichTextBoxHeader.Size = New System.Drawing.Size(728, 83)
        Me.RichTextBoxHeader.TabIndex = 17
        Me.RichTextBoxHeader.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 105
        Me.Label5.Text = "Header"
        '
        'RichTextBoxSubject
        '
        Me.RichTextBoxSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBoxSubject.Location = New System.Drawing.Point(55, 6)
        Me.RichTextBoxSubject.MaxLength = 200
        Me.RichTextBoxSubject.Name = "RichTextBoxSubject"
        Me.RichTextBoxSubject.Size = New System.Drawing.Size(728, 52)
        Me.RichTextBoxSubject.TabIndex = 16
        Me.RichTextBoxSubject.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "Subject"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(799, 461)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 121
        Me.Label3.Text = "Buyer Amount"
        '
        'TextBoxTotalBuyerAmount
        '
        Me.TextBoxTotalBuyerAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxTotalBuyerAmount.Location = New System.Drawing.Point(872, 458)
        Me.TextBoxTotalBuyerAmount.Name = "TextBoxTotalBuyerAmount"
        Me.TextBoxTotalBuyerAmount.ReadOnly = True
        Me.TextBoxTotalBuyerAmount.Size = New System.Drawing.Size(69, 20)
        Me.TextBoxTotalBuyerAmount.TabIndex = 122
        Me.TextBoxTotalBuyerAmount.TabStop = False
        Me.TextBoxTotalBuyerAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxFactoryAmountTotal
        '
        Me.TextBoxFactoryAmountTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxFactoryAmountTotal.Location = New System.Drawing.Point(728, 459)
        Me.TextBoxFactoryAmountTotal.Name = "TextBoxFactoryAmountTotal"
        Me.TextBoxFactoryAmountTotal.ReadOnly = True
        Me.TextBoxFactoryAmountTotal.Size = New System.Drawing.Size(69, 20)
        Me.TextBoxFactoryAmountTotal.TabIndex = 124
        Me.TextBoxFactoryAmountTotal.TabStop = False
        Me.TextBoxFactoryAmountTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(649, 462)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 13)
        Me.Label9.TabIndex = 123
        Me.Label9.Text = "Factory Amount"
        '
        'TextBoxTotalOrderQuantity
        '
        Me.TextBoxTotalOrderQuantity.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxTotalOrderQuantity.Location = New System.Drawing.Point(578, 459)
        Me.TextBoxTotalOrderQuantity.Name = "TextBoxTotalOrderQuantity"
        Me.TextBoxTotalOrderQuantity.ReadOnly = True
        Me.TextBoxTotalOrderQuantity.Size = New System.Drawing.Size(69, 20)
        Me.TextBoxTotalOrderQuantity.TabIndex = 126
        Me.TextBoxTotalOrderQuantity.TabStop = False
        Me.TextBoxTotalOrderQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(500, 462)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 13)
        Me.Label11.TabIndex = 125
        Me.Label11.Text = "Order Quantity"
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.Font = New System.Drawing.Font("Verdana", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Maroon
        Me.LabelCaption.Location = New System.Drawing.Point(500, 13)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(165, 20)
        Me.LabelCaption.TabIndex = 127
        Me.LabelCaption.Text = "Factory LC Made"
        Me.LabelCaption.Visible = False
        '
        'FormLCRequest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(957, 498)
        Me.Controls.Add(Me.LabelCaption)
        Me.Controls.Add(Me.TextBoxTotalOrderQuantity)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBoxFactoryAmountTotal)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBoxTotalBuyerAmount)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TabControlLcRequest)
        Me.Controls.Add(Me.lblGoodsDesc)
        Me.Controls.Add(Me.TextBoxtGoodsDesc)
        Me.Controls.Add(Me.ButtonAddrow)
        Me.Controls.Add(Me.ButtonDeleteRow)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FormLCRequest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LC Request"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.GridLCRequest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlLcRequest.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
