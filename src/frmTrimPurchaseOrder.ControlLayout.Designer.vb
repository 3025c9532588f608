Option Strict Off
Option Explicit On
Partial Public Class frmTrimPurchaseOrder
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTrimPurchaseOrder))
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabFabPur = New System.Windows.Forms.TabPage
        Me.grpConvert = New System.Windows.Forms.GroupBox
        Me.txtFstPoQty = New System.Windows.Forms.TextBox
        Me.lblPoQty = New System.Windows.Forms.Label
        Me.btnFstClose = New System.Windows.Forms.Button
        Me.btnFstCancel = New System.Windows.Forms.Button
        Me.btnFstAdd = New System.Windows.Forms.Button
        Me.txtFstQty = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtFstPer = New System.Windows.Forms.TextBox
        Me.lblUnitPer = New System.Windows.Forms.Label
        Me.cboFstUnit = New System.Windows.Forms.ComboBox
        Me.lblConvUnit1 = New System.Windows.Forms.Label
        Me.txtTotalQty = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtAllow = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtNetStock = New System.Windows.Forms.TextBox
        Me.lblStock = New System.Windows.Forms.Label
        Me.txtEstimate = New System.Windows.Forms.TextBox
        Me.lblEstQty = New System.Windows.Forms.Label
        Me.PnlReport = New System.Windows.Forms.Panel
        Me.RadCry = New System.Windows.Forms.RadioButton
        Me.chkSizewise = New System.Windows.Forms.CheckBox
        Me.chkDispIpoNo = New System.Windows.Forms.CheckBox
        Me.ChkPrePrinted = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtTopMargin = New System.Windows.Forms.TextBox
        Me.RdBtnDOS = New System.Windows.Forms.RadioButton
        Me.RdBtnHTML = New System.Windows.Forms.RadioButton
        Me.grpConvert1 = New System.Windows.Forms.GroupBox
        Me.txtConvPoQty = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtFstConvQty = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtFstUnitPer = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.cboFstUnitPer = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtSndTotalQty = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtSndAllow = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtSndStock = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtSndEst = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.btnSndClose = New System.Windows.Forms.Button
        Me.btnSndCancel = New System.Windows.Forms.Button
        Me.btnSndAdd = New System.Windows.Forms.Button
        Me.txtSndUnitPer = New System.Windows.Forms.TextBox
        Me.txtSndConvQty = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.cboSndUnitPer = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.grdDetails = New AxFPSpread.AxvaSpread
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblFixRate = New System.Windows.Forms.Label
        Me.lblItCode = New System.Windows.Forms.Label
        Me.cboProcess = New System.Windows.Forms.ComboBox
        Me.lblProc = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtItem = New System.Windows.Forms.TextBox
        Me.txtProcPoNo = New System.Windows.Forms.TextBox
        Me.lblProcess = New System.Windows.Forms.Label
        Me.lblItemType_ = New System.Windows.Forms.Label
        Me.lblSource_ = New System.Windows.Forms.Label
        Me.lblCur_ = New System.Windows.Forms.Label
        Me.lblPoNo_ = New System.Windows.Forms.Label
        Me.cboItemType = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.lblDelDt_ = New System.Windows.Forms.Label
        Me.lblPoDt_ = New System.Windows.Forms.Label
        Me.lblIpoNo_ = New System.Windows.Forms.Label
        Me.lblBuyer_ = New System.Windows.Forms.Label
        Me.lblVendor_ = New System.Windows.Forms.Label
        Me.txtPoDT = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboSource = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDelDt = New System.Windows.Forms.DateTimePicker
        Me.txtCurr = New System.Windows.Forms.TextBox
        Me.txtPoNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtIpoNo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlType = New System.Windows.Forms.Panel
        Me.OptAdd = New System.Windows.Forms.RadioButton
        Me.optRegular = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlPoType = New System.Windows.Forms.Panel
        Me.optCombined = New System.Windows.Forms.RadioButton
        Me.OptFabric = New System.Windows.Forms.RadioButton
        Me.lblDesign = New System.Windows.Forms.Label
        Me.txtVendor = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPrice = New System.Windows.Forms.Label
        Me.Tax = New System.Windows.Forms.TabPage
        Me.pnlTaxDtl = New System.Windows.Forms.Panel
        Me.txtSupp = New System.Windows.Forms.RichTextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.chkTaxAll = New System.Windows.Forms.CheckBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtUnit = New System.Windows.Forms.TextBox
        Me.lblGoods = New System.Windows.Forms.Label
        Me.lblNetCaption = New System.Windows.Forms.Label
        Me.txtNetAmt = New System.Windows.Forms.TextBox
        Me.lblNetAmount = New System.Windows.Forms.Label
        Me.txtPlus = New System.Windows.Forms.TextBox
        Me.cboPlus = New System.Windows.Forms.ComboBox
        Me.lblAdj = New System.Windows.Forms.Label
        Me.lblNetTot_ = New System.Windows.Forms.Label
        Me.txtNetTotal = New System.Windows.Forms.TextBox
        Me.lblTotalAmount = New System.Windows.Forms.Label
        Me.grpColor = New System.Windows.Forms.GroupBox
        Me.btColorSub = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnColorAdd = New System.Windows.Forms.Button
        Me.txtTaxTotal = New System.Windows.Forms.TextBox
        Me.lblTaxTotal = New System.Windows.Forms.Label
        Me.txtBeforeNetAmount = New System.Windows.Forms.TextBox
        Me.grdTaxDtl = New AxFPSpread.AxvaSpread
        Me.TabInst = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblBank = New System.Windows.Forms.Label
        Me.txtExQty = New System.Windows.Forms.TextBox
        Me.chkTestReport = New System.Windows.Forms.CheckBox
        Me.chkDrawBack = New System.Windows.Forms.CheckBox
        Me.txtBank = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.CboTranShip = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.cboPartShip = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtETA = New System.Windows.Forms.DateTimePicker
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtETD = New System.Windows.Forms.DateTimePicker
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtExRate = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtDays = New System.Windows.Forms.ComboBox
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtDetails = New System.Windows.Forms.RichTextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboTransport = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtOtherInst = New System.Windows.Forms.RichTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtPortDest = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPortTransit = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtShip2 = New System.Windows.Forms.TextBox
        Me.txtShip1 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtPortOrigin = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboPayment = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCompany = New System.Windows.Forms.LinkLabel
        Me.LabCaption = New System.Windows.Forms.Label
        Me.GRPOrder = New System.Windows.Forms.GroupBox
        Me.chkCombSelect = New System.Windows.Forms.CheckBox
        Me.grdOrder = New AxFPSpread.AxvaSpread
        Me.CmdClose = New System.Windows.Forms.Button
        Me.CmdAdd = New System.Windows.Forms.Button
        Me.grpCostPnl = New System.Windows.Forms.Panel
        Me.lblCGarment = New System.Windows.Forms.Label
        Me.lblCOrderNo = New System.Windows.Forms.Label
        Me.lblCountry = New System.Windows.Forms.Label
        Me.lblCostNo = New System.Windows.Forms.Label
        Me.grdRate = New AxFPSpread.AxvaSpread
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabFabPur.SuspendLayout()
        Me.grpConvert.SuspendLayout()
        Me.PnlReport.SuspendLayout()
        Me.grpConvert1.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pnlType.SuspendLayout()
        Me.pnlPoType.SuspendLayout()
        Me.Tax.SuspendLayout()
        Me.pnlTaxDtl.SuspendLayout()
        Me.grpColor.SuspendLayout()
        CType(Me.grdTaxDtl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInst.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GRPOrder.SuspendLayout()
        CType(Me.grdOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCostPnl.SuspendLayout()
        CType(Me.grdRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(804, 41)
        Me.tbrGeneral.TabIndex = 112
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Add New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Modify"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete Users"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Tag = ""
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        Me.ToolBarButton5.ToolTipText = "Save Record"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "Cancel"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Tag = ""
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Close"
        Me.ToolBarButton8.ToolTipText = "Exit"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search"
        Me.ToolBarButton9.Visible = False
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Location = New System.Drawing.Point(26, 65)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(748, 434)
        Me.Panel1.TabIndex = 113
        '
        'TabControl1
        '
        Me.TabControl1.AllowDrop = True
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabFabPur)
        Me.TabControl1.Controls.Add(Me.Tax)
        Me.TabControl1.Controls.Add(Me.TabInst)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(0, 1)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(747, 433)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 0
        '
        'TabFabPur
        '
        Me.TabFabPur.BackColor = System.Drawing.Color.Linen
        Me.TabFabPur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabFabPur.Controls.Add(Me.grpConvert)
        Me.TabFabPur.Controls.Add(Me.PnlReport)
        Me.TabFabPur.Controls.Add(Me.grpConvert1)
        Me.TabFabPur.Controls.Add(Me.grdDetails)
        Me.TabFabPur.Controls.Add(Me.GroupBox1)
        Me.TabFabPur.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TabFabPur.Location = New System.Drawing.Point(4, 25)
        Me.TabFabPur.Name = "TabFabPur"
        Me.TabFabPur.Size = New System.Drawing.Size(739, 404)
        Me.TabFabPur.TabIndex = 0
        Me.TabFabPur.Text = "Trim Details"
        '
        'grpConvert
        '
        Me.grpConvert.Controls.Add(Me.txtFstPoQty)
        Me.grpConvert.Controls.Add(Me.lblPoQty)
        Me.grpConvert.Controls.Add(Me.btnFstClose)
        Me.grpConvert.Controls.Add(Me.btnFstCancel)
        Me.grpConvert.Controls.Add(Me.btnFstAdd)
        Me.grpConvert.Controls.Add(Me.txtFstQty)
        Me.grpConvert.Controls.Add(Me.Label35)
        Me.grpConvert.Controls.Add(Me.txtFstPer)
        Me.grpConvert.Controls.Add(Me.lblUnitPer)
        Me.grpConvert.Controls.Add(Me.cboFstUnit)
        Me.grpConvert.Controls.Add(Me.lblConvUnit1)
        Me.grpConvert.Controls.Add(Me.txtTotalQty)
        Me.grpConvert.Controls.Add(Me.Label32)
        Me.grpConvert.Controls.Add(Me.txtAllow)
        Me.grpConvert.Controls.Add(Me.Label31)
        Me.grpConvert.Controls.Add(Me.txtNetStock)
        Me.grpConvert.Controls.Add(Me.lblStock)
        Me.grpConvert.Controls.Add(Me.txtEstimate)
        Me.grpConvert.Controls.Add(Me.lblEstQty)
        Me.grpConvert.ForeColor = System.Drawing.Color.MediumBlue
        Me.grpConvert.Location = New System.Drawing.Point(364, 157)
        Me.grpConvert.Name = "grpConvert"
        Me.grpConvert.Size = New System.Drawing.Size(345, 141)
        Me.grpConvert.TabIndex = 154
        Me.grpConvert.TabStop = False
        Me.grpConvert.Text = "Conversion"
        '
        'txtFstPoQty
        '
        Me.txtFstPoQty.BackColor = System.Drawing.Color.White
        Me.txtFstPoQty.Location = New System.Drawing.Point(246, 87)
        Me.txtFstPoQty.Name = "txtFstPoQty"
        Me.txtFstPoQty.Size = New System.Drawing.Size(89, 20)
        Me.txtFstPoQty.TabIndex = 83
        Me.txtFstPoQty.Text = ""
        '
        'lblPoQty
        '
        Me.lblPoQty.AutoSize = True
        Me.lblPoQty.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblPoQty.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPoQty.Location = New System.Drawing.Point(167, 90)
        Me.lblPoQty.Name = "lblPoQty"
        Me.lblPoQty.Size = New System.Drawing.Size(41, 16)
        Me.lblPoQty.TabIndex = 82
        Me.lblPoQty.Text = "Po Qty"
        '
        'btnFstClose
        '
        Me.btnFstClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFstClose.Location = New System.Drawing.Point(217, 114)
        Me.btnFstClose.Name = "btnFstClose"
        Me.btnFstClose.Size = New System.Drawing.Size(91, COLAMT)
        Me.btnFstClose.TabIndex = 81
        Me.btnFstClose.Text = "&Close"
        '
        'btnFstCancel
        '
        Me.btnFstCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFstCancel.Location = New System.Drawing.Point(119, 114)
        Me.btnFstCancel.Name = "btnFstCancel"
        Me.btnFstCancel.Size = New System.Drawing.Size(79, COLAMT)
        Me.btnFstCancel.TabIndex = 80
        Me.btnFstCancel.Text = "&Cancel"
        '
        'btnFstAdd
        '
        Me.btnFstAdd.BackColor = System.Drawing.Color.LightGray
        Me.btnFstAdd.Location = New System.Drawing.Point(13, 113)
        Me.btnFstAdd.Name = "btnFstAdd"
        Me.btnFstAdd.Size = New System.Drawing.Size(93, 20)
        Me.btnFstAdd.TabIndex = 79
        Me.btnFstAdd.Text = "&Add"
        '
        'txtFstQty
        '
        Me.txtFstQty.BackColor = System.Drawing.Color.Linen
        Me.txtFstQty.Location = New System.Drawing.Point(69, 87)
        Me.txtFstQty.Name = "txtFstQty"
        Me.txtFstQty.Size = New System.Drawing.Size(84, 20)
        Me.txtFstQty.TabIndex = 78
        Me.txtFstQty.Text = ""
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(11, 90)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(58, 16)
        Me.Label35.TabIndex = 77
        Me.Label35.Text = "Conv. Qty"
        '
        'txtFstPer
        '
        Me.txtFstPer.BackColor = System.Drawing.Color.White
        Me.txtFstPer.Location = New System.Drawing.Point(246, 64)
        Me.txtFstPer.Name = "txtFstPer"
        Me.txtFstPer.Size = New System.Drawing.Size(89, 20)
        Me.txtFstPer.TabIndex = 76
        Me.txtFstPer.Text = ""
        '
        'lblUnitPer
        '
        Me.lblUnitPer.AutoSize = True
        Me.lblUnitPer.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblUnitPer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitPer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblUnitPer.Location = New System.Drawing.Point(166, 66)
        Me.lblUnitPer.Name = "lblUnitPer"
        Me.lblUnitPer.Size = New System.Drawing.Size(79, 16)
        Me.lblUnitPer.TabIndex = 75
        Me.lblUnitPer.Text = "Unit Per Cone"
        '
        'cboFstUnit
        '
        Me.cboFstUnit.Items.AddRange(New Object() {"Cones", "Tubes", "Boxes", "Gross", "Packets", "Bundles", "RIMS", "Nos", "Pieces", "Meters", "Yards"})
        Me.cboFstUnit.Location = New System.Drawing.Point(69, 63)
        Me.cboFstUnit.Name = "cboFstUnit"
        Me.cboFstUnit.Size = New System.Drawing.Size(88, 21)
        Me.cboFstUnit.TabIndex = 74
        '
        'lblConvUnit1
        '
        Me.lblConvUnit1.AutoSize = True
        Me.lblConvUnit1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblConvUnit1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConvUnit1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblConvUnit1.Location = New System.Drawing.Point(10, 65)
        Me.lblConvUnit1.Name = "lblConvUnit1"
        Me.lblConvUnit1.Size = New System.Drawing.Size(61, 16)
        Me.lblConvUnit1.TabIndex = 73
        Me.lblConvUnit1.Text = "Conv. Unit"
        '
        'txtTotalQty
        '
        Me.txtTotalQty.BackColor = System.Drawing.Color.Linen
        Me.txtTotalQty.Location = New System.Drawing.Point(246, 40)
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.Size = New System.Drawing.Size(89, 20)
        Me.txtTotalQty.TabIndex = 72
        Me.txtTotalQty.Text = ""
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(166, 42)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(53, 16)
        Me.Label32.TabIndex = 71
        Me.Label32.Text = "Total Qty"
        '
        'txtAllow
        '
        Me.txtAllow.BackColor = System.Drawing.Color.Linen
        Me.txtAllow.Location = New System.Drawing.Point(69, 40)
        Me.txtAllow.Name = "txtAllow"
        Me.txtAllow.Size = New System.Drawing.Size(86, 20)
        Me.txtAllow.TabIndex = 70
        Me.txtAllow.Text = ""
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(10, 42)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(34, 16)
        Me.Label31.TabIndex = 69
        Me.Label31.Text = "Allow"
        '
        'txtNetStock
        '
        Me.txtNetStock.BackColor = System.Drawing.Color.Linen
        Me.txtNetStock.Location = New System.Drawing.Point(246, 16)
        Me.txtNetStock.Name = "txtNetStock"
        Me.txtNetStock.Size = New System.Drawing.Size(89, 20)
        Me.txtNetStock.TabIndex = 68
        Me.txtNetStock.Text = ""
        '
        'lblStock
        '
        Me.lblStock.AutoSize = True
        Me.lblStock.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblStock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStock.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblStock.Location = New System.Drawing.Point(166, COLRATE)
        Me.lblStock.Name = "lblStock"
        Me.lblStock.Size = New System.Drawing.Size(56, 16)
        Me.lblStock.TabIndex = 67
        Me.lblStock.Text = "Net Stock"
        '
        'txtEstimate
        '
        Me.txtEstimate.BackColor = System.Drawing.Color.Linen
        Me.txtEstimate.Location = New System.Drawing.Point(69, 16)
        Me.txtEstimate.Name = "txtEstimate"
        Me.txtEstimate.Size = New System.Drawing.Size(86, 20)
        Me.txtEstimate.TabIndex = 66
        Me.txtEstimate.Text = ""
        '
        'lblEstQty
        '
        Me.lblEstQty.AutoSize = True
        Me.lblEstQty.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblEstQty.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblEstQty.Location = New System.Drawing.Point(10, COLRATE)
        Me.lblEstQty.Name = "lblEstQty"
        Me.lblEstQty.Size = New System.Drawing.Size(51, 16)
        Me.lblEstQty.TabIndex = 65
        Me.lblEstQty.Text = "Estimate"
        '
        'PnlReport
        '
        Me.PnlReport.Controls.Add(Me.RadCry)
        Me.PnlReport.Controls.Add(Me.chkSizewise)
        Me.PnlReport.Controls.Add(Me.chkDispIpoNo)
        Me.PnlReport.Controls.Add(Me.ChkPrePrinted)
        Me.PnlReport.Controls.Add(Me.Label11)
        Me.PnlReport.Controls.Add(Me.TxtTopMargin)
        Me.PnlReport.Controls.Add(Me.RdBtnDOS)
        Me.PnlReport.Controls.Add(Me.RdBtnHTML)
        Me.PnlReport.Location = New System.Drawing.Point(10, 373)
        Me.PnlReport.Name = "PnlReport"
        Me.PnlReport.Size = New System.Drawing.Size(723, 28)
        Me.PnlReport.TabIndex = 156
        '
        'RadCry
        '
        Me.RadCry.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadCry.ForeColor = System.Drawing.Color.Blue
        Me.RadCry.Location = New System.Drawing.Point(72, 6)
        Me.RadCry.Name = "RadCry"
        Me.RadCry.Size = New System.Drawing.Size(64, 16)
        Me.RadCry.TabIndex = 182
        Me.RadCry.Text = "Format2"
        '
        'chkSizewise
        '
        Me.chkSizewise.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSizewise.ForeColor = System.Drawing.Color.Navy
        Me.chkSizewise.Location = New System.Drawing.Point(408, 2)
        Me.chkSizewise.Name = "chkSizewise"
        Me.chkSizewise.Size = New System.Drawing.Size(72, 24)
        Me.chkSizewise.TabIndex = 181
        Me.chkSizewise.Text = "SizeWise"
        '
        'chkDispIpoNo
        '
        Me.chkDispIpoNo.Checked = True
        Me.chkDispIpoNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDispIpoNo.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDispIpoNo.ForeColor = System.Drawing.Color.Navy
        Me.chkDispIpoNo.Location = New System.Drawing.Point(328, 2)
        Me.chkDispIpoNo.Name = "chkDispIpoNo"
        Me.chkDispIpoNo.TabIndex = 180
        Me.chkDispIpoNo.Text = "Display IpoNo,Style"
        '
        'ChkPrePrinted
        '
        Me.ChkPrePrinted.Checked = True
        Me.ChkPrePrinted.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrePrinted.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPrePrinted.ForeColor = System.Drawing.Color.Navy
        Me.ChkPrePrinted.Location = New System.Drawing.Point(248, 2)
        Me.ChkPrePrinted.Name = "ChkPrePrinted"
        Me.ChkPrePrinted.TabIndex = 179
        Me.ChkPrePrinted.Text = "PrePrinted"
        Me.ChkPrePrinted.Visible = False
        '
        'Label11
        '
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Indigo
        Me.Label11.Location = New System.Drawing.Point(136, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.TabIndex = 167
        Me.Label11.Text = "Top Margin"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.Visible = False
        '
        'TxtTopMargin
        '
        Me.TxtTopMargin.Location = New System.Drawing.Point(192, 4)
        Me.TxtTopMargin.Name = "TxtTopMargin"
        Me.TxtTopMargin.Size = New System.Drawing.Size(40, 20)
        Me.TxtTopMargin.TabIndex = 166
        Me.TxtTopMargin.Text = ""
        Me.TxtTopMargin.Visible = False
        '
        'RdBtnDOS
        '
        Me.RdBtnDOS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RdBtnDOS.ForeColor = System.Drawing.Color.Blue
        Me.RdBtnDOS.Location = New System.Drawing.Point(144, 6)
        Me.RdBtnDOS.Name = "RdBtnDOS"
        Me.RdBtnDOS.Size = New System.Drawing.Size(48, 16)
        Me.RdBtnDOS.TabIndex = 165
        Me.RdBtnDOS.Text = "DOS"
        Me.RdBtnDOS.Visible = False
        '
        'RdBtnHTML
        '
        Me.RdBtnHTML.Checked = True
        Me.RdBtnHTML.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RdBtnHTML.ForeColor = System.Drawing.Color.Blue
        Me.RdBtnHTML.Location = New System.Drawing.Point(8, 6)
        Me.RdBtnHTML.Name = "RdBtnHTML"
        Me.RdBtnHTML.Size = New System.Drawing.Size(63, 16)
        Me.RdBtnHTML.TabIndex = 164
        Me.RdBtnHTML.TabStop = True
        Me.RdBtnHTML.Text = "Format1"
        '
        'grpConvert1
        '
        Me.grpConvert1.Controls.Add(Me.txtConvPoQty)
        Me.grpConvert1.Controls.Add(Me.Label36)
        Me.grpConvert1.Controls.Add(Me.Label40)
        Me.grpConvert1.Controls.Add(Me.txtFstConvQty)
        Me.grpConvert1.Controls.Add(Me.Label42)
        Me.grpConvert1.Controls.Add(Me.txtFstUnitPer)
        Me.grpConvert1.Controls.Add(Me.Label43)
        Me.grpConvert1.Controls.Add(Me.cboFstUnitPer)
        Me.grpConvert1.Controls.Add(Me.Label44)
        Me.grpConvert1.Controls.Add(Me.txtSndTotalQty)
        Me.grpConvert1.Controls.Add(Me.Label45)
        Me.grpConvert1.Controls.Add(Me.txtSndAllow)
        Me.grpConvert1.Controls.Add(Me.Label46)
        Me.grpConvert1.Controls.Add(Me.txtSndStock)
        Me.grpConvert1.Controls.Add(Me.Label47)
        Me.grpConvert1.Controls.Add(Me.txtSndEst)
        Me.grpConvert1.Controls.Add(Me.Label48)
        Me.grpConvert1.Controls.Add(Me.btnSndClose)
        Me.grpConvert1.Controls.Add(Me.btnSndCancel)
        Me.grpConvert1.Controls.Add(Me.btnSndAdd)
        Me.grpConvert1.Controls.Add(Me.txtSndUnitPer)
        Me.grpConvert1.Controls.Add(Me.txtSndConvQty)
        Me.grpConvert1.Controls.Add(Me.Label38)
        Me.grpConvert1.Controls.Add(Me.cboSndUnitPer)
        Me.grpConvert1.Controls.Add(Me.Label39)
        Me.grpConvert1.ForeColor = System.Drawing.Color.MediumBlue
        Me.grpConvert1.Location = New System.Drawing.Point(16, 152)
        Me.grpConvert1.Name = "grpConvert1"
        Me.grpConvert1.Size = New System.Drawing.Size(345, 196)
        Me.grpConvert1.TabIndex = 155
        Me.grpConvert1.TabStop = False
        Me.grpConvert1.Text = "Second Conversion"
        '
        'txtConvPoQty
        '
        Me.txtConvPoQty.BackColor = System.Drawing.Color.White
        Me.txtConvPoQty.Location = New System.Drawing.Point(66, 141)
        Me.txtConvPoQty.Name = "txtConvPoQty"
        Me.txtConvPoQty.Size = New System.Drawing.Size(89, 20)
        Me.txtConvPoQty.TabIndex = 101
        Me.txtConvPoQty.Text = ""
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(10, 144)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(41, 16)
        Me.Label36.TabIndex = 100
        Me.Label36.Text = "Po Qty"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(166, 116)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(73, 16)
        Me.Label40.TabIndex = 99
        Me.Label40.Text = "Max Allowed"
        '
        'txtFstConvQty
        '
        Me.txtFstConvQty.BackColor = System.Drawing.Color.Linen
        Me.txtFstConvQty.Location = New System.Drawing.Point(244, 87)
        Me.txtFstConvQty.Name = "txtFstConvQty"
        Me.txtFstConvQty.Size = New System.Drawing.Size(89, 20)
        Me.txtFstConvQty.TabIndex = 98
        Me.txtFstConvQty.Text = ""
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(166, 89)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(58, 16)
        Me.Label42.TabIndex = 97
        Me.Label42.Text = "Conv. Qty"
        '
        'txtFstUnitPer
        '
        Me.txtFstUnitPer.BackColor = System.Drawing.Color.White
        Me.txtFstUnitPer.Location = New System.Drawing.Point(244, 62)
        Me.txtFstUnitPer.Name = "txtFstUnitPer"
        Me.txtFstUnitPer.Size = New System.Drawing.Size(89, 20)
        Me.txtFstUnitPer.TabIndex = 96
        Me.txtFstUnitPer.Text = ""
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(166, 64)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(79, 16)
        Me.Label43.TabIndex = 95
        Me.Label43.Text = "Unit Per Cone"
        '
        'cboFstUnitPer
        '
        Me.cboFstUnitPer.Items.AddRange(New Object() {"Cones", "Tubes", "Boxes", "Gross", "Packets", "Bundles", "RIMS", "Nos", "Pieces", "Meters", "Yards"})
        Me.cboFstUnitPer.Location = New System.Drawing.Point(66, 62)
        Me.cboFstUnitPer.Name = "cboFstUnitPer"
        Me.cboFstUnitPer.Size = New System.Drawing.Size(91, 21)
        Me.cboFstUnitPer.TabIndex = 94
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(10, 64)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(46, 16)
        Me.Label44.TabIndex = 93
        Me.Label44.Text = "Fst Unit"
        '
        'txtSndTotalQty
        '
        Me.txtSndTotalQty.BackColor = System.Drawing.Color.Linen
        Me.txtSndTotalQty.Location = New System.Drawing.Point(244, 39)
        Me.txtSndTotalQty.Name = "txtSndTotalQty"
        Me.txtSndTotalQty.Size = New System.Drawing.Size(89, 20)
        Me.txtSndTotalQty.TabIndex = 92
        Me.txtSndTotalQty.Text = ""
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(166, 41)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(53, 16)
        Me.Label45.TabIndex = 91
        Me.Label45.Text = "Total Qty"
        '
        'txtSndAllow
        '
        Me.txtSndAllow.BackColor = System.Drawing.Color.Linen
        Me.txtSndAllow.Location = New System.Drawing.Point(66, 39)
        Me.txtSndAllow.Name = "txtSndAllow"
        Me.txtSndAllow.Size = New System.Drawing.Size(91, 20)
        Me.txtSndAllow.TabIndex = 90
        Me.txtSndAllow.Text = ""
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(10, 41)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(34, 16)
        Me.Label46.TabIndex = 89
        Me.Label46.Text = "Allow"
        '
        'txtSndStock
        '
        Me.txtSndStock.BackColor = System.Drawing.Color.Linen
        Me.txtSndStock.Location = New System.Drawing.Point(244, COLALLOW)
        Me.txtSndStock.Name = "txtSndStock"
        Me.txtSndStock.Size = New System.Drawing.Size(89, 20)
        Me.txtSndStock.TabIndex = 88
        Me.txtSndStock.Text = ""
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label47.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(166, 16)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(56, 16)
        Me.Label47.TabIndex = 87
        Me.Label47.Text = "Net Stock"
        '
        'txtSndEst
        '
        Me.txtSndEst.BackColor = System.Drawing.Color.Linen
        Me.txtSndEst.Location = New System.Drawing.Point(66, COLALLOW)
        Me.txtSndEst.Name = "txtSndEst"
        Me.txtSndEst.Size = New System.Drawing.Size(92, 20)
        Me.txtSndEst.TabIndex = 86
        Me.txtSndEst.Text = ""
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(10, 16)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(51, 16)
        Me.Label48.TabIndex = 85
        Me.Label48.Text = "Estimate"
        '
        'btnSndClose
        '
        Me.btnSndClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSndClose.Location = New System.Drawing.Point(217, 169)
        Me.btnSndClose.Name = "btnSndClose"
        Me.btnSndClose.Size = New System.Drawing.Size(91, COLAMT)
        Me.btnSndClose.TabIndex = 84
        Me.btnSndClose.Text = "&Close"
        '
        'btnSndCancel
        '
        Me.btnSndCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSndCancel.Location = New System.Drawing.Point(119, 169)
        Me.btnSndCancel.Name = "btnSndCancel"
        Me.btnSndCancel.Size = New System.Drawing.Size(79, COLAMT)
        Me.btnSndCancel.TabIndex = 83
        Me.btnSndCancel.Text = "&Cancel"
        '
        'btnSndAdd
        '
        Me.btnSndAdd.BackColor = System.Drawing.Color.LightGray
        Me.btnSndAdd.Location = New System.Drawing.Point(COLSTOCK, 168)
        Me.btnSndAdd.Name = "btnSndAdd"
        Me.btnSndAdd.Size = New System.Drawing.Size(93, 20)
        Me.btnSndAdd.TabIndex = 82
        Me.btnSndAdd.Text = "&Add"
        '
        'txtSndUnitPer
        '
        Me.txtSndUnitPer.BackColor = System.Drawing.Color.White
        Me.txtSndUnitPer.Location = New System.Drawing.Point(66, 114)
        Me.txtSndUnitPer.Name = "txtSndUnitPer"
        Me.txtSndUnitPer.Size = New System.Drawing.Size(89, 20)
        Me.txtSndUnitPer.TabIndex = 78
        Me.txtSndUnitPer.Text = ""
        '
        'txtSndConvQty
        '
        Me.txtSndConvQty.BackColor = System.Drawing.Color.Linen
        Me.txtSndConvQty.Location = New System.Drawing.Point(244, 114)
        Me.txtSndConvQty.Name = "txtSndConvQty"
        Me.txtSndConvQty.Size = New System.Drawing.Size(89, 20)
        Me.txtSndConvQty.TabIndex = 76
        Me.txtSndConvQty.Text = ""
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(10, 120)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(47, 16)
        Me.Label38.TabIndex = 75
        Me.Label38.Text = "Snd Per"
        '
        'cboSndUnitPer
        '
        Me.cboSndUnitPer.Items.AddRange(New Object() {"Cones", "Tubes", "Boxes", "Gross", "Packets", "Bundles", "RIMS", "Nos", "Pieces", "Meters", "Yards"})
        Me.cboSndUnitPer.Location = New System.Drawing.Point(66, 89)
        Me.cboSndUnitPer.Name = "cboSndUnitPer"
        Me.cboSndUnitPer.Size = New System.Drawing.Size(91, 21)
        Me.cboSndUnitPer.TabIndex = 74
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(10, 93)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(51, 16)
        Me.Label39.TabIndex = 73
        Me.Label39.Text = "Snd Unit"
        '
        'grdDetails
        '
        Me.grdDetails.ContainingControl = Me
        Me.grdDetails.Location = New System.Drawing.Point(10, 133)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(723, 238)
        Me.grdDetails.TabIndex = 153
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblFixRate)
        Me.GroupBox1.Controls.Add(Me.lblItCode)
        Me.GroupBox1.Controls.Add(Me.cboProcess)
        Me.GroupBox1.Controls.Add(Me.lblProc)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtItem)
        Me.GroupBox1.Controls.Add(Me.txtProcPoNo)
        Me.GroupBox1.Controls.Add(Me.lblProcess)
        Me.GroupBox1.Controls.Add(Me.lblItemType_)
        Me.GroupBox1.Controls.Add(Me.lblSource_)
        Me.GroupBox1.Controls.Add(Me.lblCur_)
        Me.GroupBox1.Controls.Add(Me.lblPoNo_)
        Me.GroupBox1.Controls.Add(Me.cboItemType)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.lblDelDt_)
        Me.GroupBox1.Controls.Add(Me.lblPoDt_)
        Me.GroupBox1.Controls.Add(Me.lblIpoNo_)
        Me.GroupBox1.Controls.Add(Me.lblBuyer_)
        Me.GroupBox1.Controls.Add(Me.lblVendor_)
        Me.GroupBox1.Controls.Add(Me.txtPoDT)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cboSource)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtDelDt)
        Me.GroupBox1.Controls.Add(Me.txtCurr)
        Me.GroupBox1.Controls.Add(Me.txtPoNo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtStyle)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtOrderNo)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtIpoNo)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.pnlType)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.pnlPoType)
        Me.GroupBox1.Controls.Add(Me.lblDesign)
        Me.GroupBox1.Controls.Add(Me.txtVendor)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtBuyer)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblPrice)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(720, 128)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'lblFixRate
        '
        Me.lblFixRate.AutoSize = True
        Me.lblFixRate.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblFixRate.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFixRate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFixRate.Location = New System.Drawing.Point(515, 78)
        Me.lblFixRate.Name = "lblFixRate"
        Me.lblFixRate.Size = New System.Drawing.Size(56, COLUNIT)
        Me.lblFixRate.TabIndex = 87
        Me.lblFixRate.Text = "Fix Rate"
        '
        'lblItCode
        '
        Me.lblItCode.AutoSize = True
        Me.lblItCode.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblItCode.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblItCode.Location = New System.Drawing.Point(408, 78)
        Me.lblItCode.Name = "lblItCode"
        Me.lblItCode.Size = New System.Drawing.Size(93, COLUNIT)
        Me.lblItCode.TabIndex = 86
        Me.lblItCode.Text = "Selected Item"
        '
        'cboProcess
        '
        Me.cboProcess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProcess.Items.AddRange(New Object() {"Dyeing", "Printing"})
        Me.cboProcess.Location = New System.Drawing.Point(549, 101)
        Me.cboProcess.Name = "cboProcess"
        Me.cboProcess.Size = New System.Drawing.Size(164, 21)
        Me.cboProcess.TabIndex = 84
        '
        'lblProc
        '
        Me.lblProc.AutoSize = True
        Me.lblProc.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblProc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblProc.Location = New System.Drawing.Point(488, 103)
        Me.lblProc.Name = "lblProc"
        Me.lblProc.Size = New System.Drawing.Size(48, COLUNIT)
        Me.lblProc.TabIndex = 83
        Me.lblProc.Text = "Source"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(275, 82)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, COLUNIT)
        Me.Label25.TabIndex = 82
        Me.Label25.Text = "Item"
        '
        'txtItem
        '
        Me.txtItem.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtItem.Location = New System.Drawing.Point(320, 79)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(87, 20)
        Me.txtItem.TabIndex = 81
        Me.txtItem.Text = ""
        '
        'txtProcPoNo
        '
        Me.txtProcPoNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtProcPoNo.Location = New System.Drawing.Point(365, 99)
        Me.txtProcPoNo.Name = "txtProcPoNo"
        Me.txtProcPoNo.Size = New System.Drawing.Size(45, 20)
        Me.txtProcPoNo.TabIndex = 79
        Me.txtProcPoNo.Text = ""
        '
        'lblProcess
        '
        Me.lblProcess.AutoSize = True
        Me.lblProcess.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcess.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblProcess.Location = New System.Drawing.Point(270, 104)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.Size = New System.Drawing.Size(95, COLUNIT)
        Me.lblProcess.TabIndex = 80
        Me.lblProcess.Text = "Process PONO"
        '
        'lblItemType_
        '
        Me.lblItemType_.AutoSize = True
        Me.lblItemType_.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemType_.ForeColor = System.Drawing.Color.Red
        Me.lblItemType_.Location = New System.Drawing.Point(172, 101)
        Me.lblItemType_.Name = "lblItemType_"
        Me.lblItemType_.Size = New System.Drawing.Size(COLSTOCK, COLUNIT)
        Me.lblItemType_.TabIndex = 78
        Me.lblItemType_.Text = "*"
        '
        'lblSource_
        '
        Me.lblSource_.AutoSize = True
        Me.lblSource_.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSource_.ForeColor = System.Drawing.Color.Red
        Me.lblSource_.Location = New System.Drawing.Point(170, 79)
        Me.lblSource_.Name = "lblSource_"
        Me.lblSource_.Size = New System.Drawing.Size(COLSTOCK, COLUNIT)
        Me.lblSource_.TabIndex = 77
        Me.lblSource_.Text = "*"
        '
        'lblCur_
        '
        Me.lblCur_.AutoSize = True
        Me.lblCur_.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCur_.ForeColor = System.Drawing.Color.Red
        Me.lblCur_.Location = New System.Drawing.Point(421, 30)
        Me.lblCur_.Name = "lblCur_"
        Me.lblCur_.Size = New System.Drawing.Size(COLSTOCK, COLUNIT)
        Me.lblCur_.TabIndex = 76
        Me.lblCur_.Text = "*"
        '
        'lblPoNo_
        '
        Me.lblPoNo_.AutoSize = True
        Me.lblPoNo_.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoNo_.ForeColor = System.Drawing.Color.Red
        Me.lblPoNo_.Location = New System.Drawing.Point(433, 10)
        Me.lblPoNo_.Name = "lblPoNo_"
        Me.lblPoNo_.Size = New System.Drawing.Size(COLSTOCK, COLUNIT)
        Me.lblPoNo_.TabIndex = 75
        Me.lblPoNo_.Text = "*"
        '
        'cboItemType
        '
        Me.cboItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboItemType.Items.AddRange(New Object() {"Trims", "Packing", "Both"})
        Me.cboItemType.Location = New System.Drawing.Point(184, 101)
        Me.cboItemType.Name = "cboItemType"
        Me.cboItemType.Size = New System.Drawing.Size(88, 21)
        Me.cboItemType.TabIndex = 74
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label37.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(123, 104)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(50, COLUNIT)
        Me.Label37.TabIndex = 73
        Me.Label37.Text = "It Type"
        '
        'lblDelDt_
        '
        Me.lblDelDt_.AutoSize = True
        Me.lblDelDt_.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelDt_.ForeColor = System.Drawing.Color.Red
        Me.lblDelDt_.Location = New System.Drawing.Point(605, 32)
        Me.lblDelDt_.Name = "lblDelDt_"
        Me.lblDelDt_.Size = New System.Drawing.Size(COLSTOCK, COLUNIT)
        Me.lblDelDt_.TabIndex = 72
        Me.lblDelDt_.Text = "*"
        '
        'lblPoDt_
        '
        Me.lblPoDt_.AutoSize = True
        Me.lblPoDt_.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoDt_.ForeColor = System.Drawing.Color.Red
        Me.lblPoDt_.Location = New System.Drawing.Point(603, 8)
        Me.lblPoDt_.Name = "lblPoDt_"
        Me.lblPoDt_.Size = New System.Drawing.Size(COLSTOCK, COLUNIT)
        Me.lblPoDt_.TabIndex = 71
        Me.lblPoDt_.Text = "*"
        '
        'lblIpoNo_
        '
        Me.lblIpoNo_.AutoSize = True
        Me.lblIpoNo_.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIpoNo_.ForeColor = System.Drawing.Color.Red
        Me.lblIpoNo_.Location = New System.Drawing.Point(172, 56)
        Me.lblIpoNo_.Name = "lblIpoNo_"
        Me.lblIpoNo_.Size = New System.Drawing.Size(COLSTOCK, COLUNIT)
        Me.lblIpoNo_.TabIndex = 70
        Me.lblIpoNo_.Text = "*"
        '
        'lblBuyer_
        '
        Me.lblBuyer_.AutoSize = True
        Me.lblBuyer_.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer_.ForeColor = System.Drawing.Color.Red
        Me.lblBuyer_.Location = New System.Drawing.Point(168, 32)
        Me.lblBuyer_.Name = "lblBuyer_"
        Me.lblBuyer_.Size = New System.Drawing.Size(COLSTOCK, COLUNIT)
        Me.lblBuyer_.TabIndex = 69
        Me.lblBuyer_.Text = "*"
        '
        'lblVendor_
        '
        Me.lblVendor_.AutoSize = True
        Me.lblVendor_.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendor_.ForeColor = System.Drawing.Color.Red
        Me.lblVendor_.Location = New System.Drawing.Point(172, COLSTOCK)
        Me.lblVendor_.Name = "lblVendor_"
        Me.lblVendor_.Size = New System.Drawing.Size(COLSTOCK, COLUNIT)
        Me.lblVendor_.TabIndex = 68
        Me.lblVendor_.Text = "*"
        '
        'txtPoDT
        '
        Me.txtPoDT.AllowDrop = True
        Me.txtPoDT.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtPoDT.Location = New System.Drawing.Point(625, 9)
        Me.txtPoDT.Name = "txtPoDT"
        Me.txtPoDT.Size = New System.Drawing.Size(89, 20)
        Me.txtPoDT.TabIndex = 67
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(384, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, COLUNIT)
        Me.Label8.TabIndex = 66
        Me.Label8.Text = "Curr."
        '
        'cboSource
        '
        Me.cboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSource.Items.AddRange(New Object() {"Local", "Imported"})
        Me.cboSource.Location = New System.Drawing.Point(184, 78)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(88, 21)
        Me.cboSource.TabIndex = 65
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(123, 81)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, COLUNIT)
        Me.Label13.TabIndex = 64
        Me.Label13.Text = "Source"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(558, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, COLUNIT)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Po. Dt."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(558, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, COLUNIT)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "Del. Dt."
        '
        'txtDelDt
        '
        Me.txtDelDt.AllowDrop = True
        Me.txtDelDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDelDt.Location = New System.Drawing.Point(625, 32)
        Me.txtDelDt.Name = "txtDelDt"
        Me.txtDelDt.Size = New System.Drawing.Size(89, 20)
        Me.txtDelDt.TabIndex = 57
        '
        'txtCurr
        '
        Me.txtCurr.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCurr.Location = New System.Drawing.Point(448, 32)
        Me.txtCurr.Name = "txtCurr"
        Me.txtCurr.Size = New System.Drawing.Size(103, 20)
        Me.txtCurr.TabIndex = 55
        Me.txtCurr.Text = "INR"
        '
        'txtPoNo
        '
        Me.txtPoNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPoNo.Location = New System.Drawing.Point(448, 9)
        Me.txtPoNo.Name = "txtPoNo"
        Me.txtPoNo.Size = New System.Drawing.Size(104, 20)
        Me.txtPoNo.TabIndex = 53
        Me.txtPoNo.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(384, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, COLUNIT)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Po. No."
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStyle.Location = New System.Drawing.Point(540, 55)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(174, 20)
        Me.txtStyle.TabIndex = 51
        Me.txtStyle.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(452, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, COLUNIT)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Style/ArtNo"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtOrderNo.Location = New System.Drawing.Point(320, 55)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(124, 20)
        Me.txtOrderNo.TabIndex = 49
        Me.txtOrderNo.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(260, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, COLUNIT)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "OrderNo"
        '
        'txtIpoNo
        '
        Me.txtIpoNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtIpoNo.Location = New System.Drawing.Point(184, 55)
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.Size = New System.Drawing.Size(69, 20)
        Me.txtIpoNo.TabIndex = 16
        Me.txtIpoNo.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(123, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, COLUNIT)
        Me.Label4.TabIndex = COLUNIT
        Me.Label4.Text = "Ipo. No."
        '
        'pnlType
        '
        Me.pnlType.BackColor = System.Drawing.Color.White
        Me.pnlType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlType.Controls.Add(Me.OptAdd)
        Me.pnlType.Controls.Add(Me.optRegular)
        Me.pnlType.Location = New System.Drawing.Point(0, 88)
        Me.pnlType.Name = "pnlType"
        Me.pnlType.Size = New System.Drawing.Size(120, 38)
        Me.pnlType.TabIndex = COLTOTQTY
        '
        'OptAdd
        '
        Me.OptAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OptAdd.ForeColor = System.Drawing.Color.Blue
        Me.OptAdd.Location = New System.Drawing.Point(2, 16)
        Me.OptAdd.Name = "OptAdd"
        Me.OptAdd.Size = New System.Drawing.Size(63, 16)
        Me.OptAdd.TabIndex = COLALLOW
        Me.OptAdd.Text = "Additional"
        '
        'optRegular
        '
        Me.optRegular.Checked = True
        Me.optRegular.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.optRegular.ForeColor = System.Drawing.Color.Blue
        Me.optRegular.Location = New System.Drawing.Point(2, 1)
        Me.optRegular.Name = "optRegular"
        Me.optRegular.Size = New System.Drawing.Size(63, 16)
        Me.optRegular.TabIndex = 13
        Me.optRegular.TabStop = True
        Me.optRegular.Text = "Regular"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Lavender
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.ForeColor = System.Drawing.Color.Indigo
        Me.Label3.Location = New System.Drawing.Point(0, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = COLALLOW
        Me.Label3.Text = "Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlPoType
        '
        Me.pnlPoType.BackColor = System.Drawing.Color.White
        Me.pnlPoType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPoType.Controls.Add(Me.optCombined)
        Me.pnlPoType.Controls.Add(Me.OptFabric)
        Me.pnlPoType.Location = New System.Drawing.Point(0, 24)
        Me.pnlPoType.Name = "pnlPoType"
        Me.pnlPoType.Size = New System.Drawing.Size(120, 48)
        Me.pnlPoType.TabIndex = 13
        '
        'optCombined
        '
        Me.optCombined.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.optCombined.ForeColor = System.Drawing.Color.Blue
        Me.optCombined.Location = New System.Drawing.Point(1, 21)
        Me.optCombined.Name = "optCombined"
        Me.optCombined.Size = New System.Drawing.Size(119, 16)
        Me.optCombined.TabIndex = COLALLOW
        Me.optCombined.Text = "Combine Purchase"
        '
        'OptFabric
        '
        Me.OptFabric.Checked = True
        Me.OptFabric.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OptFabric.ForeColor = System.Drawing.Color.Blue
        Me.OptFabric.Location = New System.Drawing.Point(1, 3)
        Me.OptFabric.Name = "OptFabric"
        Me.OptFabric.Size = New System.Drawing.Size(104, 16)
        Me.OptFabric.TabIndex = 13
        Me.OptFabric.TabStop = True
        Me.OptFabric.Text = "Trim Purchase"
        '
        'lblDesign
        '
        Me.lblDesign.BackColor = System.Drawing.Color.Lavender
        Me.lblDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDesign.ForeColor = System.Drawing.Color.Indigo
        Me.lblDesign.Location = New System.Drawing.Point(0, 5)
        Me.lblDesign.Name = "lblDesign"
        Me.lblDesign.Size = New System.Drawing.Size(120, 20)
        Me.lblDesign.TabIndex = COLSTOCK
        Me.lblDesign.Text = "Purchase Type"
        Me.lblDesign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVendor
        '
        Me.txtVendor.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtVendor.Location = New System.Drawing.Point(184, 11)
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.Size = New System.Drawing.Size(198, 20)
        Me.txtVendor.TabIndex = 10
        Me.txtVendor.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(123, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, COLUNIT)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Vendor"
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBuyer.Location = New System.Drawing.Point(184, 34)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(198, 20)
        Me.txtBuyer.TabIndex = 8
        Me.txtBuyer.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(123, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, COLUNIT)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Buyer"
        '
        'lblPrice
        '
        Me.lblPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrice.ForeColor = System.Drawing.Color.Indigo
        Me.lblPrice.Location = New System.Drawing.Point(417, 101)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(295, 20)
        Me.lblPrice.TabIndex = 63
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tax
        '
        Me.Tax.BackColor = System.Drawing.Color.Linen
        Me.Tax.Controls.Add(Me.pnlTaxDtl)
        Me.Tax.Location = New System.Drawing.Point(4, 25)
        Me.Tax.Name = "Tax"
        Me.Tax.Size = New System.Drawing.Size(739, 404)
        Me.Tax.TabIndex = 2
        Me.Tax.Text = "Tax Details"
        '
        'pnlTaxDtl
        '
        Me.pnlTaxDtl.BackColor = System.Drawing.Color.Linen
        Me.pnlTaxDtl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTaxDtl.Controls.Add(Me.txtSupp)
        Me.pnlTaxDtl.Controls.Add(Me.Label33)
        Me.pnlTaxDtl.Controls.Add(Me.chkTaxAll)
        Me.pnlTaxDtl.Controls.Add(Me.Label34)
        Me.pnlTaxDtl.Controls.Add(Me.txtUnit)
        Me.pnlTaxDtl.Controls.Add(Me.lblGoods)
        Me.pnlTaxDtl.Controls.Add(Me.lblNetCaption)
        Me.pnlTaxDtl.Controls.Add(Me.txtNetAmt)
        Me.pnlTaxDtl.Controls.Add(Me.lblNetAmount)
        Me.pnlTaxDtl.Controls.Add(Me.txtPlus)
        Me.pnlTaxDtl.Controls.Add(Me.cboPlus)
        Me.pnlTaxDtl.Controls.Add(Me.lblAdj)
        Me.pnlTaxDtl.Controls.Add(Me.lblNetTot_)
        Me.pnlTaxDtl.Controls.Add(Me.txtNetTotal)
        Me.pnlTaxDtl.Controls.Add(Me.lblTotalAmount)
        Me.pnlTaxDtl.Controls.Add(Me.grpColor)
        Me.pnlTaxDtl.Controls.Add(Me.txtTaxTotal)
        Me.pnlTaxDtl.Controls.Add(Me.lblTaxTotal)
        Me.pnlTaxDtl.Controls.Add(Me.txtBeforeNetAmount)
        Me.pnlTaxDtl.Controls.Add(Me.grdTaxDtl)
        Me.pnlTaxDtl.ForeColor = System.Drawing.Color.White
        Me.pnlTaxDtl.Location = New System.Drawing.Point(10, 0)
        Me.pnlTaxDtl.Name = "pnlTaxDtl"
        Me.pnlTaxDtl.Size = New System.Drawing.Size(718, 387)
        Me.pnlTaxDtl.TabIndex = 178
        '
        'txtSupp
        '
        Me.txtSupp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupp.Location = New System.Drawing.Point(143, 272)
        Me.txtSupp.Name = "txtSupp"
        Me.txtSupp.Size = New System.Drawing.Size(224, 40)
        Me.txtSupp.TabIndex = 186
        Me.txtSupp.Text = ""
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(-2, 273)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(128, COLRATE)
        Me.Label33.TabIndex = 185
        Me.Label33.Text = "Goods Delivered to"
        '
        'chkTaxAll
        '
        Me.chkTaxAll.Checked = True
        Me.chkTaxAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTaxAll.ForeColor = System.Drawing.Color.Navy
        Me.chkTaxAll.Location = New System.Drawing.Point(24, 216)
        Me.chkTaxAll.Name = "chkTaxAll"
        Me.chkTaxAll.Size = New System.Drawing.Size(96, COLALLOW)
        Me.chkTaxAll.TabIndex = 184
        Me.chkTaxAll.Text = "Select All Tax"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Red
        Me.Label34.Location = New System.Drawing.Point(128, 247)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(COLSTOCK, COLUNIT)
        Me.Label34.TabIndex = 183
        Me.Label34.Text = "*"
        '
        'txtUnit
        '
        Me.txtUnit.BackColor = System.Drawing.Color.GhostWhite
        Me.txtUnit.ForeColor = System.Drawing.Color.Blue
        Me.txtUnit.Location = New System.Drawing.Point(144, 244)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(224, 20)
        Me.txtUnit.TabIndex = 181
        Me.txtUnit.Text = ""
        '
        'lblGoods
        '
        Me.lblGoods.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblGoods.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGoods.ForeColor = System.Drawing.Color.Indigo
        Me.lblGoods.Location = New System.Drawing.Point(0, 242)
        Me.lblGoods.Name = "lblGoods"
        Me.lblGoods.Size = New System.Drawing.Size(120, 24)
        Me.lblGoods.TabIndex = 182
        Me.lblGoods.Text = "Goods Warehouse"
        '
        'lblNetCaption
        '
        Me.lblNetCaption.AutoSize = True
        Me.lblNetCaption.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblNetCaption.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNetCaption.Location = New System.Drawing.Point(32, 312)
        Me.lblNetCaption.Name = "lblNetCaption"
        Me.lblNetCaption.Size = New System.Drawing.Size(118, 25)
        Me.lblNetCaption.TabIndex = 180
        Me.lblNetCaption.Text = "Net Amount"
        Me.lblNetCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNetAmt
        '
        Me.txtNetAmt.BackColor = System.Drawing.Color.Linen
        Me.txtNetAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetAmt.ForeColor = System.Drawing.Color.OrangeRed
        Me.txtNetAmt.Location = New System.Drawing.Point(568, 312)
        Me.txtNetAmt.Name = "txtNetAmt"
        Me.txtNetAmt.ReadOnly = True
        Me.txtNetAmt.Size = New System.Drawing.Size(130, 20)
        Me.txtNetAmt.TabIndex = 177
        Me.txtNetAmt.Text = ""
        Me.txtNetAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNetAmount
        '
        Me.lblNetAmount.AutoSize = True
        Me.lblNetAmount.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblNetAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblNetAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNetAmount.Location = New System.Drawing.Point(424, 313)
        Me.lblNetAmount.Name = "lblNetAmount"
        Me.lblNetAmount.Size = New System.Drawing.Size(81, COLRATE)
        Me.lblNetAmount.TabIndex = 178
        Me.lblNetAmount.Text = "Net Amount"
        '
        'txtPlus
        '
        Me.txtPlus.AcceptsReturn = True
        Me.txtPlus.AutoSize = False
        Me.txtPlus.BackColor = System.Drawing.SystemColors.Window
        Me.txtPlus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPlus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPlus.Location = New System.Drawing.Point(568, 288)
        Me.txtPlus.MaxLength = 0
        Me.txtPlus.Name = "txtPlus"
        Me.txtPlus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPlus.Size = New System.Drawing.Size(130, 20)
        Me.txtPlus.TabIndex = 176
        Me.txtPlus.Text = ""
        Me.txtPlus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboPlus
        '
        Me.cboPlus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlus.Items.AddRange(New Object() {"+", "-"})
        Me.cboPlus.Location = New System.Drawing.Point(512, 288)
        Me.cboPlus.Name = "cboPlus"
        Me.cboPlus.Size = New System.Drawing.Size(40, 21)
        Me.cboPlus.TabIndex = 175
        '
        'lblAdj
        '
        Me.lblAdj.AutoSize = True
        Me.lblAdj.BackColor = System.Drawing.Color.Linen
        Me.lblAdj.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAdj.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdj.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAdj.Location = New System.Drawing.Point(424, 288)
        Me.lblAdj.Name = "lblAdj"
        Me.lblAdj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAdj.Size = New System.Drawing.Size(86, COLRATE)
        Me.lblAdj.TabIndex = 174
        Me.lblAdj.Text = "Adjustments"
        '
        'lblNetTot_
        '
        Me.lblNetTot_.AutoSize = True
        Me.lblNetTot_.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblNetTot_.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetTot_.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNetTot_.Location = New System.Drawing.Point(424, 264)
        Me.lblNetTot_.Name = "lblNetTot_"
        Me.lblNetTot_.Size = New System.Drawing.Size(81, COLRATE)
        Me.lblNetTot_.TabIndex = 171
        Me.lblNetTot_.Text = "Net Amount"
        '
        'txtNetTotal
        '
        Me.txtNetTotal.BackColor = System.Drawing.Color.Linen
        Me.txtNetTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetTotal.ForeColor = System.Drawing.Color.Sienna
        Me.txtNetTotal.Location = New System.Drawing.Point(568, 264)
        Me.txtNetTotal.Name = "txtNetTotal"
        Me.txtNetTotal.Size = New System.Drawing.Size(130, 20)
        Me.txtNetTotal.TabIndex = 170
        Me.txtNetTotal.Text = ""
        Me.txtNetTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.AutoSize = True
        Me.lblTotalAmount.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblTotalAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotalAmount.Location = New System.Drawing.Point(424, 217)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(91, COLRATE)
        Me.lblTotalAmount.TabIndex = 168
        Me.lblTotalAmount.Text = "Total Amount"
        '
        'grpColor
        '
        Me.grpColor.Controls.Add(Me.btColorSub)
        Me.grpColor.Controls.Add(Me.btnColorAdd)
        Me.grpColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpColor.Location = New System.Drawing.Point(0, 344)
        Me.grpColor.Name = "grpColor"
        Me.grpColor.Size = New System.Drawing.Size(65, 32)
        Me.grpColor.TabIndex = 167
        Me.grpColor.TabStop = False
        '
        'btColorSub
        '
        Me.btColorSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btColorSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btColorSub.ImageIndex = 1
        Me.btColorSub.ImageList = Me.ImageList1
        Me.btColorSub.Location = New System.Drawing.Point(34, 7)
        Me.btColorSub.Name = "btColorSub"
        Me.btColorSub.Size = New System.Drawing.Size(26, 23)
        Me.btColorSub.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnColorAdd
        '
        Me.btnColorAdd.BackColor = System.Drawing.Color.Linen
        Me.btnColorAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColorAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnColorAdd.Image = CType(resources.GetObject("btnColorAdd.Image"), System.Drawing.Image)
        Me.btnColorAdd.Location = New System.Drawing.Point(3, 8)
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.Size = New System.Drawing.Size(24, 20)
        Me.btnColorAdd.TabIndex = 0
        '
        'txtTaxTotal
        '
        Me.txtTaxTotal.BackColor = System.Drawing.Color.Linen
        Me.txtTaxTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxTotal.ForeColor = System.Drawing.Color.Sienna
        Me.txtTaxTotal.Location = New System.Drawing.Point(568, 240)
        Me.txtTaxTotal.Name = "txtTaxTotal"
        Me.txtTaxTotal.ReadOnly = True
        Me.txtTaxTotal.Size = New System.Drawing.Size(130, 20)
        Me.txtTaxTotal.TabIndex = 165
        Me.txtTaxTotal.Text = ""
        Me.txtTaxTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTaxTotal
        '
        Me.lblTaxTotal.AutoSize = True
        Me.lblTaxTotal.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblTaxTotal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTaxTotal.Location = New System.Drawing.Point(424, 240)
        Me.lblTaxTotal.Name = "lblTaxTotal"
        Me.lblTaxTotal.Size = New System.Drawing.Size(64, COLRATE)
        Me.lblTaxTotal.TabIndex = 164
        Me.lblTaxTotal.Text = "Tax Total"
        '
        'txtBeforeNetAmount
        '
        Me.txtBeforeNetAmount.BackColor = System.Drawing.Color.Linen
        Me.txtBeforeNetAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeforeNetAmount.ForeColor = System.Drawing.Color.Sienna
        Me.txtBeforeNetAmount.Location = New System.Drawing.Point(568, 216)
        Me.txtBeforeNetAmount.Name = "txtBeforeNetAmount"
        Me.txtBeforeNetAmount.Size = New System.Drawing.Size(130, 20)
        Me.txtBeforeNetAmount.TabIndex = 163
        Me.txtBeforeNetAmount.Text = ""
        Me.txtBeforeNetAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grdTaxDtl
        '
        Me.grdTaxDtl.ContainingControl = Me
        Me.grdTaxDtl.Location = New System.Drawing.Point(COLTOTQTY, 10)
        Me.grdTaxDtl.Name = "grdTaxDtl"
        Me.grdTaxDtl.OcxState = CType(resources.GetObject("grdTaxDtl.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdTaxDtl.Size = New System.Drawing.Size(670, 196)
        Me.grdTaxDtl.TabIndex = 16
        '
        'TabInst
        '
        Me.TabInst.BackColor = System.Drawing.Color.Linen
        Me.TabInst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabInst.Controls.Add(Me.GroupBox2)
        Me.TabInst.Location = New System.Drawing.Point(4, 25)
        Me.TabInst.Name = "TabInst"
        Me.TabInst.Size = New System.Drawing.Size(739, 404)
        Me.TabInst.TabIndex = 1
        Me.TabInst.Text = "Instructions"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Linen
        Me.GroupBox2.Controls.Add(Me.lblBank)
        Me.GroupBox2.Controls.Add(Me.txtExQty)
        Me.GroupBox2.Controls.Add(Me.chkTestReport)
        Me.GroupBox2.Controls.Add(Me.chkDrawBack)
        Me.GroupBox2.Controls.Add(Me.txtBank)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.CboTranShip)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.cboPartShip)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.txtETA)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.txtETD)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtExRate)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtDays)
        Me.GroupBox2.Controls.Add(Me.txtRemarks)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.txtDetails)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.cboTransport)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.txtOtherInst)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtPortDest)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtPortTransit)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtShip2)
        Me.GroupBox2.Controls.Add(Me.txtShip1)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtPortOrigin)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.cboPayment)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(COLTOTQTY, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(707, 386)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Instructions"
        '
        'lblBank
        '
        Me.lblBank.AutoSize = True
        Me.lblBank.BackColor = System.Drawing.Color.Linen
        Me.lblBank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBank.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBank.Location = New System.Drawing.Point(COLAMT, 349)
        Me.lblBank.Name = "lblBank"
        Me.lblBank.Size = New System.Drawing.Size(36, COLUNIT)
        Me.lblBank.TabIndex = 232
        Me.lblBank.Text = "Bank"
        '
        'txtExQty
        '
        Me.txtExQty.AcceptsReturn = True
        Me.txtExQty.AutoSize = False
        Me.txtExQty.BackColor = System.Drawing.SystemColors.Window
        Me.txtExQty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExQty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExQty.ForeColor = System.Drawing.Color.Navy
        Me.txtExQty.Location = New System.Drawing.Point(278, 284)
        Me.txtExQty.MaxLength = 0
        Me.txtExQty.Name = "txtExQty"
        Me.txtExQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExQty.Size = New System.Drawing.Size(92, 20)
        Me.txtExQty.TabIndex = 231
        Me.txtExQty.Text = ""
        Me.txtExQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkTestReport
        '
        Me.chkTestReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTestReport.Location = New System.Drawing.Point(155, 368)
        Me.chkTestReport.Name = "chkTestReport"
        Me.chkTestReport.Size = New System.Drawing.Size(197, 16)
        Me.chkTestReport.TabIndex = 230
        Me.chkTestReport.Text = "Test Report (Including Rate)"
        '
        'chkDrawBack
        '
        Me.chkDrawBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDrawBack.Location = New System.Drawing.Point(67, 368)
        Me.chkDrawBack.Name = "chkDrawBack"
        Me.chkDrawBack.Size = New System.Drawing.Size(96, 16)
        Me.chkDrawBack.TabIndex = 229
        Me.chkDrawBack.Text = "DrawBack"
        '
        'txtBank
        '
        Me.txtBank.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBank.Location = New System.Drawing.Point(67, 349)
        Me.txtBank.Name = "txtBank"
        Me.txtBank.Size = New System.Drawing.Size(256, 20)
        Me.txtBank.TabIndex = 228
        Me.txtBank.Text = ""
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Linen
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(199, 288)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, COLUNIT)
        Me.Label26.TabIndex = 227
        Me.Label26.Text = "Excess Qty"
        '
        'CboTranShip
        '
        Me.CboTranShip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CboTranShip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboTranShip.ItemHeight = 13
        Me.CboTranShip.Items.AddRange(New Object() {"Allowed", "Not Allowed"})
        Me.CboTranShip.Location = New System.Drawing.Point(245, 328)
        Me.CboTranShip.Name = "CboTranShip"
        Me.CboTranShip.Size = New System.Drawing.Size(81, 21)
        Me.CboTranShip.TabIndex = 226
        Me.CboTranShip.Text = "Allowed"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Linen
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(167, 331)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(76, COLUNIT)
        Me.Label27.TabIndex = 225
        Me.Label27.Text = "Trans. Ship"
        '
        'cboPartShip
        '
        Me.cboPartShip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboPartShip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPartShip.ItemHeight = 13
        Me.cboPartShip.Items.AddRange(New Object() {"Allowed", "Not Allowed"})
        Me.cboPartShip.Location = New System.Drawing.Point(245, 304)
        Me.cboPartShip.Name = "cboPartShip"
        Me.cboPartShip.Size = New System.Drawing.Size(80, 21)
        Me.cboPartShip.TabIndex = 224
        Me.cboPartShip.Text = "Allowed"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Linen
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label41.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(168, 307)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(67, COLUNIT)
        Me.Label41.TabIndex = 223
        Me.Label41.Text = "Part. Ship"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Linen
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label28.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(COLAMT, 329)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(28, COLUNIT)
        Me.Label28.TabIndex = 222
        Me.Label28.Text = "ETA"
        '
        'txtETA
        '
        Me.txtETA.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtETA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtETA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtETA.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtETA.Location = New System.Drawing.Point(67, 329)
        Me.txtETA.Name = "txtETA"
        Me.txtETA.Size = New System.Drawing.Size(96, 20)
        Me.txtETA.TabIndex = 221
        Me.txtETA.Value = New Date(2006, 6, 27, COLSTOCK, 7, 38, 226)
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Linen
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(COLAMT, 305)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, COLUNIT)
        Me.Label29.TabIndex = 220
        Me.Label29.Text = "ETD"
        '
        'txtETD
        '
        Me.txtETD.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtETD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtETD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtETD.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtETD.Location = New System.Drawing.Point(67, 305)
        Me.txtETD.Name = "txtETD"
        Me.txtETD.Size = New System.Drawing.Size(96, 20)
        Me.txtETD.TabIndex = 219
        Me.txtETD.Value = New Date(2006, 6, 27, COLSTOCK, 7, 38, 242)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label21.ForeColor = System.Drawing.Color.Indigo
        Me.Label21.Location = New System.Drawing.Point(20, 288)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(85, 16)
        Me.Label21.TabIndex = 178
        Me.Label21.Text = "Exchange Rate"
        '
        'txtExRate
        '
        Me.txtExRate.AcceptsReturn = True
        Me.txtExRate.AutoSize = False
        Me.txtExRate.BackColor = System.Drawing.SystemColors.Window
        Me.txtExRate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExRate.Location = New System.Drawing.Point(120, 285)
        Me.txtExRate.MaxLength = 0
        Me.txtExRate.Name = "txtExRate"
        Me.txtExRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExRate.Size = New System.Drawing.Size(77, 20)
        Me.txtExRate.TabIndex = 86
        Me.txtExRate.Text = ""
        Me.txtExRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(COLSTOCK, 68)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, COLUNIT)
        Me.Label12.TabIndex = 171
        Me.Label12.Text = "Price Terms"
        '
        'txtDays
        '
        Me.txtDays.Items.AddRange(New Object() {"Advance", "LC", "Credit", "30 Days"})
        Me.txtDays.Location = New System.Drawing.Point(512, 21)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(122, 21)
        Me.txtDays.TabIndex = 170
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.Color.White
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(122, 208)
        Me.txtRemarks.MaxLength = 100
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(246, 72)
        Me.txtRemarks.TabIndex = 168
        Me.txtRemarks.Text = ""
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label30.ForeColor = System.Drawing.Color.Indigo
        Me.Label30.Location = New System.Drawing.Point(COLTOTQTY, 212)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 16)
        Me.Label30.TabIndex = 169
        Me.Label30.Text = "Remarks"
        '
        'txtDetails
        '
        Me.txtDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDetails.Location = New System.Drawing.Point(392, 99)
        Me.txtDetails.MaxLength = 150
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.Size = New System.Drawing.Size(299, 245)
        Me.txtDetails.TabIndex = 93
        Me.txtDetails.Text = ""
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(392, 77)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(132, COLUNIT)
        Me.Label24.TabIndex = 92
        Me.Label24.Text = "Special Instructions"
        '
        'cboTransport
        '
        Me.cboTransport.Items.AddRange(New Object() {"Land", "Sea", "Air"})
        Me.cboTransport.Location = New System.Drawing.Point(512, 47)
        Me.cboTransport.Name = "cboTransport"
        Me.cboTransport.Size = New System.Drawing.Size(122, 21)
        Me.cboTransport.TabIndex = 91
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(384, 51)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(121, COLUNIT)
        Me.Label23.TabIndex = 90
        Me.Label23.Text = "Mode of Transport"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(384, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, COLUNIT)
        Me.Label20.TabIndex = 88
        Me.Label20.Text = "Payment Terms"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Gainsboro
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label22.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Gray
        Me.Label22.Location = New System.Drawing.Point(374, 7)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(4, 378)
        Me.Label22.TabIndex = 86
        '
        'txtOtherInst
        '
        Me.txtOtherInst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherInst.Location = New System.Drawing.Point(121, 160)
        Me.txtOtherInst.MaxLength = 150
        Me.txtOtherInst.Name = "txtOtherInst"
        Me.txtOtherInst.Size = New System.Drawing.Size(249, 44)
        Me.txtOtherInst.TabIndex = 85
        Me.txtOtherInst.Text = ""
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(8, 161)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 84
        Me.Label19.Text = "Other Remarks"
        '
        'txtPortDest
        '
        Me.txtPortDest.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPortDest.Location = New System.Drawing.Point(121, 138)
        Me.txtPortDest.Name = "txtPortDest"
        Me.txtPortDest.Size = New System.Drawing.Size(246, 20)
        Me.txtPortDest.TabIndex = 81
        Me.txtPortDest.Text = ""
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(8, 138)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, COLUNIT)
        Me.Label18.TabIndex = 82
        Me.Label18.Text = "Port Of Dest."
        '
        'txtPortTransit
        '
        Me.txtPortTransit.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPortTransit.Location = New System.Drawing.Point(121, 114)
        Me.txtPortTransit.Name = "txtPortTransit"
        Me.txtPortTransit.Size = New System.Drawing.Size(246, 20)
        Me.txtPortTransit.TabIndex = 79
        Me.txtPortTransit.Text = ""
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(8, 116)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(98, COLUNIT)
        Me.Label17.TabIndex = 80
        Me.Label17.Text = "Port Of Transit"
        '
        'txtShip2
        '
        Me.txtShip2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtShip2.Location = New System.Drawing.Point(122, 68)
        Me.txtShip2.Name = "txtShip2"
        Me.txtShip2.Size = New System.Drawing.Size(244, 20)
        Me.txtShip2.TabIndex = 78
        Me.txtShip2.Text = ""
        '
        'txtShip1
        '
        Me.txtShip1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtShip1.Location = New System.Drawing.Point(121, 89)
        Me.txtShip1.Name = "txtShip1"
        Me.txtShip1.Size = New System.Drawing.Size(245, 20)
        Me.txtShip1.TabIndex = 76
        Me.txtShip1.Text = ""
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(8, 90)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, COLUNIT)
        Me.Label16.TabIndex = 77
        Me.Label16.Text = "Shipment Details"
        '
        'txtPortOrigin
        '
        Me.txtPortOrigin.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPortOrigin.Location = New System.Drawing.Point(121, 48)
        Me.txtPortOrigin.Name = "txtPortOrigin"
        Me.txtPortOrigin.Size = New System.Drawing.Size(122, 20)
        Me.txtPortOrigin.TabIndex = 74
        Me.txtPortOrigin.Text = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(8, 49)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, COLUNIT)
        Me.Label15.TabIndex = 75
        Me.Label15.Text = "Port Of Origin"
        '
        'cboPayment
        '
        Me.cboPayment.Items.AddRange(New Object() {"Cheque", "Demand Draft", "TT"})
        Me.cboPayment.Location = New System.Drawing.Point(121, 24)
        Me.cboPayment.Name = "cboPayment"
        Me.cboPayment.Size = New System.Drawing.Size(122, 21)
        Me.cboPayment.TabIndex = 73
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(8, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(114, COLUNIT)
        Me.Label14.TabIndex = 72
        Me.Label14.Text = "Mode of Payment"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.RoyalBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblCompany)
        Me.Panel2.Controls.Add(Me.LabCaption)
        Me.Panel2.Location = New System.Drawing.Point(25, 44)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(750, 20)
        Me.Panel2.TabIndex = 144
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Yellow
        Me.lblCompany.LinkColor = System.Drawing.Color.Yellow
        Me.lblCompany.Location = New System.Drawing.Point(434, 2)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(304, COLSTOCK)
        Me.lblCompany.TabIndex = 2
        Me.lblCompany.TabStop = True
        Me.lblCompany.Text = "Company"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabCaption
        '
        Me.LabCaption.AutoSize = True
        Me.LabCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabCaption.ForeColor = System.Drawing.Color.Yellow
        Me.LabCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabCaption.Location = New System.Drawing.Point(-4, 1)
        Me.LabCaption.Name = "LabCaption"
        Me.LabCaption.Size = New System.Drawing.Size(186, COLUNIT)
        Me.LabCaption.TabIndex = 0
        Me.LabCaption.Text = "          TARGET - Trim Purchase"
        '
        'GRPOrder
        '
        Me.GRPOrder.BackColor = System.Drawing.Color.LightGray
        Me.GRPOrder.Controls.Add(Me.chkCombSelect)
        Me.GRPOrder.Controls.Add(Me.grdOrder)
        Me.GRPOrder.Controls.Add(Me.CmdClose)
        Me.GRPOrder.Controls.Add(Me.CmdAdd)
        Me.GRPOrder.Location = New System.Drawing.Point(192, 216)
        Me.GRPOrder.Name = "GRPOrder"
        Me.GRPOrder.Size = New System.Drawing.Size(608, 203)
        Me.GRPOrder.TabIndex = 152
        Me.GRPOrder.TabStop = False
        '
        'chkCombSelect
        '
        Me.chkCombSelect.Checked = True
        Me.chkCombSelect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCombSelect.Location = New System.Drawing.Point(46, 169)
        Me.chkCombSelect.Name = "chkCombSelect"
        Me.chkCombSelect.Size = New System.Drawing.Size(81, COLALLOW)
        Me.chkCombSelect.TabIndex = COLRATE
        Me.chkCombSelect.Text = "Select All"
        '
        'grdOrder
        '
        Me.grdOrder.ContainingControl = Me
        Me.grdOrder.Location = New System.Drawing.Point(11, 6)
        Me.grdOrder.Name = "grdOrder"
        Me.grdOrder.OcxState = CType(resources.GetObject("grdOrder.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdOrder.Size = New System.Drawing.Size(590, 157)
        Me.grdOrder.TabIndex = COLTOTQTY
        '
        'CmdClose
        '
        Me.CmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ForeColor = System.Drawing.Color.Blue
        Me.CmdClose.Location = New System.Drawing.Point(512, 170)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(80, 28)
        Me.CmdClose.TabIndex = COLUNIT
        Me.CmdClose.Text = "Close"
        '
        'CmdAdd
        '
        Me.CmdAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdd.ForeColor = System.Drawing.Color.Blue
        Me.CmdAdd.Location = New System.Drawing.Point(423, 170)
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.Size = New System.Drawing.Size(89, 28)
        Me.CmdAdd.TabIndex = 16
        Me.CmdAdd.Text = "Add"
        '
        'grpCostPnl
        '
        Me.grpCostPnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grpCostPnl.Controls.Add(Me.lblCGarment)
        Me.grpCostPnl.Controls.Add(Me.lblCOrderNo)
        Me.grpCostPnl.Controls.Add(Me.lblCountry)
        Me.grpCostPnl.Controls.Add(Me.lblCostNo)
        Me.grpCostPnl.Controls.Add(Me.grdRate)
        Me.grpCostPnl.Location = New System.Drawing.Point(56, 232)
        Me.grpCostPnl.Name = "grpCostPnl"
        Me.grpCostPnl.Size = New System.Drawing.Size(696, 227)
        Me.grpCostPnl.TabIndex = 158
        '
        'lblCGarment
        '
        Me.lblCGarment.Location = New System.Drawing.Point(472, COLSTOCK)
        Me.lblCGarment.Name = "lblCGarment"
        Me.lblCGarment.Size = New System.Drawing.Size(204, COLUNIT)
        Me.lblCGarment.TabIndex = 161
        Me.lblCGarment.Text = "Garment"
        '
        'lblCOrderNo
        '
        Me.lblCOrderNo.Location = New System.Drawing.Point(232, COLSTOCK)
        Me.lblCOrderNo.Name = "lblCOrderNo"
        Me.lblCOrderNo.Size = New System.Drawing.Size(237, COLUNIT)
        Me.lblCOrderNo.TabIndex = 160
        Me.lblCOrderNo.Text = "Order No"
        '
        'lblCountry
        '
        Me.lblCountry.Location = New System.Drawing.Point(80, COLSTOCK)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(162, COLUNIT)
        Me.lblCountry.TabIndex = 159
        Me.lblCountry.Text = "Country"
        '
        'lblCostNo
        '
        Me.lblCostNo.Location = New System.Drawing.Point(16, COLSTOCK)
        Me.lblCostNo.Name = "lblCostNo"
        Me.lblCostNo.Size = New System.Drawing.Size(71, COLUNIT)
        Me.lblCostNo.TabIndex = 158
        Me.lblCostNo.Text = "Cost No"
        '
        'grdRate
        '
        Me.grdRate.ContainingControl = Me
        Me.grdRate.Location = New System.Drawing.Point(COLTOTQTY, 41)
        Me.grdRate.Name = "grdRate"
        Me.grdRate.OcxState = CType(resources.GetObject("grdRate.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdRate.Size = New System.Drawing.Size(675, 176)
        Me.grdRate.TabIndex = 157
        '
        'ImgLst
        '
        Me.ImgLst.ImageSize = New System.Drawing.Size(COLUNIT, COLUNIT)
        Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLst.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmTrimPurchaseOrder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(804, 548)
        Me.Controls.Add(Me.grpCostPnl)
        Me.Controls.Add(Me.GRPOrder)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "frmTrimPurchaseOrder"
        Me.Text = "Trim Purchase"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabFabPur.ResumeLayout(False)
        Me.grpConvert.ResumeLayout(False)
        Me.PnlReport.ResumeLayout(False)
        Me.grpConvert1.ResumeLayout(False)
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlType.ResumeLayout(False)
        Me.pnlPoType.ResumeLayout(False)
        Me.Tax.ResumeLayout(False)
        Me.pnlTaxDtl.ResumeLayout(False)
        Me.grpColor.ResumeLayout(False)
        CType(Me.grdTaxDtl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInst.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GRPOrder.ResumeLayout(False)
        CType(Me.grdOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCostPnl.ResumeLayout(False)
        CType(Me.grdRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
