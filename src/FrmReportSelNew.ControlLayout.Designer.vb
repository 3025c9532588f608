Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReportSelNew))
        Me.PanelDtl = New System.Windows.Forms.Panel
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Lbltodate = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Lblfromdate = New System.Windows.Forms.Label
        Me.LabelSeason = New System.Windows.Forms.Label
        Me.TextBoxIpoNo = New System.Windows.Forms.TextBox
        Me.LabelIPono = New System.Windows.Forms.Label
        Me.TextBoxStyle = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblTotalQty = New System.Windows.Forms.Label
        Me.CheckBoxSelAll = New System.Windows.Forms.CheckBox
        Me.LabelTotalRecords = New System.Windows.Forms.Label
        Me.ChkIpoWise = New System.Windows.Forms.CheckBox
        Me.ChkStyle = New System.Windows.Forms.CheckBox
        Me.AxfpSpreadOrderReview = New AxFPSpreadADO.AxfpSpread
        Me.CmdWindowsPrint = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdClear = New System.Windows.Forms.Button
        Me.lilblIpoNo = New System.Windows.Forms.LinkLabel
        Me.PanelHead = New System.Windows.Forms.Panel
        Me.lblHeading = New System.Windows.Forms.Label
        Me.TxtSeason = New System.Windows.Forms.TextBox
        Me.TxtGarment = New System.Windows.Forms.TextBox
        Me.txtBuyerName = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lilblSeason = New System.Windows.Forms.LinkLabel
        Me.lilblGarment = New System.Windows.Forms.LinkLabel
        Me.liolblBuyerName = New System.Windows.Forms.LinkLabel
        Me.liLblCompany = New System.Windows.Forms.LinkLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ComboBoxType = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboBoxClosed = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.ButtonView = New System.Windows.Forms.Button
        Me.CmdUndoOrdClosing = New System.Windows.Forms.Button
        Me.CmdDosPrint = New System.Windows.Forms.Button
        Me.pnlChange = New System.Windows.Forms.Panel
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.CmdChange = New System.Windows.Forms.Button
        Me.txtNewBuyer = New System.Windows.Forms.TextBox
        Me.txtNewCompany = New System.Windows.Forms.TextBox
        Me.lilblNewBuyer = New System.Windows.Forms.LinkLabel
        Me.lilblNewCompany = New System.Windows.Forms.LinkLabel
        Me.pnlIpoNo = New System.Windows.Forms.Panel
        Me.pnlApproval = New System.Windows.Forms.Panel
        Me.rbtnAll = New System.Windows.Forms.RadioButton
        Me.rbtnNonApproved = New System.Windows.Forms.RadioButton
        Me.rbtnApproved = New System.Windows.Forms.RadioButton
        Me.ChkClose = New System.Windows.Forms.CheckBox
        Me.lblStyle = New System.Windows.Forms.Label
        Me.TxtStyle = New System.Windows.Forms.TextBox
        Me.TxtIpono = New System.Windows.Forms.TextBox
        Me.lblArtNo = New System.Windows.Forms.Label
        Me.lblOrderNo = New System.Windows.Forms.Label
        Me.TxtOrderNo = New System.Windows.Forms.TextBox
        Me.TxtArtNo = New System.Windows.Forms.TextBox
        Me.LlblCust = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.pnlPost = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbIntr = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbOvrhd = New System.Windows.Forms.TextBox
        Me.tbprofitval = New System.Windows.Forms.TextBox
        Me.tbNetTot = New System.Windows.Forms.TextBox
        Me.tbOc = New System.Windows.Forms.TextBox
        Me.tbgcost = New System.Windows.Forms.TextBox
        Me.btnGraph = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbpro = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbacval = New System.Windows.Forms.TextBox
        Me.tbRej = New System.Windows.Forms.TextBox
        Me.tbfr = New System.Windows.Forms.TextBox
        Me.tbExp = New System.Windows.Forms.TextBox
        Me.tbintVal = New System.Windows.Forms.TextBox
        Me.tbrejval = New System.Windows.Forms.TextBox
        Me.tbohval = New System.Windows.Forms.TextBox
        Me.tbcom = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbftp = New System.Windows.Forms.TextBox
        Me.gb1 = New System.Windows.Forms.GroupBox
        Me.grddtl = New AxFPSpreadADO.AxfpSpread
        Me.Label10 = New System.Windows.Forms.Label
        Me.PnlCustom = New System.Windows.Forms.Panel
        Me.GrpCust = New System.Windows.Forms.GroupBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabFabric = New System.Windows.Forms.TabPage
        Me.LblFactual = New System.Windows.Forms.Label
        Me.lblFPoPlan = New System.Windows.Forms.Label
        Me.CLBfActual = New System.Windows.Forms.CheckedListBox
        Me.CLBFpoPlan = New System.Windows.Forms.CheckedListBox
        Me.CLBfabric = New System.Windows.Forms.CheckedListBox
        Me.BtnOk = New System.Windows.Forms.Button
        Me.TabTrims = New System.Windows.Forms.TabPage
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.CLBTactual = New System.Windows.Forms.CheckedListBox
        Me.CLBTpoPlan = New System.Windows.Forms.CheckedListBox
        Me.CLBTrim = New System.Windows.Forms.CheckedListBox
        Me.PanelColorTrasfer = New System.Windows.Forms.Panel
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.ButtonClear = New System.Windows.Forms.Button
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.TextBoxColorNew = New System.Windows.Forms.TextBox
        Me.LabelNewColor = New System.Windows.Forms.Label
        Me.LabelOLdColor = New System.Windows.Forms.Label
        Me.TextBoxColorOld = New System.Windows.Forms.TextBox
        Me.TextBoxIponoNew = New System.Windows.Forms.TextBox
        Me.LabelIponoNew = New System.Windows.Forms.Label
        Me.TextBoxBuyerNew = New System.Windows.Forms.TextBox
        Me.LinkLabelBuyerNew = New System.Windows.Forms.LinkLabel
        Me.TextBoxComanyNew = New System.Windows.Forms.TextBox
        Me.LinkLabelCompanyNew = New System.Windows.Forms.LinkLabel
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBoxStyleNew = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBoxOrdernoNew = New System.Windows.Forms.TextBox
        Me.TextBoxArtnoNew = New System.Windows.Forms.TextBox
        Me.PanelDtl.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.AxfpSpreadOrderReview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelHead.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlChange.SuspendLayout()
        Me.pnlIpoNo.SuspendLayout()
        Me.pnlApproval.SuspendLayout()
        Me.pnlPost.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gb1.SuspendLayout()
        CType(Me.grddtl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCustom.SuspendLayout()
        Me.GrpCust.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabFabric.SuspendLayout()
        Me.TabTrims.SuspendLayout()
        Me.PanelColorTrasfer.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelDtl
        '
        Me.PanelDtl.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelDtl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelDtl.Controls.Add(Me.DateTimePicker2)
        Me.PanelDtl.Controls.Add(Me.Lbltodate)
        Me.PanelDtl.Controls.Add(Me.DateTimePicker1)
        Me.PanelDtl.Controls.Add(Me.Lblfromdate)
        Me.PanelDtl.Controls.Add(Me.LabelSeason)
        Me.PanelDtl.Controls.Add(Me.TextBoxIpoNo)
        Me.PanelDtl.Controls.Add(Me.LabelIPono)
        Me.PanelDtl.Controls.Add(Me.TextBoxStyle)
        Me.PanelDtl.Controls.Add(Me.Label16)
        Me.PanelDtl.Controls.Add(Me.Panel2)
        Me.PanelDtl.Controls.Add(Me.PanelHead)
        Me.PanelDtl.Controls.Add(Me.TxtSeason)
        Me.PanelDtl.Controls.Add(Me.TxtGarment)
        Me.PanelDtl.Controls.Add(Me.txtBuyerName)
        Me.PanelDtl.Controls.Add(Me.txtCompany)
        Me.PanelDtl.Controls.Add(Me.lilblSeason)
        Me.PanelDtl.Controls.Add(Me.lilblGarment)
        Me.PanelDtl.Controls.Add(Me.liolblBuyerName)
        Me.PanelDtl.Controls.Add(Me.liLblCompany)
        Me.PanelDtl.Controls.Add(Me.Panel1)
        Me.PanelDtl.Controls.Add(Me.pnlChange)
        Me.PanelDtl.Controls.Add(Me.pnlIpoNo)
        Me.PanelDtl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelDtl.Location = New System.Drawing.Point(1, -2)
        Me.PanelDtl.Name = "PanelDtl"
        Me.PanelDtl.Size = New System.Drawing.Size(1027, 645)
        Me.PanelDtl.TabIndex = 0
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(856, 58)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(94, 20)
        Me.DateTimePicker2.TabIndex = 37
        '
        'Lbltodate
        '
        Me.Lbltodate.AutoSize = True
        Me.Lbltodate.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Lbltodate.Location = New System.Drawing.Point(798, 61)
        Me.Lbltodate.Name = "Lbltodate"
        Me.Lbltodate.Size = New System.Drawing.Size(53, 13)
        Me.Lbltodate.TabIndex = 36
        Me.Lbltodate.Text = "To Date"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(701, 58)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(94, 20)
        Me.DateTimePicker1.TabIndex = 35
        '
        'Lblfromdate
        '
        Me.Lblfromdate.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Lblfromdate.Location = New System.Drawing.Point(629, 60)
        Me.Lblfromdate.Name = "Lblfromdate"
        Me.Lblfromdate.Size = New System.Drawing.Size(66, 13)
        Me.Lblfromdate.TabIndex = 19
        Me.Lblfromdate.Text = "From Date"
        '
        'LabelSeason
        '
        Me.LabelSeason.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSeason.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelSeason.Location = New System.Drawing.Point(448, 56)
        Me.LabelSeason.Name = "LabelSeason"
        Me.LabelSeason.Size = New System.Drawing.Size(59, 16)
        Me.LabelSeason.TabIndex = 34
        Me.LabelSeason.Text = "Season"
        '
        'TextBoxIpoNo
        '
        Me.TextBoxIpoNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxIpoNo.Location = New System.Drawing.Point(64, 53)
        Me.TextBoxIpoNo.MaxLength = 50
        Me.TextBoxIpoNo.Name = "TextBoxIpoNo"
        Me.TextBoxIpoNo.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxIpoNo.TabIndex = 33
        '
        'LabelIPono
        '
        Me.LabelIPono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIPono.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelIPono.Location = New System.Drawing.Point(4, 55)
        Me.LabelIPono.Name = "LabelIPono"
        Me.LabelIPono.Size = New System.Drawing.Size(42, 16)
        Me.LabelIPono.TabIndex = 32
        Me.LabelIPono.Text = "IpoNo"
        '
        'TextBoxStyle
        '
        Me.TextBoxStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxStyle.Location = New System.Drawing.Point(507, 28)
        Me.TextBoxStyle.MaxLength = 50
        Me.TextBoxStyle.Name = "TextBoxStyle"
        Me.TextBoxStyle.Size = New System.Drawing.Size(120, 20)
        Me.TextBoxStyle.TabIndex = 29
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label16.Location = New System.Drawing.Point(448, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 16)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "Style"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblTotalQty)
        Me.Panel2.Controls.Add(Me.CheckBoxSelAll)
        Me.Panel2.Controls.Add(Me.LabelTotalRecords)
        Me.Panel2.Controls.Add(Me.ChkIpoWise)
        Me.Panel2.Controls.Add(Me.ChkStyle)
        Me.Panel2.Controls.Add(Me.AxfpSpreadOrderReview)
        Me.Panel2.Controls.Add(Me.CmdWindowsPrint)
        Me.Panel2.Controls.Add(Me.CmdExit)
        Me.Panel2.Controls.Add(Me.CmdClear)
        Me.Panel2.Controls.Add(Me.lilblIpoNo)
        Me.Panel2.Location = New System.Drawing.Point(6, 79)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1019, 561)
        Me.Panel2.TabIndex = 28
        '
        'lblTotalQty
        '
        Me.lblTotalQty.BackColor = System.Drawing.Color.MediumBlue
        Me.lblTotalQty.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalQty.ForeColor = System.Drawing.Color.Snow
        Me.lblTotalQty.Location = New System.Drawing.Point(5, 491)
        Me.lblTotalQty.Name = "lblTotalQty"
        Me.lblTotalQty.Size = New System.Drawing.Size(1003, 26)
        Me.lblTotalQty.TabIndex = 43
        Me.lblTotalQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBoxSelAll
        '
        Me.CheckBoxSelAll.Location = New System.Drawing.Point(5, 531)
        Me.CheckBoxSelAll.Name = "CheckBoxSelAll"
        Me.CheckBoxSelAll.Size = New System.Drawing.Size(89, 27)
        Me.CheckBoxSelAll.TabIndex = 42
        Me.CheckBoxSelAll.Text = "Select All"
        Me.CheckBoxSelAll.UseVisualStyleBackColor = True
        '
        'LabelTotalRecords
        '
        Me.LabelTotalRecords.BackColor = System.Drawing.Color.MediumBlue
        Me.LabelTotalRecords.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotalRecords.ForeColor = System.Drawing.Color.Snow
        Me.LabelTotalRecords.Location = New System.Drawing.Point(247, 525)
        Me.LabelTotalRecords.Name = "LabelTotalRecords"
        Me.LabelTotalRecords.Size = New System.Drawing.Size(460, 26)
        Me.LabelTotalRecords.TabIndex = 41
        Me.LabelTotalRecords.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkIpoWise
        '
        Me.ChkIpoWise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkIpoWise.ForeColor = System.Drawing.Color.Blue
        Me.ChkIpoWise.Location = New System.Drawing.Point(109, 537)
        Me.ChkIpoWise.Name = "ChkIpoWise"
        Me.ChkIpoWise.Size = New System.Drawing.Size(85, 17)
        Me.ChkIpoWise.TabIndex = 29
        Me.ChkIpoWise.Text = "Ipo Wise"
        Me.ChkIpoWise.UseVisualStyleBackColor = True
        Me.ChkIpoWise.Visible = False
        '
        'ChkStyle
        '
        Me.ChkStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkStyle.ForeColor = System.Drawing.Color.Blue
        Me.ChkStyle.Location = New System.Drawing.Point(8, 528)
        Me.ChkStyle.Name = "ChkStyle"
        Me.ChkStyle.Size = New System.Drawing.Size(95, 30)
        Me.ChkStyle.TabIndex = 28
        Me.ChkStyle.Text = "Style "
        Me.ChkStyle.Visible = False
        '
        'AxfpSpreadOrderReview
        '
        Me.AxfpSpreadOrderReview.DataSource = Nothing
        Me.AxfpSpreadOrderReview.Location = New System.Drawing.Point(0, 3)
        Me.AxfpSpreadOrderReview.Name = "AxfpSpreadOrderReview"
        Me.AxfpSpreadOrderReview.OcxState = CType(resources.GetObject("AxfpSpreadOrderReview.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpreadOrderReview.Size = New System.Drawing.Size(1021, 486)
        Me.AxfpSpreadOrderReview.TabIndex = 20
        '
        'CmdWindowsPrint
        '
        Me.CmdWindowsPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdWindowsPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdWindowsPrint.Location = New System.Drawing.Point(746, 527)
        Me.CmdWindowsPrint.Name = "CmdWindowsPrint"
        Me.CmdWindowsPrint.Size = New System.Drawing.Size(72, 24)
        Me.CmdWindowsPrint.TabIndex = 9
        Me.CmdWindowsPrint.Text = "&Update"
        Me.CmdWindowsPrint.Visible = False
        '
        'CmdExit
        '
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.Location = New System.Drawing.Point(906, 527)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(75, 24)
        Me.CmdExit.TabIndex = 11
        Me.CmdExit.Text = "&Exit"
        '
        'CmdClear
        '
        Me.CmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClear.Location = New System.Drawing.Point(826, 527)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(75, 24)
        Me.CmdClear.TabIndex = 10
        Me.CmdClear.Text = "&Clear "
        '
        'lilblIpoNo
        '
        Me.lilblIpoNo.AutoSize = True
        Me.lilblIpoNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lilblIpoNo.Location = New System.Drawing.Point(392, 424)
        Me.lilblIpoNo.Name = "lilblIpoNo"
        Me.lilblIpoNo.Size = New System.Drawing.Size(64, 13)
        Me.lilblIpoNo.TabIndex = 3
        Me.lilblIpoNo.TabStop = True
        Me.lilblIpoNo.Text = "IpoNo/Style"
        Me.lilblIpoNo.Visible = False
        '
        'PanelHead
        '
        Me.PanelHead.BackColor = System.Drawing.Color.MediumBlue
        Me.PanelHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHead.Controls.Add(Me.lblHeading)
        Me.PanelHead.Location = New System.Drawing.Point(-1, 0)
        Me.PanelHead.Name = "PanelHead"
        Me.PanelHead.Size = New System.Drawing.Size(1028, 24)
        Me.PanelHead.TabIndex = 20
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.White
        Me.lblHeading.Location = New System.Drawing.Point(323, -2)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(328, 21)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Order Closing"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtSeason
        '
        Me.TxtSeason.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSeason.Location = New System.Drawing.Point(509, 54)
        Me.TxtSeason.MaxLength = 20
        Me.TxtSeason.Name = "TxtSeason"
        Me.TxtSeason.Size = New System.Drawing.Size(117, 20)
        Me.TxtSeason.TabIndex = 4
        Me.TxtSeason.Visible = False
        '
        'TxtGarment
        '
        Me.TxtGarment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGarment.Location = New System.Drawing.Point(275, 54)
        Me.TxtGarment.MaxLength = 50
        Me.TxtGarment.Name = "TxtGarment"
        Me.TxtGarment.Size = New System.Drawing.Size(172, 20)
        Me.TxtGarment.TabIndex = 3
        Me.TxtGarment.Visible = False
        '
        'txtBuyerName
        '
        Me.txtBuyerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuyerName.Location = New System.Drawing.Point(275, 28)
        Me.txtBuyerName.MaxLength = 50
        Me.txtBuyerName.Name = "txtBuyerName"
        Me.txtBuyerName.Size = New System.Drawing.Size(172, 20)
        Me.txtBuyerName.TabIndex = 2
        '
        'txtCompany
        '
        Me.txtCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(64, 28)
        Me.txtCompany.MaxLength = 50
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(150, 20)
        Me.txtCompany.TabIndex = 1
        '
        'lilblSeason
        '
        Me.lilblSeason.AutoSize = True
        Me.lilblSeason.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lilblSeason.Location = New System.Drawing.Point(392, 32)
        Me.lilblSeason.Name = "lilblSeason"
        Me.lilblSeason.Size = New System.Drawing.Size(49, 13)
        Me.lilblSeason.TabIndex = 5
        Me.lilblSeason.TabStop = True
        Me.lilblSeason.Text = "Season"
        Me.lilblSeason.Visible = False
        '
        'lilblGarment
        '
        Me.lilblGarment.AutoSize = True
        Me.lilblGarment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lilblGarment.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lilblGarment.Location = New System.Drawing.Point(216, 57)
        Me.lilblGarment.Name = "lilblGarment"
        Me.lilblGarment.Size = New System.Drawing.Size(54, 13)
        Me.lilblGarment.TabIndex = 4
        Me.lilblGarment.TabStop = True
        Me.lilblGarment.Text = "Garment"
        Me.lilblGarment.Visible = False
        '
        'liolblBuyerName
        '
        Me.liolblBuyerName.AutoSize = True
        Me.liolblBuyerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.liolblBuyerName.Location = New System.Drawing.Point(216, 30)
        Me.liolblBuyerName.Name = "liolblBuyerName"
        Me.liolblBuyerName.Size = New System.Drawing.Size(39, 13)
        Me.liolblBuyerName.TabIndex = 2
        Me.liolblBuyerName.TabStop = True
        Me.liolblBuyerName.Text = "Buyer"
        '
        'liLblCompany
        '
        Me.liLblCompany.AutoSize = True
        Me.liLblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.liLblCompany.Location = New System.Drawing.Point(4, 30)
        Me.liLblCompany.Name = "liLblCompany"
        Me.liLblCompany.Size = New System.Drawing.Size(58, 13)
        Me.liLblCompany.TabIndex = 1
        Me.liLblCompany.TabStop = True
        Me.liLblCompany.Text = "Company"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.ComboBoxType)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.ComboBoxClosed)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.ButtonView)
        Me.Panel1.Controls.Add(Me.CmdUndoOrdClosing)
        Me.Panel1.Controls.Add(Me.CmdDosPrint)
        Me.Panel1.Location = New System.Drawing.Point(627, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(360, 32)
        Me.Panel1.TabIndex = 21
        '
        'ComboBoxType
        '
        Me.ComboBoxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxType.Items.AddRange(New Object() {"Both", "Bulk", "Sample"})
        Me.ComboBoxType.Location = New System.Drawing.Point(74, 5)
        Me.ComboBoxType.Name = "ComboBoxType"
        Me.ComboBoxType.Size = New System.Drawing.Size(81, 21)
        Me.ComboBoxType.TabIndex = 18
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label17.Location = New System.Drawing.Point(2, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 16)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Order Type"
        '
        'ComboBoxClosed
        '
        Me.ComboBoxClosed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxClosed.Items.AddRange(New Object() {"ALL", "NO", "YES"})
        Me.ComboBoxClosed.Location = New System.Drawing.Point(211, 5)
        Me.ComboBoxClosed.Name = "ComboBoxClosed"
        Me.ComboBoxClosed.Size = New System.Drawing.Size(70, 21)
        Me.ComboBoxClosed.TabIndex = 16
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label15.Location = New System.Drawing.Point(162, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 15)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Closed"
        '
        'ButtonView
        '
        Me.ButtonView.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonView.Location = New System.Drawing.Point(287, 3)
        Me.ButtonView.Name = "ButtonView"
        Me.ButtonView.Size = New System.Drawing.Size(64, 24)
        Me.ButtonView.TabIndex = 14
        Me.ButtonView.Text = "&View"
        '
        'CmdUndoOrdClosing
        '
        Me.CmdUndoOrdClosing.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdUndoOrdClosing.Location = New System.Drawing.Point(168, -31)
        Me.CmdUndoOrdClosing.Name = "CmdUndoOrdClosing"
        Me.CmdUndoOrdClosing.Size = New System.Drawing.Size(24, 31)
        Me.CmdUndoOrdClosing.TabIndex = 13
        Me.CmdUndoOrdClosing.Text = "Undo Close"
        Me.CmdUndoOrdClosing.Visible = False
        '
        'CmdDosPrint
        '
        Me.CmdDosPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdDosPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDosPrint.Location = New System.Drawing.Point(168, -33)
        Me.CmdDosPrint.Name = "CmdDosPrint"
        Me.CmdDosPrint.Size = New System.Drawing.Size(8, 33)
        Me.CmdDosPrint.TabIndex = 12
        Me.CmdDosPrint.Text = "&Dos "
        '
        'pnlChange
        '
        Me.pnlChange.Controls.Add(Me.cmdCancel)
        Me.pnlChange.Controls.Add(Me.cmdClose)
        Me.pnlChange.Controls.Add(Me.CmdChange)
        Me.pnlChange.Controls.Add(Me.txtNewBuyer)
        Me.pnlChange.Controls.Add(Me.txtNewCompany)
        Me.pnlChange.Controls.Add(Me.lilblNewBuyer)
        Me.pnlChange.Controls.Add(Me.lilblNewCompany)
        Me.pnlChange.Location = New System.Drawing.Point(8, 320)
        Me.pnlChange.Name = "pnlChange"
        Me.pnlChange.Size = New System.Drawing.Size(333, 80)
        Me.pnlChange.TabIndex = 23
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(210, 52)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(56, 24)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(267, 52)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(56, 24)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "Close"
        '
        'CmdChange
        '
        Me.CmdChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdChange.Location = New System.Drawing.Point(153, 52)
        Me.CmdChange.Name = "CmdChange"
        Me.CmdChange.Size = New System.Drawing.Size(56, 24)
        Me.CmdChange.TabIndex = 4
        Me.CmdChange.Text = "Change"
        '
        'txtNewBuyer
        '
        Me.txtNewBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewBuyer.Location = New System.Drawing.Point(85, 31)
        Me.txtNewBuyer.Name = "txtNewBuyer"
        Me.txtNewBuyer.Size = New System.Drawing.Size(243, 20)
        Me.txtNewBuyer.TabIndex = 3
        '
        'txtNewCompany
        '
        Me.txtNewCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewCompany.Location = New System.Drawing.Point(65, 7)
        Me.txtNewCompany.Name = "txtNewCompany"
        Me.txtNewCompany.Size = New System.Drawing.Size(243, 20)
        Me.txtNewCompany.TabIndex = 2
        '
        'lilblNewBuyer
        '
        Me.lilblNewBuyer.AutoSize = True
        Me.lilblNewBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lilblNewBuyer.Location = New System.Drawing.Point(6, 33)
        Me.lilblNewBuyer.Name = "lilblNewBuyer"
        Me.lilblNewBuyer.Size = New System.Drawing.Size(59, 13)
        Me.lilblNewBuyer.TabIndex = 1
        Me.lilblNewBuyer.TabStop = True
        Me.lilblNewBuyer.Text = "New Buyer"
        '
        'lilblNewCompany
        '
        Me.lilblNewCompany.AutoSize = True
        Me.lilblNewCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lilblNewCompany.Location = New System.Drawing.Point(6, 9)
        Me.lilblNewCompany.Name = "lilblNewCompany"
        Me.lilblNewCompany.Size = New System.Drawing.Size(76, 13)
        Me.lilblNewCompany.TabIndex = 0
        Me.lilblNewCompany.TabStop = True
        Me.lilblNewCompany.Text = "New Company"
        '
        'pnlIpoNo
        '
        Me.pnlIpoNo.Controls.Add(Me.pnlApproval)
        Me.pnlIpoNo.Controls.Add(Me.ChkClose)
        Me.pnlIpoNo.Controls.Add(Me.lblStyle)
        Me.pnlIpoNo.Controls.Add(Me.TxtStyle)
        Me.pnlIpoNo.Controls.Add(Me.TxtIpono)
        Me.pnlIpoNo.Controls.Add(Me.lblArtNo)
        Me.pnlIpoNo.Controls.Add(Me.lblOrderNo)
        Me.pnlIpoNo.Controls.Add(Me.TxtOrderNo)
        Me.pnlIpoNo.Controls.Add(Me.TxtArtNo)
        Me.pnlIpoNo.Controls.Add(Me.LlblCust)
        Me.pnlIpoNo.Controls.Add(Me.LinkLabel1)
        Me.pnlIpoNo.Location = New System.Drawing.Point(8, 130)
        Me.pnlIpoNo.Name = "pnlIpoNo"
        Me.pnlIpoNo.Size = New System.Drawing.Size(920, 40)
        Me.pnlIpoNo.TabIndex = 27
        Me.pnlIpoNo.Visible = False
        '
        'pnlApproval
        '
        Me.pnlApproval.Controls.Add(Me.rbtnAll)
        Me.pnlApproval.Controls.Add(Me.rbtnNonApproved)
        Me.pnlApproval.Controls.Add(Me.rbtnApproved)
        Me.pnlApproval.Location = New System.Drawing.Point(736, 8)
        Me.pnlApproval.Name = "pnlApproval"
        Me.pnlApproval.Size = New System.Drawing.Size(216, 24)
        Me.pnlApproval.TabIndex = 26
        Me.pnlApproval.Visible = False
        '
        'rbtnAll
        '
        Me.rbtnAll.Checked = True
        Me.rbtnAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnAll.Location = New System.Drawing.Point(176, 2)
        Me.rbtnAll.Name = "rbtnAll"
        Me.rbtnAll.Size = New System.Drawing.Size(40, 24)
        Me.rbtnAll.TabIndex = 2
        Me.rbtnAll.TabStop = True
        Me.rbtnAll.Text = "All"
        '
        'rbtnNonApproved
        '
        Me.rbtnNonApproved.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnNonApproved.Location = New System.Drawing.Point(80, 2)
        Me.rbtnNonApproved.Name = "rbtnNonApproved"
        Me.rbtnNonApproved.Size = New System.Drawing.Size(97, 24)
        Me.rbtnNonApproved.TabIndex = 1
        Me.rbtnNonApproved.Text = "Non Approved"
        '
        'rbtnApproved
        '
        Me.rbtnApproved.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnApproved.Location = New System.Drawing.Point(8, 2)
        Me.rbtnApproved.Name = "rbtnApproved"
        Me.rbtnApproved.Size = New System.Drawing.Size(82, 24)
        Me.rbtnApproved.TabIndex = 0
        Me.rbtnApproved.Text = "Approved"
        '
        'ChkClose
        '
        Me.ChkClose.Location = New System.Drawing.Point(632, 8)
        Me.ChkClose.Name = "ChkClose"
        Me.ChkClose.Size = New System.Drawing.Size(101, 16)
        Me.ChkClose.TabIndex = 22
        Me.ChkClose.Text = "Closed Orders"
        '
        'lblStyle
        '
        Me.lblStyle.AutoSize = True
        Me.lblStyle.Location = New System.Drawing.Point(8, 16)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(35, 13)
        Me.lblStyle.TabIndex = 17
        Me.lblStyle.Text = "Style"
        '
        'TxtStyle
        '
        Me.TxtStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtStyle.Location = New System.Drawing.Point(56, 8)
        Me.TxtStyle.Name = "TxtStyle"
        Me.TxtStyle.Size = New System.Drawing.Size(96, 20)
        Me.TxtStyle.TabIndex = 6
        Me.TxtStyle.Visible = False
        '
        'TxtIpono
        '
        Me.TxtIpono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIpono.Location = New System.Drawing.Point(224, 8)
        Me.TxtIpono.Name = "TxtIpono"
        Me.TxtIpono.Size = New System.Drawing.Size(96, 20)
        Me.TxtIpono.TabIndex = 5
        Me.TxtIpono.Visible = False
        '
        'lblArtNo
        '
        Me.lblArtNo.AutoSize = True
        Me.lblArtNo.Location = New System.Drawing.Point(480, 8)
        Me.lblArtNo.Name = "lblArtNo"
        Me.lblArtNo.Size = New System.Drawing.Size(43, 13)
        Me.lblArtNo.TabIndex = 19
        Me.lblArtNo.Text = "Art No"
        Me.lblArtNo.Visible = False
        '
        'lblOrderNo
        '
        Me.lblOrderNo.AutoSize = True
        Me.lblOrderNo.Location = New System.Drawing.Point(328, 8)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(58, 13)
        Me.lblOrderNo.TabIndex = 18
        Me.lblOrderNo.Text = "Order No"
        Me.lblOrderNo.Visible = False
        '
        'TxtOrderNo
        '
        Me.TxtOrderNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOrderNo.Location = New System.Drawing.Point(384, 8)
        Me.TxtOrderNo.Name = "TxtOrderNo"
        Me.TxtOrderNo.Size = New System.Drawing.Size(88, 20)
        Me.TxtOrderNo.TabIndex = 7
        Me.TxtOrderNo.Visible = False
        '
        'TxtArtNo
        '
        Me.TxtArtNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArtNo.Location = New System.Drawing.Point(536, 8)
        Me.TxtArtNo.Name = "TxtArtNo"
        Me.TxtArtNo.Size = New System.Drawing.Size(88, 20)
        Me.TxtArtNo.TabIndex = 8
        '
        'LlblCust
        '
        Me.LlblCust.Location = New System.Drawing.Point(152, 40)
        Me.LlblCust.Name = "LlblCust"
        Me.LlblCust.Size = New System.Drawing.Size(64, 16)
        Me.LlblCust.TabIndex = 25
        Me.LlblCust.TabStop = True
        Me.LlblCust.Text = "Customize"
        Me.LlblCust.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Maroon
        Me.LinkLabel1.Location = New System.Drawing.Point(232, 40)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(56, 16)
        Me.LinkLabel1.TabIndex = 24
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Visual PP"
        Me.LinkLabel1.Visible = False
        '
        'pnlPost
        '
        Me.pnlPost.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlPost.Controls.Add(Me.GroupBox1)
        Me.pnlPost.Controls.Add(Me.Label1)
        Me.pnlPost.Controls.Add(Me.tbftp)
        Me.pnlPost.Controls.Add(Me.gb1)
        Me.pnlPost.Location = New System.Drawing.Point(113, 244)
        Me.pnlPost.Name = "pnlPost"
        Me.pnlPost.Size = New System.Drawing.Size(553, 276)
        Me.pnlPost.TabIndex = 1
        Me.pnlPost.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.tbIntr)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.tbOvrhd)
        Me.GroupBox1.Controls.Add(Me.tbprofitval)
        Me.GroupBox1.Controls.Add(Me.tbNetTot)
        Me.GroupBox1.Controls.Add(Me.tbOc)
        Me.GroupBox1.Controls.Add(Me.tbgcost)
        Me.GroupBox1.Controls.Add(Me.btnGraph)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.tbpro)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.tbacval)
        Me.GroupBox1.Controls.Add(Me.tbRej)
        Me.GroupBox1.Controls.Add(Me.tbfr)
        Me.GroupBox1.Controls.Add(Me.tbExp)
        Me.GroupBox1.Controls.Add(Me.tbintVal)
        Me.GroupBox1.Controls.Add(Me.tbrejval)
        Me.GroupBox1.Controls.Add(Me.tbohval)
        Me.GroupBox1.Controls.Add(Me.tbcom)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(272, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 272)
        Me.GroupBox1.TabIndex = 51
        Me.GroupBox1.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(95, 130)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 15)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "Other Cost"
        '
        'tbIntr
        '
        Me.tbIntr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbIntr.Location = New System.Drawing.Point(135, 58)
        Me.tbIntr.MaxLength = 3
        Me.tbIntr.Name = "tbIntr"
        Me.tbIntr.Size = New System.Drawing.Size(32, 20)
        Me.tbIntr.TabIndex = 22
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(119, 202)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 15)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "Net Cost"
        '
        'tbOvrhd
        '
        Me.tbOvrhd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOvrhd.Location = New System.Drawing.Point(135, 10)
        Me.tbOvrhd.MaxLength = 3
        Me.tbOvrhd.Name = "tbOvrhd"
        Me.tbOvrhd.Size = New System.Drawing.Size(32, 20)
        Me.tbOvrhd.TabIndex = 20
        '
        'tbprofitval
        '
        Me.tbprofitval.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbprofitval.Location = New System.Drawing.Point(183, 154)
        Me.tbprofitval.Name = "tbprofitval"
        Me.tbprofitval.Size = New System.Drawing.Size(96, 21)
        Me.tbprofitval.TabIndex = 43
        Me.tbprofitval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbNetTot
        '
        Me.tbNetTot.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNetTot.Location = New System.Drawing.Point(183, 202)
        Me.tbNetTot.Name = "tbNetTot"
        Me.tbNetTot.Size = New System.Drawing.Size(96, 21)
        Me.tbNetTot.TabIndex = 42
        Me.tbNetTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbOc
        '
        Me.tbOc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOc.Location = New System.Drawing.Point(183, 130)
        Me.tbOc.Name = "tbOc"
        Me.tbOc.Size = New System.Drawing.Size(96, 21)
        Me.tbOc.TabIndex = 41
        Me.tbOc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbgcost
        '
        Me.tbgcost.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbgcost.Location = New System.Drawing.Point(183, 226)
        Me.tbgcost.Name = "tbgcost"
        Me.tbgcost.Size = New System.Drawing.Size(96, 21)
        Me.tbgcost.TabIndex = 44
        Me.tbgcost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnGraph
        '
        Me.btnGraph.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnGraph.Location = New System.Drawing.Point(135, 249)
        Me.btnGraph.Name = "btnGraph"
        Me.btnGraph.Size = New System.Drawing.Size(144, 20)
        Me.btnGraph.TabIndex = 44
        Me.btnGraph.Text = "Visual Pre Vs Cost"
        Me.btnGraph.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(72, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 15)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "Profit %"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(71, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 15)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "Freight Charges"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(103, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 15)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Other Exp"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(60, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 15)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Interest %"
        '
        'tbpro
        '
        Me.tbpro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbpro.Location = New System.Drawing.Point(135, 154)
        Me.tbpro.MaxLength = 3
        Me.tbpro.Name = "tbpro"
        Me.tbpro.Size = New System.Drawing.Size(32, 20)
        Me.tbpro.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(49, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 15)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Rejection %"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(47, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 15)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Overhead %"
        '
        'tbacval
        '
        Me.tbacval.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbacval.Location = New System.Drawing.Point(183, 178)
        Me.tbacval.Name = "tbacval"
        Me.tbacval.Size = New System.Drawing.Size(96, 21)
        Me.tbacval.TabIndex = 33
        Me.tbacval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbRej
        '
        Me.tbRej.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRej.Location = New System.Drawing.Point(135, 34)
        Me.tbRej.MaxLength = 3
        Me.tbRej.Name = "tbRej"
        Me.tbRej.Size = New System.Drawing.Size(32, 20)
        Me.tbRej.TabIndex = 21
        '
        'tbfr
        '
        Me.tbfr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbfr.Location = New System.Drawing.Point(183, 106)
        Me.tbfr.Name = "tbfr"
        Me.tbfr.Size = New System.Drawing.Size(96, 21)
        Me.tbfr.TabIndex = 31
        Me.tbfr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbExp
        '
        Me.tbExp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbExp.Location = New System.Drawing.Point(183, 82)
        Me.tbExp.Name = "tbExp"
        Me.tbExp.Size = New System.Drawing.Size(96, 21)
        Me.tbExp.TabIndex = 30
        Me.tbExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbintVal
        '
        Me.tbintVal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbintVal.Location = New System.Drawing.Point(183, 58)
        Me.tbintVal.Name = "tbintVal"
        Me.tbintVal.Size = New System.Drawing.Size(96, 21)
        Me.tbintVal.TabIndex = 29
        Me.tbintVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbrejval
        '
        Me.tbrejval.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrejval.Location = New System.Drawing.Point(183, 34)
        Me.tbrejval.Name = "tbrejval"
        Me.tbrejval.Size = New System.Drawing.Size(96, 21)
        Me.tbrejval.TabIndex = 28
        Me.tbrejval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbohval
        '
        Me.tbohval.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbohval.Location = New System.Drawing.Point(183, 10)
        Me.tbohval.Name = "tbohval"
        Me.tbohval.Size = New System.Drawing.Size(96, 21)
        Me.tbohval.TabIndex = 27
        Me.tbohval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbcom
        '
        Me.tbcom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcom.Location = New System.Drawing.Point(135, 178)
        Me.tbcom.MaxLength = 3
        Me.tbcom.Name = "tbcom"
        Me.tbcom.Size = New System.Drawing.Size(32, 20)
        Me.tbcom.TabIndex = 26
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(87, 226)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 15)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "Garment Cost"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(2, 178)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 15)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Agent Commision %"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 15)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "F+T+P"
        '
        'tbftp
        '
        Me.tbftp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbftp.Location = New System.Drawing.Point(104, 8)
        Me.tbftp.Name = "tbftp"
        Me.tbftp.Size = New System.Drawing.Size(128, 20)
        Me.tbftp.TabIndex = 7
        '
        'gb1
        '
        Me.gb1.Controls.Add(Me.grddtl)
        Me.gb1.Controls.Add(Me.Label10)
        Me.gb1.Location = New System.Drawing.Point(16, 24)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(248, 248)
        Me.gb1.TabIndex = 50
        Me.gb1.TabStop = False
        '
        'grddtl
        '
        Me.grddtl.DataSource = Nothing
        Me.grddtl.Location = New System.Drawing.Point(0, 32)
        Me.grddtl.Name = "grddtl"
        Me.grddtl.OcxState = CType(resources.GetObject("grddtl.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grddtl.Size = New System.Drawing.Size(235, 208)
        Me.grddtl.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 15)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "PROCESS"
        '
        'PnlCustom
        '
        Me.PnlCustom.BackColor = System.Drawing.SystemColors.Control
        Me.PnlCustom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlCustom.Controls.Add(Me.GrpCust)
        Me.PnlCustom.Location = New System.Drawing.Point(168, 240)
        Me.PnlCustom.Name = "PnlCustom"
        Me.PnlCustom.Size = New System.Drawing.Size(440, 328)
        Me.PnlCustom.TabIndex = 2
        Me.PnlCustom.Visible = False
        '
        'GrpCust
        '
        Me.GrpCust.Controls.Add(Me.TabControl1)
        Me.GrpCust.Location = New System.Drawing.Point(8, 8)
        Me.GrpCust.Name = "GrpCust"
        Me.GrpCust.Size = New System.Drawing.Size(424, 312)
        Me.GrpCust.TabIndex = 1
        Me.GrpCust.TabStop = False
        Me.GrpCust.Text = "Customize"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabFabric)
        Me.TabControl1.Controls.Add(Me.TabTrims)
        Me.TabControl1.Location = New System.Drawing.Point(8, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(408, 280)
        Me.TabControl1.TabIndex = 0
        '
        'TabFabric
        '
        Me.TabFabric.Controls.Add(Me.LblFactual)
        Me.TabFabric.Controls.Add(Me.lblFPoPlan)
        Me.TabFabric.Controls.Add(Me.CLBfActual)
        Me.TabFabric.Controls.Add(Me.CLBFpoPlan)
        Me.TabFabric.Controls.Add(Me.CLBfabric)
        Me.TabFabric.Controls.Add(Me.BtnOk)
        Me.TabFabric.ForeColor = System.Drawing.Color.Brown
        Me.TabFabric.Location = New System.Drawing.Point(4, 24)
        Me.TabFabric.Name = "TabFabric"
        Me.TabFabric.Size = New System.Drawing.Size(400, 252)
        Me.TabFabric.TabIndex = 0
        Me.TabFabric.Text = "Fabric Planning"
        '
        'LblFactual
        '
        Me.LblFactual.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblFactual.Location = New System.Drawing.Point(224, 100)
        Me.LblFactual.Name = "LblFactual"
        Me.LblFactual.Size = New System.Drawing.Size(100, 16)
        Me.LblFactual.TabIndex = 4
        Me.LblFactual.Text = "Actual"
        '
        'lblFPoPlan
        '
        Me.lblFPoPlan.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblFPoPlan.Location = New System.Drawing.Point(224, 16)
        Me.lblFPoPlan.Name = "lblFPoPlan"
        Me.lblFPoPlan.Size = New System.Drawing.Size(100, 16)
        Me.lblFPoPlan.TabIndex = 3
        Me.lblFPoPlan.Text = "PO Plan"
        '
        'CLBfActual
        '
        Me.CLBfActual.BackColor = System.Drawing.Color.Beige
        Me.CLBfActual.CheckOnClick = True
        Me.CLBfActual.ForeColor = System.Drawing.Color.Brown
        Me.CLBfActual.Items.AddRange(New Object() {"Actual PO Date", "Actual First Pcs Date", "Actual Bulk Date "})
        Me.CLBfActual.Location = New System.Drawing.Point(224, 124)
        Me.CLBfActual.Name = "CLBfActual"
        Me.CLBfActual.Size = New System.Drawing.Size(160, 52)
        Me.CLBfActual.TabIndex = 2
        '
        'CLBFpoPlan
        '
        Me.CLBFpoPlan.BackColor = System.Drawing.Color.Beige
        Me.CLBFpoPlan.CheckOnClick = True
        Me.CLBFpoPlan.ForeColor = System.Drawing.Color.Brown
        Me.CLBFpoPlan.Items.AddRange(New Object() {"PO Date", "First Pcs Date", "Bulk Date"})
        Me.CLBFpoPlan.Location = New System.Drawing.Point(224, 40)
        Me.CLBFpoPlan.Name = "CLBFpoPlan"
        Me.CLBFpoPlan.Size = New System.Drawing.Size(160, 52)
        Me.CLBFpoPlan.TabIndex = 1
        '
        'CLBfabric
        '
        Me.CLBfabric.BackColor = System.Drawing.Color.Beige
        Me.CLBfabric.CheckOnClick = True
        Me.CLBfabric.ForeColor = System.Drawing.Color.Brown
        Me.CLBfabric.Items.AddRange(New Object() {"Design/Color", "CntCns", "Width", "Reference", "Estimate Qty", "Requisition Made Date", "Request Recieved Date", "Required Delivery Date", "PO Plan", "Actual", "PO Delivery Date", "PO Qty", "Recieved", "Bal Recieved"})
        Me.CLBfabric.Location = New System.Drawing.Point(8, 16)
        Me.CLBfabric.Name = "CLBfabric"
        Me.CLBfabric.Size = New System.Drawing.Size(208, 228)
        Me.CLBfabric.TabIndex = 0
        Me.CLBfabric.UseTabStops = False
        '
        'BtnOk
        '
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnOk.ForeColor = System.Drawing.Color.DarkMagenta
        Me.BtnOk.Location = New System.Drawing.Point(232, 187)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(144, 23)
        Me.BtnOk.TabIndex = 5
        Me.BtnOk.Text = "Close"
        '
        'TabTrims
        '
        Me.TabTrims.Controls.Add(Me.Label14)
        Me.TabTrims.Controls.Add(Me.Label13)
        Me.TabTrims.Controls.Add(Me.CLBTactual)
        Me.TabTrims.Controls.Add(Me.CLBTpoPlan)
        Me.TabTrims.Controls.Add(Me.CLBTrim)
        Me.TabTrims.ForeColor = System.Drawing.Color.MediumBlue
        Me.TabTrims.Location = New System.Drawing.Point(4, 22)
        Me.TabTrims.Name = "TabTrims"
        Me.TabTrims.Size = New System.Drawing.Size(400, 254)
        Me.TabTrims.TabIndex = 1
        Me.TabTrims.Text = "Trims Planning"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(224, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 16)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Actual"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(224, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 16)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "PO Plan"
        '
        'CLBTactual
        '
        Me.CLBTactual.BackColor = System.Drawing.Color.Beige
        Me.CLBTactual.CheckOnClick = True
        Me.CLBTactual.ForeColor = System.Drawing.Color.DarkGreen
        Me.CLBTactual.Items.AddRange(New Object() {"Actual PO Date", "Actual First Pcs Date", "Actual Bulk Date "})
        Me.CLBTactual.Location = New System.Drawing.Point(224, 128)
        Me.CLBTactual.Name = "CLBTactual"
        Me.CLBTactual.Size = New System.Drawing.Size(152, 52)
        Me.CLBTactual.TabIndex = 2
        '
        'CLBTpoPlan
        '
        Me.CLBTpoPlan.BackColor = System.Drawing.Color.Beige
        Me.CLBTpoPlan.CheckOnClick = True
        Me.CLBTpoPlan.ForeColor = System.Drawing.Color.DarkGreen
        Me.CLBTpoPlan.Items.AddRange(New Object() {"PO Date", "First Pcs Date", "Bulk Date"})
        Me.CLBTpoPlan.Location = New System.Drawing.Point(224, 40)
        Me.CLBTpoPlan.Name = "CLBTpoPlan"
        Me.CLBTpoPlan.Size = New System.Drawing.Size(152, 52)
        Me.CLBTpoPlan.TabIndex = 1
        '
        'CLBTrim
        '
        Me.CLBTrim.BackColor = System.Drawing.Color.Beige
        Me.CLBTrim.CheckOnClick = True
        Me.CLBTrim.ForeColor = System.Drawing.Color.DarkGreen
        Me.CLBTrim.Items.AddRange(New Object() {"Item Type/Desc", "ItStyle", "ItColor", "ItSize", "Estimated", "Requisition Made Date", "Request Recieved Date", "Required Delivery Date", "PO Plan", "Actual", "PO Delivery Date", "PO Qty", "Recieved", "Bal Recieved"})
        Me.CLBTrim.Location = New System.Drawing.Point(8, 16)
        Me.CLBTrim.Name = "CLBTrim"
        Me.CLBTrim.Size = New System.Drawing.Size(208, 228)
        Me.CLBTrim.TabIndex = 0
        '
        'PanelColorTrasfer
        '
        Me.PanelColorTrasfer.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelColorTrasfer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelColorTrasfer.Controls.Add(Me.LabelCaption)
        Me.PanelColorTrasfer.Controls.Add(Me.ButtonClose)
        Me.PanelColorTrasfer.Controls.Add(Me.ButtonClear)
        Me.PanelColorTrasfer.Controls.Add(Me.ButtonSave)
        Me.PanelColorTrasfer.Controls.Add(Me.TextBoxColorNew)
        Me.PanelColorTrasfer.Controls.Add(Me.LabelNewColor)
        Me.PanelColorTrasfer.Controls.Add(Me.LabelOLdColor)
        Me.PanelColorTrasfer.Controls.Add(Me.TextBoxColorOld)
        Me.PanelColorTrasfer.Controls.Add(Me.TextBoxIponoNew)
        Me.PanelColorTrasfer.Controls.Add(Me.LabelIponoNew)
        Me.PanelColorTrasfer.Controls.Add(Me.TextBoxBuyerNew)
        Me.PanelColorTrasfer.Controls.Add(Me.LinkLabelBuyerNew)
        Me.PanelColorTrasfer.Controls.Add(Me.TextBoxComanyNew)
        Me.PanelColorTrasfer.Controls.Add(Me.LinkLabelCompanyNew)
        Me.PanelColorTrasfer.Controls.Add(Me.Label18)
        Me.PanelColorTrasfer.Controls.Add(Me.TextBoxStyleNew)
        Me.PanelColorTrasfer.Controls.Add(Me.Label19)
        Me.PanelColorTrasfer.Controls.Add(Me.Label20)
        Me.PanelColorTrasfer.Controls.Add(Me.TextBoxOrdernoNew)
        Me.PanelColorTrasfer.Controls.Add(Me.TextBoxArtnoNew)
        Me.PanelColorTrasfer.Location = New System.Drawing.Point(325, 210)
        Me.PanelColorTrasfer.Name = "PanelColorTrasfer"
        Me.PanelColorTrasfer.Size = New System.Drawing.Size(427, 222)
        Me.PanelColorTrasfer.TabIndex = 31
        Me.PanelColorTrasfer.Visible = False
        '
        'LabelCaption
        '
        Me.LabelCaption.BackColor = System.Drawing.Color.MediumBlue
        Me.LabelCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Snow
        Me.LabelCaption.Location = New System.Drawing.Point(-1, 0)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(427, 26)
        Me.LabelCaption.TabIndex = 40
        Me.LabelCaption.Text = "Color Transfer"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonClose
        '
        Me.ButtonClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonClose.ForeColor = System.Drawing.Color.DarkMagenta
        Me.ButtonClose.Location = New System.Drawing.Point(316, 190)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(94, 23)
        Me.ButtonClose.TabIndex = 39
        Me.ButtonClose.Text = "Close"
        '
        'ButtonClear
        '
        Me.ButtonClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonClear.ForeColor = System.Drawing.Color.DarkMagenta
        Me.ButtonClear.Location = New System.Drawing.Point(212, 190)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(94, 23)
        Me.ButtonClear.TabIndex = 38
        Me.ButtonClear.Text = "Clear"
        '
        'ButtonSave
        '
        Me.ButtonSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonSave.ForeColor = System.Drawing.Color.DarkMagenta
        Me.ButtonSave.Location = New System.Drawing.Point(108, 190)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(94, 23)
        Me.ButtonSave.TabIndex = 37
        Me.ButtonSave.Text = "Change"
        '
        'TextBoxColorNew
        '
        Me.TextBoxColorNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxColorNew.Location = New System.Drawing.Point(108, 161)
        Me.TextBoxColorNew.Name = "TextBoxColorNew"
        Me.TextBoxColorNew.Size = New System.Drawing.Size(303, 20)
        Me.TextBoxColorNew.TabIndex = 35
        '
        'LabelNewColor
        '
        Me.LabelNewColor.AutoSize = True
        Me.LabelNewColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNewColor.ForeColor = System.Drawing.Color.Black
        Me.LabelNewColor.Location = New System.Drawing.Point(11, 164)
        Me.LabelNewColor.Name = "LabelNewColor"
        Me.LabelNewColor.Size = New System.Drawing.Size(73, 15)
        Me.LabelNewColor.TabIndex = 36
        Me.LabelNewColor.Text = "New Color"
        Me.LabelNewColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelOLdColor
        '
        Me.LabelOLdColor.AutoSize = True
        Me.LabelOLdColor.Location = New System.Drawing.Point(11, 138)
        Me.LabelOLdColor.Name = "LabelOLdColor"
        Me.LabelOLdColor.Size = New System.Drawing.Size(71, 15)
        Me.LabelOLdColor.TabIndex = 34
        Me.LabelOLdColor.Text = "Old Color "
        Me.LabelOLdColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxColorOld
        '
        Me.TextBoxColorOld.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxColorOld.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxColorOld.Location = New System.Drawing.Point(108, 135)
        Me.TextBoxColorOld.Name = "TextBoxColorOld"
        Me.TextBoxColorOld.ReadOnly = True
        Me.TextBoxColorOld.Size = New System.Drawing.Size(303, 20)
        Me.TextBoxColorOld.TabIndex = 33
        '
        'TextBoxIponoNew
        '
        Me.TextBoxIponoNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxIponoNew.Location = New System.Drawing.Point(108, 83)
        Me.TextBoxIponoNew.MaxLength = 50
        Me.TextBoxIponoNew.Name = "TextBoxIponoNew"
        Me.TextBoxIponoNew.Size = New System.Drawing.Size(87, 20)
        Me.TextBoxIponoNew.TabIndex = 32
        '
        'LabelIponoNew
        '
        Me.LabelIponoNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIponoNew.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelIponoNew.Location = New System.Drawing.Point(11, 85)
        Me.LabelIponoNew.Name = "LabelIponoNew"
        Me.LabelIponoNew.Size = New System.Drawing.Size(42, 16)
        Me.LabelIponoNew.TabIndex = 31
        Me.LabelIponoNew.Text = "IPoNo"
        '
        'TextBoxBuyerNew
        '
        Me.TextBoxBuyerNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBuyerNew.Location = New System.Drawing.Point(109, 56)
        Me.TextBoxBuyerNew.MaxLength = 50
        Me.TextBoxBuyerNew.Name = "TextBoxBuyerNew"
        Me.TextBoxBuyerNew.Size = New System.Drawing.Size(303, 20)
        Me.TextBoxBuyerNew.TabIndex = 30
        '
        'LinkLabelBuyerNew
        '
        Me.LinkLabelBuyerNew.AutoSize = True
        Me.LinkLabelBuyerNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelBuyerNew.Location = New System.Drawing.Point(11, 59)
        Me.LinkLabelBuyerNew.Name = "LinkLabelBuyerNew"
        Me.LinkLabelBuyerNew.Size = New System.Drawing.Size(39, 13)
        Me.LinkLabelBuyerNew.TabIndex = 29
        Me.LinkLabelBuyerNew.TabStop = True
        Me.LinkLabelBuyerNew.Text = "Buyer"
        '
        'TextBoxComanyNew
        '
        Me.TextBoxComanyNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxComanyNew.Location = New System.Drawing.Point(108, 31)
        Me.TextBoxComanyNew.MaxLength = 50
        Me.TextBoxComanyNew.Name = "TextBoxComanyNew"
        Me.TextBoxComanyNew.Size = New System.Drawing.Size(303, 20)
        Me.TextBoxComanyNew.TabIndex = 28
        '
        'LinkLabelCompanyNew
        '
        Me.LinkLabelCompanyNew.AutoSize = True
        Me.LinkLabelCompanyNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelCompanyNew.Location = New System.Drawing.Point(11, 33)
        Me.LinkLabelCompanyNew.Name = "LinkLabelCompanyNew"
        Me.LinkLabelCompanyNew.Size = New System.Drawing.Size(58, 13)
        Me.LinkLabelCompanyNew.TabIndex = 27
        Me.LinkLabelCompanyNew.TabStop = True
        Me.LinkLabelCompanyNew.Text = "Company"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(196, 86)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 15)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "Style"
        '
        'TextBoxStyleNew
        '
        Me.TextBoxStyleNew.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxStyleNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxStyleNew.Location = New System.Drawing.Point(252, 83)
        Me.TextBoxStyleNew.Name = "TextBoxStyleNew"
        Me.TextBoxStyleNew.ReadOnly = True
        Me.TextBoxStyleNew.Size = New System.Drawing.Size(159, 20)
        Me.TextBoxStyleNew.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(196, 112)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(46, 15)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "Art No"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 112)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 15)
        Me.Label20.TabIndex = 18
        Me.Label20.Text = "Order No"
        '
        'TextBoxOrdernoNew
        '
        Me.TextBoxOrdernoNew.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxOrdernoNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxOrdernoNew.Location = New System.Drawing.Point(108, 109)
        Me.TextBoxOrdernoNew.Name = "TextBoxOrdernoNew"
        Me.TextBoxOrdernoNew.ReadOnly = True
        Me.TextBoxOrdernoNew.Size = New System.Drawing.Size(86, 20)
        Me.TextBoxOrdernoNew.TabIndex = 7
        '
        'TextBoxArtnoNew
        '
        Me.TextBoxArtnoNew.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxArtnoNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxArtnoNew.Location = New System.Drawing.Point(252, 109)
        Me.TextBoxArtnoNew.Name = "TextBoxArtnoNew"
        Me.TextBoxArtnoNew.ReadOnly = True
        Me.TextBoxArtnoNew.Size = New System.Drawing.Size(159, 20)
        Me.TextBoxArtnoNew.TabIndex = 8
        '
        'FrmReportSelNew
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1028, 643)
        Me.Controls.Add(Me.PanelColorTrasfer)
        Me.Controls.Add(Me.PanelDtl)
        Me.Controls.Add(Me.PnlCustom)
        Me.Controls.Add(Me.pnlPost)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "FrmReportSelNew"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Report"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelDtl.ResumeLayout(False)
        Me.PanelDtl.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.AxfpSpreadOrderReview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelHead.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlChange.ResumeLayout(False)
        Me.pnlChange.PerformLayout()
        Me.pnlIpoNo.ResumeLayout(False)
        Me.pnlIpoNo.PerformLayout()
        Me.pnlApproval.ResumeLayout(False)
        Me.pnlPost.ResumeLayout(False)
        Me.pnlPost.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gb1.ResumeLayout(False)
        Me.gb1.PerformLayout()
        CType(Me.grddtl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCustom.ResumeLayout(False)
        Me.GrpCust.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabFabric.ResumeLayout(False)
        Me.TabTrims.ResumeLayout(False)
        Me.PanelColorTrasfer.ResumeLayout(False)
        Me.PanelColorTrasfer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
