#Disable Warning BC42105, BC42105
#Disable Warning BC42106, BC42106
#Disable Warning BC42107, BC42107
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.grpHeader = New System.Windows.Forms.GroupBox
        Me.pnlTemplate = New System.Windows.Forms.Panel
        Me.lblTemplate = New System.Windows.Forms.Label
        Me.txtTemplate = New System.Windows.Forms.TextBox
        Me.txtUOM = New System.Windows.Forms.TextBox
        Me.grpListOfHolidays = New System.Windows.Forms.GroupBox
        Me.lsvHolidays = New System.Windows.Forms.ListView
        Me.lsvcolDate = New System.Windows.Forms.ColumnHeader
        Me.lsvcolDay = New System.Windows.Forms.ColumnHeader
        Me.lsvcolHoliday = New System.Windows.Forms.ColumnHeader
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.dtpShipDate = New System.Windows.Forms.DateTimePicker
        Me.grpCustomDate = New System.Windows.Forms.GroupBox
        Me.dtpBasedOnDate = New System.Windows.Forms.DateTimePicker
        Me.rbtnBackward = New System.Windows.Forms.RadioButton
        Me.rbtnForward = New System.Windows.Forms.RadioButton
        Me.dtpOrderDate = New System.Windows.Forms.DateTimePicker
        Me.rbtnShipDt = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.rbtnOrderDt = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.rbtnCustomDt = New System.Windows.Forms.RadioButton
        Me.lblUOM = New System.Windows.Forms.Label
        Me.txtOrderQty = New System.Windows.Forms.TextBox
        Me.lblOrderQty = New System.Windows.Forms.Label
        Me.txtSampleNo = New System.Windows.Forms.TextBox
        Me.lblSampleno = New System.Windows.Forms.Label
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.lblseason = New System.Windows.Forms.Label
        Me.lblSampleDate = New System.Windows.Forms.Label
        Me.dtpSampDt = New System.Windows.Forms.DateTimePicker
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.lblStyle = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.lblOrderNo = New System.Windows.Forms.Label
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.lblGarment = New System.Windows.Forms.Label
        Me.txtIpono = New System.Windows.Forms.TextBox
        Me.lblIpono = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lblbuyer = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblcompany = New System.Windows.Forms.Label
        Me.grpOrderType = New System.Windows.Forms.GroupBox
        Me.rbtnSample = New System.Windows.Forms.RadioButton
        Me.rbtnBulk = New System.Windows.Forms.RadioButton
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.lblCriticalPathDate = New System.Windows.Forms.Label
        Me.txtCriticalPathNo = New System.Windows.Forms.TextBox
        Me.lblCriticalPathNo = New System.Windows.Forms.Label
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.pnlCriticalPath = New System.Windows.Forms.Panel
        Me.pnlGridOperations = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.llblDelete = New System.Windows.Forms.LinkLabel
        Me.llblInsert = New System.Windows.Forms.LinkLabel
        Me.llblRefresh = New System.Windows.Forms.LinkLabel
        Me.grpDetails = New System.Windows.Forms.GroupBox
        Me.pnlUsers = New System.Windows.Forms.Panel
        Me.lblForTask = New System.Windows.Forms.Label
        Me.llblUserOk = New System.Windows.Forms.LinkLabel
        Me.clbUsers = New System.Windows.Forms.CheckedListBox
        Me.llblUserCancel = New System.Windows.Forms.LinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdDetails = New AxFPSpread.AxvaSpread
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.tbrBtnNew = New System.Windows.Forms.ToolBarButton
        Me.tbrBtnEdit = New System.Windows.Forms.ToolBarButton
        Me.tbrBtnDelete = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.tbrBtnSave = New System.Windows.Forms.ToolBarButton
        Me.tbrBtnCancel = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.tbrBtnClose = New System.Windows.Forms.ToolBarButton
        Me.tbrBtnSearch = New System.Windows.Forms.ToolBarButton
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.grpHeader.SuspendLayout()
        Me.pnlTemplate.SuspendLayout()
        Me.grpListOfHolidays.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpCustomDate.SuspendLayout()
        Me.grpOrderType.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlCriticalPath.SuspendLayout()
        Me.pnlGridOperations.SuspendLayout()
        Me.grpDetails.SuspendLayout()
        Me.pnlUsers.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpHeader
        '
        Me.grpHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grpHeader.Controls.Add(Me.pnlTemplate)
        Me.grpHeader.Controls.Add(Me.txtUOM)
        Me.grpHeader.Controls.Add(Me.grpListOfHolidays)
        Me.grpHeader.Controls.Add(Me.GroupBox4)
        Me.grpHeader.Controls.Add(Me.lblUOM)
        Me.grpHeader.Controls.Add(Me.txtOrderQty)
        Me.grpHeader.Controls.Add(Me.lblOrderQty)
        Me.grpHeader.Controls.Add(Me.txtSampleNo)
        Me.grpHeader.Controls.Add(Me.lblSampleno)
        Me.grpHeader.Controls.Add(Me.txtSeason)
        Me.grpHeader.Controls.Add(Me.lblseason)
        Me.grpHeader.Controls.Add(Me.lblSampleDate)
        Me.grpHeader.Controls.Add(Me.dtpSampDt)
        Me.grpHeader.Controls.Add(Me.txtStyle)
        Me.grpHeader.Controls.Add(Me.lblStyle)
        Me.grpHeader.Controls.Add(Me.txtOrderNo)
        Me.grpHeader.Controls.Add(Me.lblOrderNo)
        Me.grpHeader.Controls.Add(Me.txtGarment)
        Me.grpHeader.Controls.Add(Me.lblGarment)
        Me.grpHeader.Controls.Add(Me.txtIpono)
        Me.grpHeader.Controls.Add(Me.lblIpono)
        Me.grpHeader.Controls.Add(Me.txtBuyer)
        Me.grpHeader.Controls.Add(Me.lblbuyer)
        Me.grpHeader.Controls.Add(Me.txtCompany)
        Me.grpHeader.Controls.Add(Me.lblcompany)
        Me.grpHeader.Controls.Add(Me.grpOrderType)
        Me.grpHeader.Location = New System.Drawing.Point(3, -1)
        Me.grpHeader.Name = "grpHeader"
        Me.grpHeader.Size = New System.Drawing.Size(996, 166)
        Me.grpHeader.TabIndex = 138
        Me.grpHeader.TabStop = False
        '
        'pnlTemplate
        '
        Me.pnlTemplate.Controls.Add(Me.lblTemplate)
        Me.pnlTemplate.Controls.Add(Me.txtTemplate)
        Me.pnlTemplate.Location = New System.Drawing.Point(168, 131)
        Me.pnlTemplate.Name = "pnlTemplate"
        Me.pnlTemplate.Size = New System.Drawing.Size(167, 30)
        Me.pnlTemplate.TabIndex = 106
        '
        'lblTemplate
        '
        Me.lblTemplate.AutoSize = True
        Me.lblTemplate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTemplate.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemplate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTemplate.Location = New System.Drawing.Point(2, 7)
        Me.lblTemplate.Name = "lblTemplate"
        Me.lblTemplate.Size = New System.Drawing.Size(68, 13)
        Me.lblTemplate.TabIndex = 79
        Me.lblTemplate.Text = "Template"
        '
        'txtTemplate
        '
        Me.txtTemplate.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtTemplate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTemplate.Location = New System.Drawing.Point(81, 4)
        Me.txtTemplate.Name = "txtTemplate"
        Me.txtTemplate.Size = New System.Drawing.Size(78, 20)
        Me.txtTemplate.TabIndex = 78
        '
        'txtUOM
        '
        Me.txtUOM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtUOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUOM.Location = New System.Drawing.Point(80, 136)
        Me.txtUOM.Name = "txtUOM"
        Me.txtUOM.Size = New System.Drawing.Size(80, 20)
        Me.txtUOM.TabIndex = 103
        '
        'grpListOfHolidays
        '
        Me.grpListOfHolidays.Controls.Add(Me.lsvHolidays)
        Me.grpListOfHolidays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpListOfHolidays.Location = New System.Drawing.Point(768, 8)
        Me.grpListOfHolidays.Name = "grpListOfHolidays"
        Me.grpListOfHolidays.Size = New System.Drawing.Size(222, 149)
        Me.grpListOfHolidays.TabIndex = 104
        Me.grpListOfHolidays.TabStop = False
        Me.grpListOfHolidays.Text = "List of Holidays"
        '
        'lsvHolidays
        '
        Me.lsvHolidays.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lsvHolidays.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lsvHolidays.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lsvcolDate, Me.lsvcolDay, Me.lsvcolHoliday})
        Me.lsvHolidays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsvHolidays.FullRowSelect = True
        Me.lsvHolidays.GridLines = True
        Me.lsvHolidays.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsvHolidays.HoverSelection = True
        Me.lsvHolidays.Location = New System.Drawing.Point(5, 16)
        Me.lsvHolidays.Name = "lsvHolidays"
        Me.lsvHolidays.Size = New System.Drawing.Size(211, 128)
        Me.lsvHolidays.TabIndex = 0
        Me.lsvHolidays.UseCompatibleStateImageBehavior = False
        Me.lsvHolidays.View = System.Windows.Forms.View.Details
        '
        'lsvcolDate
        '
        Me.lsvcolDate.Text = "Date"
        Me.lsvcolDate.Width = 70
        '
        'lsvcolDay
        '
        Me.lsvcolDay.Text = "Day"
        Me.lsvcolDay.Width = 40
        '
        'lsvcolHoliday
        '
        Me.lsvcolHoliday.Text = "Holiday"
        Me.lsvcolHoliday.Width = 100
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dtpShipDate)
        Me.GroupBox4.Controls.Add(Me.grpCustomDate)
        Me.GroupBox4.Controls.Add(Me.dtpOrderDate)
        Me.GroupBox4.Controls.Add(Me.rbtnShipDt)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.rbtnOrderDt)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.rbtnCustomDt)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(346, 81)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(413, 81)
        Me.GroupBox4.TabIndex = 92
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Plan Date Based On"
        '
        'dtpShipDate
        '
        Me.dtpShipDate.AllowDrop = True
        Me.dtpShipDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpShipDate.Enabled = False
        Me.dtpShipDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpShipDate.Location = New System.Drawing.Point(324, 48)
        Me.dtpShipDate.Name = "dtpShipDate"
        Me.dtpShipDate.Size = New System.Drawing.Size(84, 20)
        Me.dtpShipDate.TabIndex = 109
        '
        'grpCustomDate
        '
        Me.grpCustomDate.Controls.Add(Me.dtpBasedOnDate)
        Me.grpCustomDate.Controls.Add(Me.rbtnBackward)
        Me.grpCustomDate.Controls.Add(Me.rbtnForward)
        Me.grpCustomDate.Enabled = False
        Me.grpCustomDate.Location = New System.Drawing.Point(110, 13)
        Me.grpCustomDate.Name = "grpCustomDate"
        Me.grpCustomDate.Size = New System.Drawing.Size(143, 62)
        Me.grpCustomDate.TabIndex = 104
        Me.grpCustomDate.TabStop = False
        Me.grpCustomDate.Text = "Custom Date"
        '
        'dtpBasedOnDate
        '
        Me.dtpBasedOnDate.AllowDrop = True
        Me.dtpBasedOnDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpBasedOnDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBasedOnDate.Location = New System.Drawing.Point(33, 14)
        Me.dtpBasedOnDate.Name = "dtpBasedOnDate"
        Me.dtpBasedOnDate.Size = New System.Drawing.Size(84, 20)
        Me.dtpBasedOnDate.TabIndex = 100
        '
        'rbtnBackward
        '
        Me.rbtnBackward.Location = New System.Drawing.Point(64, 40)
        Me.rbtnBackward.Name = "rbtnBackward"
        Me.rbtnBackward.Size = New System.Drawing.Size(73, 16)
        Me.rbtnBackward.TabIndex = 102
        Me.rbtnBackward.Text = "Backward"
        '
        'rbtnForward
        '
        Me.rbtnForward.Checked = True
        Me.rbtnForward.Location = New System.Drawing.Point(3, 39)
        Me.rbtnForward.Name = "rbtnForward"
        Me.rbtnForward.Size = New System.Drawing.Size(85, 16)
        Me.rbtnForward.TabIndex = 101
        Me.rbtnForward.TabStop = True
        Me.rbtnForward.Text = "Forward"
        '
        'dtpOrderDate
        '
        Me.dtpOrderDate.AllowDrop = True
        Me.dtpOrderDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpOrderDate.Enabled = False
        Me.dtpOrderDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOrderDate.Location = New System.Drawing.Point(324, 22)
        Me.dtpOrderDate.Name = "dtpOrderDate"
        Me.dtpOrderDate.Size = New System.Drawing.Size(84, 20)
        Me.dtpOrderDate.TabIndex = 103
        '
        'rbtnShipDt
        '
        Me.rbtnShipDt.Location = New System.Drawing.Point(7, 41)
        Me.rbtnShipDt.Name = "rbtnShipDt"
        Me.rbtnShipDt.Size = New System.Drawing.Size(64, 16)
        Me.rbtnShipDt.TabIndex = 91
        Me.rbtnShipDt.Text = "Ship Dt."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(261, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 108
        Me.Label3.Text = "Ship Dt"
        '
        'rbtnOrderDt
        '
        Me.rbtnOrderDt.Checked = True
        Me.rbtnOrderDt.Location = New System.Drawing.Point(7, 19)
        Me.rbtnOrderDt.Name = "rbtnOrderDt"
        Me.rbtnOrderDt.Size = New System.Drawing.Size(110, 16)
        Me.rbtnOrderDt.TabIndex = 86
        Me.rbtnOrderDt.TabStop = True
        Me.rbtnOrderDt.Text = "Order/Sample Dt."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(261, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 107
        Me.Label2.Text = "Order Dt"
        '
        'rbtnCustomDt
        '
        Me.rbtnCustomDt.Location = New System.Drawing.Point(7, 63)
        Me.rbtnCustomDt.Name = "rbtnCustomDt"
        Me.rbtnCustomDt.Size = New System.Drawing.Size(85, 16)
        Me.rbtnCustomDt.TabIndex = 92
        Me.rbtnCustomDt.Text = "Custom Dt."
        '
        'lblUOM
        '
        Me.lblUOM.AutoSize = True
        Me.lblUOM.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUOM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblUOM.Location = New System.Drawing.Point(8, 136)
        Me.lblUOM.Name = "lblUOM"
        Me.lblUOM.Size = New System.Drawing.Size(35, 13)
        Me.lblUOM.TabIndex = 102
        Me.lblUOM.Text = "UOM"
        '
        'txtOrderQty
        '
        Me.txtOrderQty.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtOrderQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderQty.Location = New System.Drawing.Point(80, 112)
        Me.txtOrderQty.Name = "txtOrderQty"
        Me.txtOrderQty.Size = New System.Drawing.Size(80, 20)
        Me.txtOrderQty.TabIndex = 101
        '
        'lblOrderQty
        '
        Me.lblOrderQty.AutoSize = True
        Me.lblOrderQty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblOrderQty.Location = New System.Drawing.Point(8, 112)
        Me.lblOrderQty.Name = "lblOrderQty"
        Me.lblOrderQty.Size = New System.Drawing.Size(74, 13)
        Me.lblOrderQty.TabIndex = 100
        Me.lblOrderQty.Text = "Order Qty."
        '
        'txtSampleNo
        '
        Me.txtSampleNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSampleNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSampleNo.Location = New System.Drawing.Point(249, 40)
        Me.txtSampleNo.Name = "txtSampleNo"
        Me.txtSampleNo.Size = New System.Drawing.Size(84, 20)
        Me.txtSampleNo.TabIndex = 94
        '
        'lblSampleno
        '
        Me.lblSampleno.AutoSize = True
        Me.lblSampleno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSampleno.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSampleno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSampleno.Location = New System.Drawing.Point(170, 40)
        Me.lblSampleno.Name = "lblSampleno"
        Me.lblSampleno.Size = New System.Drawing.Size(80, 13)
        Me.lblSampleno.TabIndex = 95
        Me.lblSampleno.Text = "Sample No."
        '
        'txtSeason
        '
        Me.txtSeason.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSeason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeason.Location = New System.Drawing.Point(418, 33)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(334, 20)
        Me.txtSeason.TabIndex = 6
        '
        'lblseason
        '
        Me.lblseason.AutoSize = True
        Me.lblseason.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblseason.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblseason.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblseason.Location = New System.Drawing.Point(343, 37)
        Me.lblseason.Name = "lblseason"
        Me.lblseason.Size = New System.Drawing.Size(54, 13)
        Me.lblseason.TabIndex = 47
        Me.lblseason.Text = "Season"
        '
        'lblSampleDate
        '
        Me.lblSampleDate.AutoSize = True
        Me.lblSampleDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSampleDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSampleDate.Location = New System.Drawing.Point(170, 64)
        Me.lblSampleDate.Name = "lblSampleDate"
        Me.lblSampleDate.Size = New System.Drawing.Size(77, 13)
        Me.lblSampleDate.TabIndex = 45
        Me.lblSampleDate.Text = "Sample Dt."
        '
        'dtpSampDt
        '
        Me.dtpSampDt.AllowDrop = True
        Me.dtpSampDt.CustomFormat = "dd/MM/yyyy"
        Me.dtpSampDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSampDt.Location = New System.Drawing.Point(249, 64)
        Me.dtpSampDt.Name = "dtpSampDt"
        Me.dtpSampDt.Size = New System.Drawing.Size(84, 20)
        Me.dtpSampDt.TabIndex = 7
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Location = New System.Drawing.Point(80, 37)
        Me.txtStyle.MaxLength = 30
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(80, 20)
        Me.txtStyle.TabIndex = 4
        '
        'lblStyle
        '
        Me.lblStyle.AutoSize = True
        Me.lblStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblStyle.Location = New System.Drawing.Point(4, 38)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(40, 13)
        Me.lblStyle.TabIndex = 38
        Me.lblStyle.Text = "Style"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderNo.Location = New System.Drawing.Point(80, 88)
        Me.txtOrderNo.MaxLength = 20
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(80, 20)
        Me.txtOrderNo.TabIndex = 3
        '
        'lblOrderNo
        '
        Me.lblOrderNo.AutoSize = True
        Me.lblOrderNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblOrderNo.Location = New System.Drawing.Point(8, 88)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(69, 13)
        Me.lblOrderNo.TabIndex = 37
        Me.lblOrderNo.Text = "Order No."
        '
        'txtGarment
        '
        Me.txtGarment.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGarment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarment.Location = New System.Drawing.Point(418, 56)
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.Size = New System.Drawing.Size(334, 20)
        Me.txtGarment.TabIndex = 2
        '
        'lblGarment
        '
        Me.lblGarment.AutoSize = True
        Me.lblGarment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGarment.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGarment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblGarment.Location = New System.Drawing.Point(343, 59)
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.Size = New System.Drawing.Size(63, 13)
        Me.lblGarment.TabIndex = 36
        Me.lblGarment.Text = "Garment"
        '
        'txtIpono
        '
        Me.txtIpono.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtIpono.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIpono.Location = New System.Drawing.Point(80, 62)
        Me.txtIpono.Name = "txtIpono"
        Me.txtIpono.Size = New System.Drawing.Size(80, 20)
        Me.txtIpono.TabIndex = 1
        '
        'lblIpono
        '
        Me.lblIpono.AutoSize = True
        Me.lblIpono.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIpono.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIpono.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblIpono.Location = New System.Drawing.Point(4, 62)
        Me.lblIpono.Name = "lblIpono"
        Me.lblIpono.Size = New System.Drawing.Size(54, 13)
        Me.lblIpono.TabIndex = 35
        Me.lblIpono.Text = "Ipo No."
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyer.Location = New System.Drawing.Point(80, 12)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(255, 20)
        Me.txtBuyer.TabIndex = 0
        '
        'lblbuyer
        '
        Me.lblbuyer.AutoSize = True
        Me.lblbuyer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblbuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbuyer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblbuyer.Location = New System.Drawing.Point(4, 14)
        Me.lblbuyer.Name = "lblbuyer"
        Me.lblbuyer.Size = New System.Drawing.Size(45, 13)
        Me.lblbuyer.TabIndex = 34
        Me.lblbuyer.Text = "Buyer"
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(418, 11)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(334, 20)
        Me.txtCompany.TabIndex = 5
        '
        'lblcompany
        '
        Me.lblcompany.AutoSize = True
        Me.lblcompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblcompany.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblcompany.Location = New System.Drawing.Point(343, 14)
        Me.lblcompany.Name = "lblcompany"
        Me.lblcompany.Size = New System.Drawing.Size(67, 13)
        Me.lblcompany.TabIndex = 31
        Me.lblcompany.Text = "Company"
        '
        'grpOrderType
        '
        Me.grpOrderType.Controls.Add(Me.rbtnSample)
        Me.grpOrderType.Controls.Add(Me.rbtnBulk)
        Me.grpOrderType.Location = New System.Drawing.Point(183, 88)
        Me.grpOrderType.Name = "grpOrderType"
        Me.grpOrderType.Size = New System.Drawing.Size(152, 40)
        Me.grpOrderType.TabIndex = 105
        Me.grpOrderType.TabStop = False
        Me.grpOrderType.Text = "Order Type"
        '
        'rbtnSample
        '
        Me.rbtnSample.Location = New System.Drawing.Point(72, 18)
        Me.rbtnSample.Name = "rbtnSample"
        Me.rbtnSample.Size = New System.Drawing.Size(65, 16)
        Me.rbtnSample.TabIndex = 88
        Me.rbtnSample.Text = "Sample"
        '
        'rbtnBulk
        '
        Me.rbtnBulk.Checked = True
        Me.rbtnBulk.Location = New System.Drawing.Point(8, 16)
        Me.rbtnBulk.Name = "rbtnBulk"
        Me.rbtnBulk.Size = New System.Drawing.Size(51, 21)
        Me.rbtnBulk.TabIndex = 87
        Me.rbtnBulk.TabStop = True
        Me.rbtnBulk.Text = "Bulk"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.AllowDrop = True
        Me.DateTimePicker1.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(248, 3)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(84, 20)
        Me.DateTimePicker1.TabIndex = 99
        '
        'lblCriticalPathDate
        '
        Me.lblCriticalPathDate.AutoSize = True
        Me.lblCriticalPathDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCriticalPathDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCriticalPathDate.Location = New System.Drawing.Point(192, 4)
        Me.lblCriticalPathDate.Name = "lblCriticalPathDate"
        Me.lblCriticalPathDate.Size = New System.Drawing.Size(58, 13)
        Me.lblCriticalPathDate.TabIndex = 98
        Me.lblCriticalPathDate.Text = "On Date"
        '
        'txtCriticalPathNo
        '
        Me.txtCriticalPathNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCriticalPathNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCriticalPathNo.Location = New System.Drawing.Point(128, 3)
        Me.txtCriticalPathNo.Name = "txtCriticalPathNo"
        Me.txtCriticalPathNo.Size = New System.Drawing.Size(58, 20)
        Me.txtCriticalPathNo.TabIndex = 97
        '
        'lblCriticalPathNo
        '
        Me.lblCriticalPathNo.AutoSize = True
        Me.lblCriticalPathNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCriticalPathNo.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCriticalPathNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCriticalPathNo.Location = New System.Drawing.Point(8, 3)
        Me.lblCriticalPathNo.Name = "lblCriticalPathNo"
        Me.lblCriticalPathNo.Size = New System.Drawing.Size(111, 13)
        Me.lblCriticalPathNo.TabIndex = 96
        Me.lblCriticalPathNo.Text = "Critical Path No."
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlHeader.Controls.Add(Me.grpHeader)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 42)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1012, 180)
        Me.pnlHeader.TabIndex = 139
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.pnlCriticalPath)
        Me.Panel2.Controls.Add(Me.pnlGridOperations)
        Me.Panel2.Controls.Add(Me.grpDetails)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 222)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1012, 405)
        Me.Panel2.TabIndex = 140
        '
        'pnlCriticalPath
        '
        Me.pnlCriticalPath.Controls.Add(Me.DateTimePicker1)
        Me.pnlCriticalPath.Controls.Add(Me.lblCriticalPathDate)
        Me.pnlCriticalPath.Controls.Add(Me.lblCriticalPathNo)
        Me.pnlCriticalPath.Controls.Add(Me.txtCriticalPathNo)
        Me.pnlCriticalPath.Location = New System.Drawing.Point(8, 4)
        Me.pnlCriticalPath.Name = "pnlCriticalPath"
        Me.pnlCriticalPath.Size = New System.Drawing.Size(344, 24)
        Me.pnlCriticalPath.TabIndex = 104
        '
        'pnlGridOperations
        '
        Me.pnlGridOperations.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlGridOperations.Controls.Add(Me.Label4)
        Me.pnlGridOperations.Controls.Add(Me.llblDelete)
        Me.pnlGridOperations.Controls.Add(Me.llblInsert)
        Me.pnlGridOperations.Controls.Add(Me.llblRefresh)
        Me.pnlGridOperations.Location = New System.Drawing.Point(353, 4)
        Me.pnlGridOperations.Name = "pnlGridOperations"
        Me.pnlGridOperations.Size = New System.Drawing.Size(656, 24)
        Me.pnlGridOperations.TabIndex = 103
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Image = My.Resources.Resources.Darrow
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(342, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(295, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "     Press -F2 -Select <Dependant Task,Res.Person> on Row"
        '
        'llblDelete
        '
        Me.llblDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblDelete.Location = New System.Drawing.Point(240, 1)
        Me.llblDelete.Name = "llblDelete"
        Me.llblDelete.Size = New System.Drawing.Size(96, 18)
        Me.llblDelete.TabIndex = 2
        Me.llblDelete.TabStop = True
        Me.llblDelete.Text = "Delete this Task"
        '
        'llblInsert
        '
        Me.llblInsert.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.llblInsert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblInsert.Location = New System.Drawing.Point(96, 1)
        Me.llblInsert.Name = "llblInsert"
        Me.llblInsert.Size = New System.Drawing.Size(136, 22)
        Me.llblInsert.TabIndex = 1
        Me.llblInsert.TabStop = True
        Me.llblInsert.Text = "Insert New Task Below"
        '
        'llblRefresh
        '
        Me.llblRefresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.llblRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblRefresh.Location = New System.Drawing.Point(8, 1)
        Me.llblRefresh.Name = "llblRefresh"
        Me.llblRefresh.Size = New System.Drawing.Size(80, 22)
        Me.llblRefresh.TabIndex = 0
        Me.llblRefresh.TabStop = True
        Me.llblRefresh.Text = "Refresh List"
        '
        'grpDetails
        '
        Me.grpDetails.Controls.Add(Me.pnlUsers)
        Me.grpDetails.Controls.Add(Me.grdDetails)
        Me.grpDetails.Location = New System.Drawing.Point(3, 34)
        Me.grpDetails.Name = "grpDetails"
        Me.grpDetails.Size = New System.Drawing.Size(1007, 368)
        Me.grpDetails.TabIndex = 0
        Me.grpDetails.TabStop = False
        '
        'pnlUsers
        '
        Me.pnlUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlUsers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlUsers.Controls.Add(Me.lblForTask)
        Me.pnlUsers.Controls.Add(Me.llblUserOk)
        Me.pnlUsers.Controls.Add(Me.clbUsers)
        Me.pnlUsers.Controls.Add(Me.llblUserCancel)
        Me.pnlUsers.Controls.Add(Me.Label1)
        Me.pnlUsers.Location = New System.Drawing.Point(584, 63)
        Me.pnlUsers.Name = "pnlUsers"
        Me.pnlUsers.Size = New System.Drawing.Size(168, 257)
        Me.pnlUsers.TabIndex = 1
        Me.pnlUsers.Visible = False
        '
        'lblForTask
        '
        Me.lblForTask.Location = New System.Drawing.Point(8, 24)
        Me.lblForTask.Name = "lblForTask"
        Me.lblForTask.Size = New System.Drawing.Size(160, 24)
        Me.lblForTask.TabIndex = 4
        Me.lblForTask.Text = "For Task :"
        Me.lblForTask.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'llblUserOk
        '
        Me.llblUserOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblUserOk.Location = New System.Drawing.Point(24, 229)
        Me.llblUserOk.Name = "llblUserOk"
        Me.llblUserOk.Size = New System.Drawing.Size(56, 23)
        Me.llblUserOk.TabIndex = 3
        Me.llblUserOk.TabStop = True
        Me.llblUserOk.Text = "Assign"
        Me.llblUserOk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'clbUsers
        '
        Me.clbUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.clbUsers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clbUsers.CheckOnClick = True
        Me.clbUsers.Location = New System.Drawing.Point(8, 51)
        Me.clbUsers.Name = "clbUsers"
        Me.clbUsers.Size = New System.Drawing.Size(152, 180)
        Me.clbUsers.TabIndex = 1
        '
        'llblUserCancel
        '
        Me.llblUserCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblUserCancel.Location = New System.Drawing.Point(72, 229)
        Me.llblUserCancel.Name = "llblUserCancel"
        Me.llblUserCancel.Size = New System.Drawing.Size(64, 23)
        Me.llblUserCancel.TabIndex = 0
        Me.llblUserCancel.TabStop = True
        Me.llblUserCancel.Text = "Cancel"
        Me.llblUserCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Users"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdDetails
        '
        Me.grdDetails.Location = New System.Drawing.Point(5, 11)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(985, 348)
        Me.grdDetails.TabIndex = 0
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrBtnNew, Me.tbrBtnEdit, Me.tbrBtnDelete, Me.ToolBarButton4, Me.tbrBtnSave, Me.tbrBtnCancel, Me.ToolBarButton7, Me.tbrBtnClose, Me.tbrBtnSearch})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(1012, 42)
        Me.tbrGeneral.TabIndex = 108
        '
        'tbrBtnNew
        '
        Me.tbrBtnNew.ImageIndex = 0
        Me.tbrBtnNew.Name = "tbrBtnNew"
        Me.tbrBtnNew.Tag = "Add"
        Me.tbrBtnNew.Text = "New"
        Me.tbrBtnNew.ToolTipText = "Add New Record"
        '
        'tbrBtnEdit
        '
        Me.tbrBtnEdit.ImageIndex = 1
        Me.tbrBtnEdit.Name = "tbrBtnEdit"
        Me.tbrBtnEdit.Tag = "Edit"
        Me.tbrBtnEdit.Text = "Edit"
        Me.tbrBtnEdit.ToolTipText = "Modify"
        '
        'tbrBtnDelete
        '
        Me.tbrBtnDelete.ImageIndex = 2
        Me.tbrBtnDelete.Name = "tbrBtnDelete"
        Me.tbrBtnDelete.Tag = "Delete"
        Me.tbrBtnDelete.Text = "Delete"
        Me.tbrBtnDelete.ToolTipText = "Delete Record"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Tag = ""
        '
        'tbrBtnSave
        '
        Me.tbrBtnSave.ImageIndex = 3
        Me.tbrBtnSave.Name = "tbrBtnSave"
        Me.tbrBtnSave.Tag = "Save"
        Me.tbrBtnSave.Text = "Save"
        Me.tbrBtnSave.ToolTipText = "Save Record"
        '
        'tbrBtnCancel
        '
        Me.tbrBtnCancel.ImageIndex = 4
        Me.tbrBtnCancel.Name = "tbrBtnCancel"
        Me.tbrBtnCancel.Tag = "Mode"
        Me.tbrBtnCancel.Text = "Cancel"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Tag = ""
        '
        'tbrBtnClose
        '
        Me.tbrBtnClose.ImageIndex = 5
        Me.tbrBtnClose.Name = "tbrBtnClose"
        Me.tbrBtnClose.Tag = "Exit"
        Me.tbrBtnClose.Text = "Close"
        Me.tbrBtnClose.ToolTipText = "Exit"
        '
        'tbrBtnSearch
        '
        Me.tbrBtnSearch.ImageIndex = 6
        Me.tbrBtnSearch.Name = "tbrBtnSearch"
        Me.tbrBtnSearch.Tag = ""
        Me.tbrBtnSearch.Text = "Search"
        Me.tbrBtnSearch.ToolTipText = "Search"
        Me.tbrBtnSearch.Visible = False
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(896, 18)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1012, 627)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Critical Path"
        Me.grpHeader.ResumeLayout(False)
        Me.grpHeader.PerformLayout()
        Me.pnlTemplate.ResumeLayout(False)
        Me.pnlTemplate.PerformLayout()
        Me.grpListOfHolidays.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grpCustomDate.ResumeLayout(False)
        Me.grpOrderType.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlCriticalPath.ResumeLayout(False)
        Me.pnlCriticalPath.PerformLayout()
        Me.pnlGridOperations.ResumeLayout(False)
        Me.pnlGridOperations.PerformLayout()
        Me.grpDetails.ResumeLayout(False)
        Me.pnlUsers.ResumeLayout(False)
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
#Enable Warning BC42105, BC42105
#Enable Warning BC42106, BC42106
#Enable Warning BC42107, BC42107
