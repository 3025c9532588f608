Partial Class FrmFabricSpec1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFabricSpec1))
        Me.PanelBorder = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdoOrderwise = New System.Windows.Forms.RadioButton
        Me.rdoStylewise = New System.Windows.Forms.RadioButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.GrpMatLoadFrom = New System.Windows.Forms.GroupBox
        Me.txtSampleNo = New System.Windows.Forms.TextBox
        Me.txtCostNo = New System.Windows.Forms.TextBox
        Me.RdoSample = New System.Windows.Forms.RadioButton
        Me.RdoMaster = New System.Windows.Forms.RadioButton
        Me.RdoCost = New System.Windows.Forms.RadioButton
        Me.GrpOrder = New System.Windows.Forms.GroupBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.ChkSameColor = New System.Windows.Forms.CheckBox
        Me.chkVaries = New System.Windows.Forms.CheckBox
        Me.RdoGColSize = New System.Windows.Forms.RadioButton
        Me.RdoGColor = New System.Windows.Forms.RadioButton
        Me.RdoGSize = New System.Windows.Forms.RadioButton
        Me.RdoNoOpt = New System.Windows.Forms.RadioButton
        Me.BtnInsert = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.grdFabricDetails = New AxFPSpread.AxvaSpread
        Me.GrpCons = New System.Windows.Forms.GroupBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.LstOrderNo = New System.Windows.Forms.CheckedListBox
        Me.lblorderno = New System.Windows.Forms.Label
        Me.LstSize = New System.Windows.Forms.CheckedListBox
        Me.LstDesign = New System.Windows.Forms.CheckedListBox
        Me.txtAllow = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtCons = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.GrpSize = New System.Windows.Forms.GroupBox
        Me.lblMinus = New System.Windows.Forms.Label
        Me.btnSizeSub = New System.Windows.Forms.Button
        Me.lblSize = New System.Windows.Forms.Label
        Me.lblDesign = New System.Windows.Forms.Label
        Me.GrpItem = New System.Windows.Forms.GroupBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.txtUOMQTY = New System.Windows.Forms.TextBox
        Me.lblPos = New System.Windows.Forms.Label
        Me.lblUOMQTY = New System.Windows.Forms.Label
        Me.lblcurrency = New System.Windows.Forms.Label
        Me.txtstylies = New System.Windows.Forms.TextBox
        Me.txtposition = New System.Windows.Forms.TextBox
        Me.lblstylish = New System.Windows.Forms.Label
        Me.txtUOMRate = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.cmbsuppliedby = New System.Windows.Forms.ComboBox
        Me.txtcurrency = New System.Windows.Forms.TextBox
        Me.lblRef = New System.Windows.Forms.Label
        Me.txtreference = New System.Windows.Forms.TextBox
        Me.lblcolor = New System.Windows.Forms.Label
        Me.txtGSM = New System.Windows.Forms.TextBox
        Me.DtReqDt = New System.Windows.Forms.DateTimePicker
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblItColor = New System.Windows.Forms.Label
        Me.txtcomposition = New System.Windows.Forms.TextBox
        Me.txtrate = New System.Windows.Forms.TextBox
        Me.lblItSize = New System.Windows.Forms.Label
        Me.lblRateUom = New System.Windows.Forms.Label
        Me.txtcolor = New System.Windows.Forms.TextBox
        Me.txtItem = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtItCode = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.CboSource = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtSupplier = New System.Windows.Forms.TextBox
        Me.lblBorder = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.GrpHeader = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtentrydate = New System.Windows.Forms.DateTimePicker
        Me.TxtTotqty = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtOrderno = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtseason = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtfabric = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkRepeat = New System.Windows.Forms.CheckBox
        Me.TxtRepeatno = New System.Windows.Forms.TextBox
        Me.lblRepeat = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtIpono = New System.Windows.Forms.TextBox
        Me.lblIpono = New System.Windows.Forms.Label
        Me.TxtBuyer = New System.Windows.Forms.TextBox
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.ChkClear = New System.Windows.Forms.CheckBox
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
        Me.lblCaption = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCompany = New System.Windows.Forms.LinkLabel
        Me.Label11 = New System.Windows.Forms.Label
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.PanelBorder.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrpMatLoadFrom.SuspendLayout()
        Me.GrpOrder.SuspendLayout()
        CType(Me.grdFabricDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCons.SuspendLayout()
        Me.GrpSize.SuspendLayout()
        Me.GrpItem.SuspendLayout()
        Me.GrpHeader.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBorder
        '
        Me.PanelBorder.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBorder.Controls.Add(Me.Label13)
        Me.PanelBorder.Controls.Add(Me.GroupBox1)
        Me.PanelBorder.Controls.Add(Me.Label15)
        Me.PanelBorder.Controls.Add(Me.GrpMatLoadFrom)
        Me.PanelBorder.Controls.Add(Me.GrpOrder)
        Me.PanelBorder.Controls.Add(Me.BtnInsert)
        Me.PanelBorder.Controls.Add(Me.grdFabricDetails)
        Me.PanelBorder.Controls.Add(Me.GrpCons)
        Me.PanelBorder.Controls.Add(Me.GrpItem)
        Me.PanelBorder.Controls.Add(Me.GrpHeader)
        Me.PanelBorder.Controls.Add(Me.ChkClear)
        Me.PanelBorder.Location = New System.Drawing.Point(0, 83)
        Me.PanelBorder.Name = "PanelBorder"
        Me.PanelBorder.Size = New System.Drawing.Size(993, 541)
        Me.PanelBorder.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(COLALLOW, 302)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label13.TabIndex = 143
        Me.Label13.Text = "*"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.rdoOrderwise)
        Me.GroupBox1.Controls.Add(Me.rdoStylewise)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 125)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(130, 49)
        Me.GroupBox1.TabIndex = 137
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Material Based on"
        '
        'rdoOrderwise
        '
        Me.rdoOrderwise.AutoSize = True
        Me.rdoOrderwise.ForeColor = System.Drawing.Color.Navy
        Me.rdoOrderwise.Location = New System.Drawing.Point(8, COLPOSITION)
        Me.rdoOrderwise.Name = "rdoOrderwise"
        Me.rdoOrderwise.Size = New System.Drawing.Size(72, COLRATE)
        Me.rdoOrderwise.TabIndex = COLALLOW
        Me.rdoOrderwise.Text = "Orderwise"
        '
        'rdoStylewise
        '
        Me.rdoStylewise.AutoSize = True
        Me.rdoStylewise.Checked = True
        Me.rdoStylewise.ForeColor = System.Drawing.Color.Navy
        Me.rdoStylewise.Location = New System.Drawing.Point(8, 28)
        Me.rdoStylewise.Name = "rdoStylewise"
        Me.rdoStylewise.Size = New System.Drawing.Size(69, COLRATE)
        Me.rdoStylewise.TabIndex = COLCONS
        Me.rdoStylewise.TabStop = True
        Me.rdoStylewise.Text = "Stylewise"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(139, 116)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(807, 0)
        Me.Label15.TabIndex = 140
        '
        'GrpMatLoadFrom
        '
        Me.GrpMatLoadFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GrpMatLoadFrom.Controls.Add(Me.txtSampleNo)
        Me.GrpMatLoadFrom.Controls.Add(Me.txtCostNo)
        Me.GrpMatLoadFrom.Controls.Add(Me.RdoSample)
        Me.GrpMatLoadFrom.Controls.Add(Me.RdoMaster)
        Me.GrpMatLoadFrom.Controls.Add(Me.RdoCost)
        Me.GrpMatLoadFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrpMatLoadFrom.Location = New System.Drawing.Point(3, 60)
        Me.GrpMatLoadFrom.Name = "GrpMatLoadFrom"
        Me.GrpMatLoadFrom.Size = New System.Drawing.Size(130, 66)
        Me.GrpMatLoadFrom.TabIndex = 139
        Me.GrpMatLoadFrom.TabStop = False
        Me.GrpMatLoadFrom.Text = "Material Load From"
        '
        'txtSampleNo
        '
        Me.txtSampleNo.AcceptsReturn = True
        Me.txtSampleNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSampleNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSampleNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSampleNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSampleNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSampleNo.Location = New System.Drawing.Point(72, 36)
        Me.txtSampleNo.MaxLength = 50
        Me.txtSampleNo.Name = "txtSampleNo"
        Me.txtSampleNo.ReadOnly = True
        Me.txtSampleNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSampleNo.Size = New System.Drawing.Size(50, ColCurrc)
        Me.txtSampleNo.TabIndex = 138
        '
        'txtCostNo
        '
        Me.txtCostNo.AcceptsReturn = True
        Me.txtCostNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCostNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCostNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCostNo.Location = New System.Drawing.Point(72, COLTOTALQTY)
        Me.txtCostNo.MaxLength = 50
        Me.txtCostNo.Name = "txtCostNo"
        Me.txtCostNo.ReadOnly = True
        Me.txtCostNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCostNo.Size = New System.Drawing.Size(50, ColCurrc)
        Me.txtCostNo.TabIndex = 137
        '
        'RdoSample
        '
        Me.RdoSample.AutoSize = True
        Me.RdoSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdoSample.ForeColor = System.Drawing.Color.Navy
        Me.RdoSample.Location = New System.Drawing.Point(5, 29)
        Me.RdoSample.Name = "RdoSample"
        Me.RdoSample.Size = New System.Drawing.Size(60, COLRATE)
        Me.RdoSample.TabIndex = 135
        Me.RdoSample.Text = "Sample"
        '
        'RdoMaster
        '
        Me.RdoMaster.AutoSize = True
        Me.RdoMaster.Checked = True
        Me.RdoMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdoMaster.ForeColor = System.Drawing.Color.Navy
        Me.RdoMaster.Location = New System.Drawing.Point(5, 46)
        Me.RdoMaster.Name = "RdoMaster"
        Me.RdoMaster.Size = New System.Drawing.Size(57, COLRATE)
        Me.RdoMaster.TabIndex = 136
        Me.RdoMaster.TabStop = True
        Me.RdoMaster.Text = "Master"
        '
        'RdoCost
        '
        Me.RdoCost.AutoSize = True
        Me.RdoCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdoCost.ForeColor = System.Drawing.Color.Navy
        Me.RdoCost.Location = New System.Drawing.Point(5, COLORDERQTY)
        Me.RdoCost.Name = "RdoCost"
        Me.RdoCost.Size = New System.Drawing.Size(60, COLRATE)
        Me.RdoCost.TabIndex = 134
        Me.RdoCost.Text = "Costing"
        '
        'GrpOrder
        '
        Me.GrpOrder.Controls.Add(Me.Label29)
        Me.GrpOrder.Controls.Add(Me.ChkSameColor)
        Me.GrpOrder.Controls.Add(Me.chkVaries)
        Me.GrpOrder.Controls.Add(Me.RdoGColSize)
        Me.GrpOrder.Controls.Add(Me.RdoGColor)
        Me.GrpOrder.Controls.Add(Me.RdoGSize)
        Me.GrpOrder.Controls.Add(Me.RdoNoOpt)
        Me.GrpOrder.Location = New System.Drawing.Point(467, 174)
        Me.GrpOrder.Name = "GrpOrder"
        Me.GrpOrder.Size = New System.Drawing.Size(391, 112)
        Me.GrpOrder.TabIndex = 3
        Me.GrpOrder.TabStop = False
        Me.GrpOrder.Text = "Item Seperated by"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Red
        Me.Label29.Location = New System.Drawing.Point(101, 3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label29.TabIndex = 138
        Me.Label29.Text = "*"
        '
        'ChkSameColor
        '
        Me.ChkSameColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSameColor.ForeColor = System.Drawing.Color.Black
        Me.ChkSameColor.Location = New System.Drawing.Point(199, 61)
        Me.ChkSameColor.Name = "ChkSameColor"
        Me.ChkSameColor.Size = New System.Drawing.Size(182, 16)
        Me.ChkSameColor.TabIndex = COLREMARKS
        Me.ChkSameColor.Text = "Fabric Color=Garment Color"
        '
        'chkVaries
        '
        Me.chkVaries.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVaries.ForeColor = System.Drawing.Color.Black
        Me.chkVaries.Location = New System.Drawing.Point(199, COLSOURCE)
        Me.chkVaries.Name = "chkVaries"
        Me.chkVaries.Size = New System.Drawing.Size(182, 35)
        Me.chkVaries.TabIndex = ColSupplier
        Me.chkVaries.Text = "Varies For Specific Combination"
        '
        'RdoGColSize
        '
        Me.RdoGColSize.ForeColor = System.Drawing.Color.Black
        Me.RdoGColSize.Location = New System.Drawing.Point(6, 82)
        Me.RdoGColSize.Name = "RdoGColSize"
        Me.RdoGColSize.Size = New System.Drawing.Size(192, 16)
        Me.RdoGColSize.TabIndex = ColSuppliedby
        Me.RdoGColSize.Text = "Order Garment Colors and Sizes "
        '
        'RdoGColor
        '
        Me.RdoGColor.ForeColor = System.Drawing.Color.Black
        Me.RdoGColor.Location = New System.Drawing.Point(6, 38)
        Me.RdoGColor.Name = "RdoGColor"
        Me.RdoGColor.Size = New System.Drawing.Size(144, 16)
        Me.RdoGColor.TabIndex = ColCurrc
        Me.RdoGColor.Text = "Order Garment Colors"
        '
        'RdoGSize
        '
        Me.RdoGSize.ForeColor = System.Drawing.Color.Black
        Me.RdoGSize.Location = New System.Drawing.Point(6, 60)
        Me.RdoGSize.Name = "RdoGSize"
        Me.RdoGSize.Size = New System.Drawing.Size(136, 16)
        Me.RdoGSize.TabIndex = COLSOURCE
        Me.RdoGSize.Text = "Order Garment Sizes"
        '
        'RdoNoOpt
        '
        Me.RdoNoOpt.ForeColor = System.Drawing.Color.Black
        Me.RdoNoOpt.Location = New System.Drawing.Point(6, 16)
        Me.RdoNoOpt.Name = "RdoNoOpt"
        Me.RdoNoOpt.Size = New System.Drawing.Size(96, 16)
        Me.RdoNoOpt.TabIndex = COLAMOUNT
        Me.RdoNoOpt.Text = "No Options"
        '
        'BtnInsert
        '
        Me.BtnInsert.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnInsert.ImageList = Me.ImageList1
        Me.BtnInsert.Location = New System.Drawing.Point(864, 209)
        Me.BtnInsert.Name = "BtnInsert"
        Me.BtnInsert.Size = New System.Drawing.Size(116, COLREQDT)
        Me.BtnInsert.TabIndex = COLREQDT
        Me.BtnInsert.Text = "Insert"
        Me.BtnInsert.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        'grdFabricDetails
        '
        Me.grdFabricDetails.Location = New System.Drawing.Point(6, 292)
        Me.grdFabricDetails.Name = "grdFabricDetails"
        Me.grdFabricDetails.OcxState = CType(resources.GetObject("grdFabricDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdFabricDetails.Size = New System.Drawing.Size(981, 239)
        Me.grdFabricDetails.TabIndex = Colspno
        '
        'GrpCons
        '
        Me.GrpCons.Controls.Add(Me.Label30)
        Me.GrpCons.Controls.Add(Me.LstOrderNo)
        Me.GrpCons.Controls.Add(Me.lblorderno)
        Me.GrpCons.Controls.Add(Me.LstSize)
        Me.GrpCons.Controls.Add(Me.LstDesign)
        Me.GrpCons.Controls.Add(Me.txtAllow)
        Me.GrpCons.Controls.Add(Me.Label21)
        Me.GrpCons.Controls.Add(Me.Label22)
        Me.GrpCons.Controls.Add(Me.txtCons)
        Me.GrpCons.Controls.Add(Me.Label20)
        Me.GrpCons.Controls.Add(Me.Label19)
        Me.GrpCons.Controls.Add(Me.GrpSize)
        Me.GrpCons.Controls.Add(Me.lblSize)
        Me.GrpCons.Controls.Add(Me.lblDesign)
        Me.GrpCons.Location = New System.Drawing.Point(4, 173)
        Me.GrpCons.Name = "GrpCons"
        Me.GrpCons.Size = New System.Drawing.Size(460, 113)
        Me.GrpCons.TabIndex = 2
        Me.GrpCons.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(317, 29)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label30.TabIndex = 138
        Me.Label30.Text = "*"
        '
        'LstOrderNo
        '
        Me.LstOrderNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LstOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstOrderNo.Enabled = False
        Me.LstOrderNo.Location = New System.Drawing.Point(2, 27)
        Me.LstOrderNo.Name = "LstOrderNo"
        Me.LstOrderNo.Size = New System.Drawing.Size(121, 77)
        Me.LstOrderNo.TabIndex = 71
        '
        'lblorderno
        '
        Me.lblorderno.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblorderno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblorderno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblorderno.ForeColor = System.Drawing.Color.White
        Me.lblorderno.Location = New System.Drawing.Point(2, 9)
        Me.lblorderno.Name = "lblorderno"
        Me.lblorderno.Size = New System.Drawing.Size(121, ColCurrc)
        Me.lblorderno.TabIndex = 70
        Me.lblorderno.Text = "OrderNo"
        Me.lblorderno.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LstSize
        '
        Me.LstSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LstSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstSize.Enabled = False
        Me.LstSize.Location = New System.Drawing.Point(241, 27)
        Me.LstSize.Name = "LstSize"
        Me.LstSize.Size = New System.Drawing.Size(76, 77)
        Me.LstSize.TabIndex = 69
        '
        'LstDesign
        '
        Me.LstDesign.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LstDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstDesign.Enabled = False
        Me.LstDesign.Location = New System.Drawing.Point(120, 27)
        Me.LstDesign.Name = "LstDesign"
        Me.LstDesign.Size = New System.Drawing.Size(122, 77)
        Me.LstDesign.TabIndex = 68
        '
        'txtAllow
        '
        Me.txtAllow.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAllow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAllow.ForeColor = System.Drawing.Color.Blue
        Me.txtAllow.Location = New System.Drawing.Point(386, 46)
        Me.txtAllow.Name = "txtAllow"
        Me.txtAllow.Size = New System.Drawing.Size(67, ColCurrc)
        Me.txtAllow.TabIndex = COLRATEUOM
        Me.txtAllow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(386, 27)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(67, COLAMOUNT)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "%"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(386, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(67, ColCurrc)
        Me.Label22.TabIndex = 65
        Me.Label22.Text = "Allowance."
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCons
        '
        Me.txtCons.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCons.ForeColor = System.Drawing.Color.Blue
        Me.txtCons.Location = New System.Drawing.Point(316, 46)
        Me.txtCons.Name = "txtCons"
        Me.txtCons.Size = New System.Drawing.Size(72, ColCurrc)
        Me.txtCons.TabIndex = COLRATE
        Me.txtCons.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(316, 27)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, COLAMOUNT)
        Me.Label20.TabIndex = 63
        Me.Label20.Text = "/  Garment"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(316, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, ColCurrc)
        Me.Label19.TabIndex = 62
        Me.Label19.Text = "Cons./ Dzn."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GrpSize
        '
        Me.GrpSize.Controls.Add(Me.lblMinus)
        Me.GrpSize.Controls.Add(Me.btnSizeSub)
        Me.GrpSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrpSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrpSize.Location = New System.Drawing.Point(320, 66)
        Me.GrpSize.Name = "GrpSize"
        Me.GrpSize.Size = New System.Drawing.Size(136, 33)
        Me.GrpSize.TabIndex = 126
        Me.GrpSize.TabStop = False
        '
        'lblMinus
        '
        Me.lblMinus.AutoSize = True
        Me.lblMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinus.ForeColor = System.Drawing.Color.Black
        Me.lblMinus.Location = New System.Drawing.Point(32, COLALLOW)
        Me.lblMinus.Name = "lblMinus"
        Me.lblMinus.Size = New System.Drawing.Size(96, COLCONS)
        Me.lblMinus.TabIndex = ColSuppliedby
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
        Me.btnSizeSub.Size = New System.Drawing.Size(Colspno, ColSupplier)
        Me.btnSizeSub.TabIndex = 1
        '
        'lblSize
        '
        Me.lblSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSize.ForeColor = System.Drawing.Color.White
        Me.lblSize.Location = New System.Drawing.Point(241, 9)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(76, ColCurrc)
        Me.lblSize.TabIndex = 60
        Me.lblSize.Text = "Size"
        Me.lblSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesign
        '
        Me.lblDesign.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDesign.ForeColor = System.Drawing.Color.White
        Me.lblDesign.Location = New System.Drawing.Point(120, 9)
        Me.lblDesign.Name = "lblDesign"
        Me.lblDesign.Size = New System.Drawing.Size(122, ColCurrc)
        Me.lblDesign.TabIndex = 0
        Me.lblDesign.Text = "Designs"
        Me.lblDesign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpItem
        '
        Me.GrpItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GrpItem.Controls.Add(Me.Label33)
        Me.GrpItem.Controls.Add(Me.Label26)
        Me.GrpItem.Controls.Add(Me.Label18)
        Me.GrpItem.Controls.Add(Me.Label17)
        Me.GrpItem.Controls.Add(Me.Label1)
        Me.GrpItem.Controls.Add(Me.txtRemarks)
        Me.GrpItem.Controls.Add(Me.txtUOMQTY)
        Me.GrpItem.Controls.Add(Me.lblPos)
        Me.GrpItem.Controls.Add(Me.lblUOMQTY)
        Me.GrpItem.Controls.Add(Me.lblcurrency)
        Me.GrpItem.Controls.Add(Me.txtstylies)
        Me.GrpItem.Controls.Add(Me.txtposition)
        Me.GrpItem.Controls.Add(Me.lblstylish)
        Me.GrpItem.Controls.Add(Me.txtUOMRate)
        Me.GrpItem.Controls.Add(Me.Label25)
        Me.GrpItem.Controls.Add(Me.cmbsuppliedby)
        Me.GrpItem.Controls.Add(Me.txtcurrency)
        Me.GrpItem.Controls.Add(Me.lblRef)
        Me.GrpItem.Controls.Add(Me.txtreference)
        Me.GrpItem.Controls.Add(Me.lblcolor)
        Me.GrpItem.Controls.Add(Me.txtGSM)
        Me.GrpItem.Controls.Add(Me.DtReqDt)
        Me.GrpItem.Controls.Add(Me.Label31)
        Me.GrpItem.Controls.Add(Me.lblItColor)
        Me.GrpItem.Controls.Add(Me.txtcomposition)
        Me.GrpItem.Controls.Add(Me.txtrate)
        Me.GrpItem.Controls.Add(Me.lblItSize)
        Me.GrpItem.Controls.Add(Me.lblRateUom)
        Me.GrpItem.Controls.Add(Me.txtcolor)
        Me.GrpItem.Controls.Add(Me.txtItem)
        Me.GrpItem.Controls.Add(Me.Label9)
        Me.GrpItem.Controls.Add(Me.TxtItCode)
        Me.GrpItem.Controls.Add(Me.Label10)
        Me.GrpItem.Controls.Add(Me.CboSource)
        Me.GrpItem.Controls.Add(Me.Label23)
        Me.GrpItem.Controls.Add(Me.Label24)
        Me.GrpItem.Controls.Add(Me.txtSupplier)
        Me.GrpItem.Controls.Add(Me.lblBorder)
        Me.GrpItem.Controls.Add(Me.Label28)
        Me.GrpItem.Controls.Add(Me.Label14)
        Me.GrpItem.Controls.Add(Me.Label32)
        Me.GrpItem.Location = New System.Drawing.Point(134, 60)
        Me.GrpItem.Name = "GrpItem"
        Me.GrpItem.Size = New System.Drawing.Size(853, 114)
        Me.GrpItem.TabIndex = 1
        Me.GrpItem.TabStop = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Red
        Me.Label33.Location = New System.Drawing.Point(732, 64)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label33.TabIndex = 144
        Me.Label33.Text = "*"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Red
        Me.Label26.Location = New System.Drawing.Point(65, 85)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label26.TabIndex = 140
        Me.Label26.Text = "*"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(509, 62)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label18.TabIndex = 139
        Me.Label18.Text = "*"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(65, 35)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label17.TabIndex = 138
        Me.Label17.Text = "*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(434, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(64, COLCONS)
        Me.Label1.TabIndex = 136
        Me.Label1.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.AcceptsReturn = True
        Me.txtRemarks.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemarks.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRemarks.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRemarks.Location = New System.Drawing.Point(521, 81)
        Me.txtRemarks.MaxLength = ColCurrc
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRemarks.Size = New System.Drawing.Size(170, ColCurrc)
        Me.txtRemarks.TabIndex = COLTOTALQTY
        '
        'txtUOMQTY
        '
        Me.txtUOMQTY.AcceptsReturn = True
        Me.txtUOMQTY.BackColor = System.Drawing.SystemColors.Window
        Me.txtUOMQTY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUOMQTY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUOMQTY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUOMQTY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUOMQTY.Location = New System.Drawing.Point(80, 81)
        Me.txtUOMQTY.MaxLength = COLREQDT
        Me.txtUOMQTY.Name = "txtUOMQTY"
        Me.txtUOMQTY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUOMQTY.Size = New System.Drawing.Size(113, ColCurrc)
        Me.txtUOMQTY.TabIndex = COLCONS
        '
        'lblPos
        '
        Me.lblPos.AutoSize = True
        Me.lblPos.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPos.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos.ForeColor = System.Drawing.Color.Navy
        Me.lblPos.Location = New System.Drawing.Point(193, 34)
        Me.lblPos.Name = "lblPos"
        Me.lblPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPos.Size = New System.Drawing.Size(59, COLCONS)
        Me.lblPos.TabIndex = 74
        Me.lblPos.Text = "Position"
        '
        'lblUOMQTY
        '
        Me.lblUOMQTY.AutoSize = True
        Me.lblUOMQTY.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblUOMQTY.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUOMQTY.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUOMQTY.ForeColor = System.Drawing.Color.Navy
        Me.lblUOMQTY.Location = New System.Drawing.Point(5, 85)
        Me.lblUOMQTY.Name = "lblUOMQTY"
        Me.lblUOMQTY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUOMQTY.Size = New System.Drawing.Size(61, COLCONS)
        Me.lblUOMQTY.TabIndex = 78
        Me.lblUOMQTY.Text = "Qty UOM"
        '
        'lblcurrency
        '
        Me.lblcurrency.AutoSize = True
        Me.lblcurrency.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblcurrency.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblcurrency.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcurrency.ForeColor = System.Drawing.Color.Navy
        Me.lblcurrency.Location = New System.Drawing.Point(692, 61)
        Me.lblcurrency.Name = "lblcurrency"
        Me.lblcurrency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblcurrency.Size = New System.Drawing.Size(42, COLCONS)
        Me.lblcurrency.TabIndex = 77
        Me.lblcurrency.Text = "Currc"
        '
        'txtstylies
        '
        Me.txtstylies.AcceptsReturn = True
        Me.txtstylies.BackColor = System.Drawing.SystemColors.Window
        Me.txtstylies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstylies.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtstylies.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstylies.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtstylies.Location = New System.Drawing.Point(253, 81)
        Me.txtstylies.MaxLength = COLREQDT
        Me.txtstylies.Name = "txtstylies"
        Me.txtstylies.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtstylies.Size = New System.Drawing.Size(180, ColCurrc)
        Me.txtstylies.TabIndex = COLALLOW
        '
        'txtposition
        '
        Me.txtposition.AcceptsReturn = True
        Me.txtposition.BackColor = System.Drawing.SystemColors.Window
        Me.txtposition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtposition.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtposition.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtposition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtposition.Location = New System.Drawing.Point(258, 31)
        Me.txtposition.MaxLength = ColCurrc
        Me.txtposition.Name = "txtposition"
        Me.txtposition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtposition.Size = New System.Drawing.Size(176, ColCurrc)
        Me.txtposition.TabIndex = 6
        '
        'lblstylish
        '
        Me.lblstylish.AutoSize = True
        Me.lblstylish.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblstylish.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblstylish.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstylish.ForeColor = System.Drawing.Color.Navy
        Me.lblstylish.Location = New System.Drawing.Point(193, 85)
        Me.lblstylish.Name = "lblstylish"
        Me.lblstylish.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblstylish.Size = New System.Drawing.Size(51, COLCONS)
        Me.lblstylish.TabIndex = 73
        Me.lblstylish.Text = "Stylish"
        '
        'txtUOMRate
        '
        Me.txtUOMRate.AcceptsReturn = True
        Me.txtUOMRate.BackColor = System.Drawing.SystemColors.Window
        Me.txtUOMRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUOMRate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUOMRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUOMRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUOMRate.Location = New System.Drawing.Point(592, 58)
        Me.txtUOMRate.MaxLength = COLREQDT
        Me.txtUOMRate.Name = "txtUOMRate"
        Me.txtUOMRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUOMRate.Size = New System.Drawing.Size(97, ColCurrc)
        Me.txtUOMRate.TabIndex = 75
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(692, 84)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(56, COLRATE)
        Me.Label25.TabIndex = 132
        Me.Label25.Text = "Req Dt."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbsuppliedby
        '
        Me.cmbsuppliedby.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsuppliedby.FormattingEnabled = True
        Me.cmbsuppliedby.Items.AddRange(New Object() {"Factory", "Self", "Buyer"})
        Me.cmbsuppliedby.Location = New System.Drawing.Point(80, 58)
        Me.cmbsuppliedby.MaxLength = COLGARSIZE
        Me.cmbsuppliedby.Name = "cmbsuppliedby"
        Me.cmbsuppliedby.Size = New System.Drawing.Size(113, COLSOURCE)
        Me.cmbsuppliedby.TabIndex = 9
        '
        'txtcurrency
        '
        Me.txtcurrency.AcceptsReturn = True
        Me.txtcurrency.BackColor = System.Drawing.SystemColors.Window
        Me.txtcurrency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcurrency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcurrency.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcurrency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcurrency.Location = New System.Drawing.Point(749, 58)
        Me.txtcurrency.MaxLength = COLGARSIZE
        Me.txtcurrency.Name = "txtcurrency"
        Me.txtcurrency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcurrency.Size = New System.Drawing.Size(91, ColCurrc)
        Me.txtcurrency.TabIndex = COLORDERQTY
        '
        'lblRef
        '
        Me.lblRef.AutoSize = True
        Me.lblRef.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblRef.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRef.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRef.ForeColor = System.Drawing.Color.Navy
        Me.lblRef.Location = New System.Drawing.Point(434, 35)
        Me.lblRef.Name = "lblRef"
        Me.lblRef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRef.Size = New System.Drawing.Size(73, COLCONS)
        Me.lblRef.TabIndex = 72
        Me.lblRef.Text = "Reference"
        '
        'txtreference
        '
        Me.txtreference.AcceptsReturn = True
        Me.txtreference.BackColor = System.Drawing.SystemColors.Window
        Me.txtreference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtreference.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtreference.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtreference.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtreference.Location = New System.Drawing.Point(521, 31)
        Me.txtreference.MaxLength = 30
        Me.txtreference.Name = "txtreference"
        Me.txtreference.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtreference.Size = New System.Drawing.Size(170, ColCurrc)
        Me.txtreference.TabIndex = 7
        '
        'lblcolor
        '
        Me.lblcolor.AutoSize = True
        Me.lblcolor.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblcolor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblcolor.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcolor.ForeColor = System.Drawing.Color.Navy
        Me.lblcolor.Location = New System.Drawing.Point(3, 35)
        Me.lblcolor.Name = "lblcolor"
        Me.lblcolor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblcolor.Size = New System.Drawing.Size(41, COLCONS)
        Me.lblcolor.TabIndex = 60
        Me.lblcolor.Text = "Color"
        '
        'txtGSM
        '
        Me.txtGSM.AcceptsReturn = True
        Me.txtGSM.BackColor = System.Drawing.SystemColors.Info
        Me.txtGSM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGSM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGSM.Enabled = False
        Me.txtGSM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGSM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGSM.Location = New System.Drawing.Point(735, 9)
        Me.txtGSM.MaxLength = COLREQDT
        Me.txtGSM.Name = "txtGSM"
        Me.txtGSM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGSM.Size = New System.Drawing.Size(103, ColCurrc)
        Me.txtGSM.TabIndex = 8
        '
        'DtReqDt
        '
        Me.DtReqDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtReqDt.Location = New System.Drawing.Point(749, 83)
        Me.DtReqDt.Name = "DtReqDt"
        Me.DtReqDt.ShowCheckBox = True
        Me.DtReqDt.Size = New System.Drawing.Size(95, ColCurrc)
        Me.DtReqDt.TabIndex = 16
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(7, 62)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(74, COLCONS)
        Me.Label31.TabIndex = 79
        Me.Label31.Text = "Supplied By"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblItColor
        '
        Me.lblItColor.AutoSize = True
        Me.lblItColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblItColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblItColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItColor.ForeColor = System.Drawing.Color.Navy
        Me.lblItColor.Location = New System.Drawing.Point(690, COLCONS)
        Me.lblItColor.Name = "lblItColor"
        Me.lblItColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItColor.Size = New System.Drawing.Size(34, COLCONS)
        Me.lblItColor.TabIndex = 53
        Me.lblItColor.Text = "GSM"
        Me.lblItColor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtcomposition
        '
        Me.txtcomposition.AcceptsReturn = True
        Me.txtcomposition.BackColor = System.Drawing.SystemColors.Info
        Me.txtcomposition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcomposition.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcomposition.Enabled = False
        Me.txtcomposition.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcomposition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcomposition.Location = New System.Drawing.Point(521, 9)
        Me.txtcomposition.MaxLength = 60
        Me.txtcomposition.Name = "txtcomposition"
        Me.txtcomposition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcomposition.Size = New System.Drawing.Size(170, ColCurrc)
        Me.txtcomposition.TabIndex = 7
        '
        'txtrate
        '
        Me.txtrate.AcceptsReturn = True
        Me.txtrate.BackColor = System.Drawing.SystemColors.Window
        Me.txtrate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtrate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtrate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtrate.Location = New System.Drawing.Point(521, 58)
        Me.txtrate.MaxLength = COLREQDT
        Me.txtrate.Name = "txtrate"
        Me.txtrate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtrate.Size = New System.Drawing.Size(69, ColCurrc)
        Me.txtrate.TabIndex = COLPOSITION
        '
        'lblItSize
        '
        Me.lblItSize.AutoSize = True
        Me.lblItSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblItSize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblItSize.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItSize.ForeColor = System.Drawing.Color.Navy
        Me.lblItSize.Location = New System.Drawing.Point(434, COLCONS)
        Me.lblItSize.Name = "lblItSize"
        Me.lblItSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItSize.Size = New System.Drawing.Size(87, COLCONS)
        Me.lblItSize.TabIndex = 51
        Me.lblItSize.Text = "Composition"
        '
        'lblRateUom
        '
        Me.lblRateUom.AutoSize = True
        Me.lblRateUom.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblRateUom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRateUom.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRateUom.ForeColor = System.Drawing.Color.Navy
        Me.lblRateUom.Location = New System.Drawing.Point(434, 62)
        Me.lblRateUom.Name = "lblRateUom"
        Me.lblRateUom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRateUom.Size = New System.Drawing.Size(72, COLCONS)
        Me.lblRateUom.TabIndex = 55
        Me.lblRateUom.Text = "Rate/UOM"
        '
        'txtcolor
        '
        Me.txtcolor.AcceptsReturn = True
        Me.txtcolor.BackColor = System.Drawing.SystemColors.Window
        Me.txtcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcolor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcolor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcolor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcolor.Location = New System.Drawing.Point(80, 31)
        Me.txtcolor.MaxLength = 50
        Me.txtcolor.Name = "txtcolor"
        Me.txtcolor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcolor.Size = New System.Drawing.Size(113, ColCurrc)
        Me.txtcolor.TabIndex = 5
        '
        'txtItem
        '
        Me.txtItem.AcceptsReturn = True
        Me.txtItem.BackColor = System.Drawing.SystemColors.Info
        Me.txtItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItem.Enabled = False
        Me.txtItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItem.Location = New System.Drawing.Point(258, 9)
        Me.txtItem.MaxLength = 60
        Me.txtItem.Name = "txtItem"
        Me.txtItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItem.Size = New System.Drawing.Size(176, ColCurrc)
        Me.txtItem.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(193, COLCONS)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(48, COLCONS)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Fabric"
        '
        'TxtItCode
        '
        Me.TxtItCode.AcceptsReturn = True
        Me.TxtItCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtItCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtItCode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtItCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtItCode.Location = New System.Drawing.Point(80, 9)
        Me.TxtItCode.MaxLength = ColCurrc
        Me.TxtItCode.Name = "TxtItCode"
        Me.TxtItCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtItCode.Size = New System.Drawing.Size(113, ColCurrc)
        Me.TxtItCode.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(3, COLCONS)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(74, COLCONS)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "Item Code"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CboSource
        '
        Me.CboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSource.Items.AddRange(New Object() {"LS", "LFS", "IS", "IBS", "IFS"})
        Me.CboSource.Location = New System.Drawing.Point(735, 31)
        Me.CboSource.Name = "CboSource"
        Me.CboSource.Size = New System.Drawing.Size(103, COLSOURCE)
        Me.CboSource.TabIndex = 8
        '
        'Label23
        '
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(193, 60)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, COLRATE)
        Me.Label23.TabIndex = 70
        Me.Label23.Text = "Supplier"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(690, 33)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 16)
        Me.Label24.TabIndex = 67
        Me.Label24.Text = "Source"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSupplier
        '
        Me.txtSupplier.AcceptsReturn = True
        Me.txtSupplier.BackColor = System.Drawing.SystemColors.Window
        Me.txtSupplier.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplier.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSupplier.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupplier.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSupplier.Location = New System.Drawing.Point(253, 58)
        Me.txtSupplier.MaxLength = 50
        Me.txtSupplier.Name = "txtSupplier"
        Me.txtSupplier.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSupplier.Size = New System.Drawing.Size(180, ColCurrc)
        Me.txtSupplier.TabIndex = COLGARSIZE
        '
        'lblBorder
        '
        Me.lblBorder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBorder.Location = New System.Drawing.Point(4, 53)
        Me.lblBorder.Name = "lblBorder"
        Me.lblBorder.Size = New System.Drawing.Size(849, 57)
        Me.lblBorder.TabIndex = 134
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.Location = New System.Drawing.Point(248, 37)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label28.TabIndex = 143
        Me.Label28.Text = "*"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(248, COLCONS)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label14.TabIndex = 137
        Me.Label14.Text = "*"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Red
        Me.Label32.Location = New System.Drawing.Point(722, 77)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label32.TabIndex = 139
        Me.Label32.Text = "*"
        '
        'GrpHeader
        '
        Me.GrpHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GrpHeader.Controls.Add(Me.Label7)
        Me.GrpHeader.Controls.Add(Me.dtentrydate)
        Me.GrpHeader.Controls.Add(Me.TxtTotqty)
        Me.GrpHeader.Controls.Add(Me.Label4)
        Me.GrpHeader.Controls.Add(Me.TxtOrderno)
        Me.GrpHeader.Controls.Add(Me.Label27)
        Me.GrpHeader.Controls.Add(Me.txtseason)
        Me.GrpHeader.Controls.Add(Me.Label16)
        Me.GrpHeader.Controls.Add(Me.txtfabric)
        Me.GrpHeader.Controls.Add(Me.Label5)
        Me.GrpHeader.Controls.Add(Me.Label8)
        Me.GrpHeader.Controls.Add(Me.txtGarment)
        Me.GrpHeader.Controls.Add(Me.Label6)
        Me.GrpHeader.Controls.Add(Me.chkRepeat)
        Me.GrpHeader.Controls.Add(Me.TxtRepeatno)
        Me.GrpHeader.Controls.Add(Me.lblRepeat)
        Me.GrpHeader.Controls.Add(Me.txtStyle)
        Me.GrpHeader.Controls.Add(Me.Label2)
        Me.GrpHeader.Controls.Add(Me.Label3)
        Me.GrpHeader.Controls.Add(Me.txtIpono)
        Me.GrpHeader.Controls.Add(Me.lblIpono)
        Me.GrpHeader.Controls.Add(Me.TxtBuyer)
        Me.GrpHeader.Controls.Add(Me.lblBuyer)
        Me.GrpHeader.Controls.Add(Me.Label12)
        Me.GrpHeader.Location = New System.Drawing.Point(4, 4)
        Me.GrpHeader.Name = "GrpHeader"
        Me.GrpHeader.Size = New System.Drawing.Size(983, 57)
        Me.GrpHeader.TabIndex = 0
        Me.GrpHeader.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(42, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "*"
        '
        'dtentrydate
        '
        Me.dtentrydate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtentrydate.Location = New System.Drawing.Point(133, 32)
        Me.dtentrydate.Name = "dtentrydate"
        Me.dtentrydate.Size = New System.Drawing.Size(89, ColCurrc)
        Me.dtentrydate.TabIndex = 3
        '
        'TxtTotqty
        '
        Me.TxtTotqty.AcceptsReturn = True
        Me.TxtTotqty.BackColor = System.Drawing.SystemColors.Info
        Me.TxtTotqty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotqty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTotqty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotqty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTotqty.Location = New System.Drawing.Point(870, 8)
        Me.TxtTotqty.MaxLength = 50
        Me.TxtTotqty.Name = "TxtTotqty"
        Me.TxtTotqty.ReadOnly = True
        Me.TxtTotqty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTotqty.Size = New System.Drawing.Size(102, ColCurrc)
        Me.TxtTotqty.TabIndex = 108
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(794, COLORDERQTY)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(66, COLCONS)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "Total Qty"
        '
        'TxtOrderno
        '
        Me.TxtOrderno.AcceptsReturn = True
        Me.TxtOrderno.BackColor = System.Drawing.SystemColors.Info
        Me.TxtOrderno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOrderno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtOrderno.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOrderno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtOrderno.Location = New System.Drawing.Point(370, 32)
        Me.TxtOrderno.MaxLength = 50
        Me.TxtOrderno.Name = "TxtOrderno"
        Me.TxtOrderno.ReadOnly = True
        Me.TxtOrderno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtOrderno.Size = New System.Drawing.Size(178, ColCurrc)
        Me.TxtOrderno.TabIndex = 44
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Linen
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(106, 36)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(COLSOURCE, COLCONS)
        Me.Label27.TabIndex = 62
        Me.Label27.Text = "Dt"
        '
        'txtseason
        '
        Me.txtseason.AcceptsReturn = True
        Me.txtseason.BackColor = System.Drawing.SystemColors.Info
        Me.txtseason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtseason.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtseason.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtseason.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtseason.Location = New System.Drawing.Point(870, 32)
        Me.txtseason.MaxLength = 50
        Me.txtseason.Name = "txtseason"
        Me.txtseason.ReadOnly = True
        Me.txtseason.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtseason.Size = New System.Drawing.Size(102, ColCurrc)
        Me.txtseason.TabIndex = 59
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(794, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(54, COLCONS)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "Season"
        '
        'txtfabric
        '
        Me.txtfabric.AcceptsReturn = True
        Me.txtfabric.BackColor = System.Drawing.SystemColors.Info
        Me.txtfabric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtfabric.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtfabric.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfabric.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtfabric.Location = New System.Drawing.Point(616, 32)
        Me.txtfabric.MaxLength = 50
        Me.txtfabric.Name = "txtfabric"
        Me.txtfabric.ReadOnly = True
        Me.txtfabric.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtfabric.Size = New System.Drawing.Size(177, ColCurrc)
        Me.txtfabric.TabIndex = 57
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(550, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(48, COLCONS)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Fabric"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(304, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(3, 92)
        Me.Label8.TabIndex = 56
        '
        'txtGarment
        '
        Me.txtGarment.AcceptsReturn = True
        Me.txtGarment.BackColor = System.Drawing.SystemColors.Info
        Me.txtGarment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGarment.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGarment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGarment.Location = New System.Drawing.Point(616, 8)
        Me.txtGarment.MaxLength = 50
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.ReadOnly = True
        Me.txtGarment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGarment.Size = New System.Drawing.Size(177, ColCurrc)
        Me.txtGarment.TabIndex = 53
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(550, COLORDERQTY)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(63, COLCONS)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "Garment"
        '
        'chkRepeat
        '
        Me.chkRepeat.Location = New System.Drawing.Point(224, 6)
        Me.chkRepeat.Name = "chkRepeat"
        Me.chkRepeat.Size = New System.Drawing.Size(16, COLREMARKS)
        Me.chkRepeat.TabIndex = 52
        Me.chkRepeat.Text = "Exact"
        Me.chkRepeat.Visible = False
        '
        'TxtRepeatno
        '
        Me.TxtRepeatno.AcceptsReturn = True
        Me.TxtRepeatno.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRepeatno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRepeatno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRepeatno.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRepeatno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRepeatno.Location = New System.Drawing.Point(228, 32)
        Me.TxtRepeatno.MaxLength = 50
        Me.TxtRepeatno.Name = "TxtRepeatno"
        Me.TxtRepeatno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRepeatno.Size = New System.Drawing.Size(71, ColCurrc)
        Me.TxtRepeatno.TabIndex = 0
        Me.TxtRepeatno.Visible = False
        '
        'lblRepeat
        '
        Me.lblRepeat.AutoSize = True
        Me.lblRepeat.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblRepeat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRepeat.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepeat.ForeColor = System.Drawing.Color.Navy
        Me.lblRepeat.Location = New System.Drawing.Point(237, COLPOSITION)
        Me.lblRepeat.Name = "lblRepeat"
        Me.lblRepeat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRepeat.Size = New System.Drawing.Size(52, COLCONS)
        Me.lblRepeat.TabIndex = 49
        Me.lblRepeat.Text = "Repeat"
        Me.lblRepeat.Visible = False
        '
        'txtStyle
        '
        Me.txtStyle.AcceptsReturn = True
        Me.txtStyle.BackColor = System.Drawing.SystemColors.Info
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStyle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStyle.Location = New System.Drawing.Point(370, 8)
        Me.txtStyle.MaxLength = 50
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.ReadOnly = True
        Me.txtStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStyle.Size = New System.Drawing.Size(178, ColCurrc)
        Me.txtStyle.TabIndex = 46
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(308, COLORDERQTY)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(40, COLCONS)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Style"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(308, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(61, COLCONS)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "OrderNo"
        '
        'txtIpono
        '
        Me.txtIpono.AcceptsReturn = True
        Me.txtIpono.BackColor = System.Drawing.SystemColors.Window
        Me.txtIpono.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIpono.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIpono.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIpono.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIpono.Location = New System.Drawing.Point(55, 32)
        Me.txtIpono.MaxLength = 50
        Me.txtIpono.Name = "txtIpono"
        Me.txtIpono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIpono.Size = New System.Drawing.Size(51, ColCurrc)
        Me.txtIpono.TabIndex = 2
        '
        'lblIpono
        '
        Me.lblIpono.AutoSize = True
        Me.lblIpono.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblIpono.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIpono.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIpono.ForeColor = System.Drawing.Color.Navy
        Me.lblIpono.Location = New System.Drawing.Point(4, 36)
        Me.lblIpono.Name = "lblIpono"
        Me.lblIpono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIpono.Size = New System.Drawing.Size(45, COLCONS)
        Me.lblIpono.TabIndex = 43
        Me.lblIpono.Text = "Ipono"
        '
        'TxtBuyer
        '
        Me.TxtBuyer.AcceptsReturn = True
        Me.TxtBuyer.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBuyer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtBuyer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBuyer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtBuyer.Location = New System.Drawing.Point(55, 8)
        Me.TxtBuyer.MaxLength = 50
        Me.TxtBuyer.Name = "TxtBuyer"
        Me.TxtBuyer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtBuyer.Size = New System.Drawing.Size(161, ColCurrc)
        Me.TxtBuyer.TabIndex = 1
        '
        'lblBuyer
        '
        Me.lblBuyer.AutoSize = True
        Me.lblBuyer.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBuyer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.Navy
        Me.lblBuyer.Location = New System.Drawing.Point(4, COLORDERQTY)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBuyer.Size = New System.Drawing.Size(45, COLCONS)
        Me.lblBuyer.TabIndex = 41
        Me.lblBuyer.Text = "Buyer"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(45, 33)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label12.TabIndex = 111
        Me.Label12.Text = "*"
        '
        'ChkClear
        '
        Me.ChkClear.ForeColor = System.Drawing.Color.Black
        Me.ChkClear.Location = New System.Drawing.Point(866, 243)
        Me.ChkClear.Name = "ChkClear"
        Me.ChkClear.Size = New System.Drawing.Size(106, 53)
        Me.ChkClear.TabIndex = 133
        Me.ChkClear.Text = "After Insert Clear  Selected item"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(993, 42)
        Me.tbrGeneral.TabIndex = 107
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Add New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Modify"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete Records"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Tag = ""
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
        Me.ToolBarButton6.ToolTipText = "Cancel"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Tag = ""
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Exit"
        Me.ToolBarButton8.ToolTipText = "Exit"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = ""
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search"
        Me.ToolBarButton9.Visible = False
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = True
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.Navy
        Me.lblCaption.Location = New System.Drawing.Point(709, 9)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(168, ColCurrc)
        Me.lblCaption.TabIndex = 110
        Me.lblCaption.Text = "Fabric Specification"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblCompany)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.ForeColor = System.Drawing.Color.White
        Me.Panel2.Location = New System.Drawing.Point(-1, 62)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(998, ColCurrc)
        Me.Panel2.TabIndex = 142
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.White
        Me.lblCompany.LinkColor = System.Drawing.Color.White
        Me.lblCompany.Location = New System.Drawing.Point(448, 3)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(304, COLORDERQTY)
        Me.lblCompany.TabIndex = 2
        Me.lblCompany.TabStop = True
        Me.lblCompany.Text = "Company"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(-20, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(190, COLTOTALQTY)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "              Fabric Specification"
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(885, 34)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, COLCONS)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'FrmFabricSpec1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, COLCONS)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(993, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.PanelBorder)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmFabricSpec1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fabric Specification"
        Me.PanelBorder.ResumeLayout(False)
        Me.PanelBorder.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrpMatLoadFrom.ResumeLayout(False)
        Me.GrpMatLoadFrom.PerformLayout()
        Me.GrpOrder.ResumeLayout(False)
        Me.GrpOrder.PerformLayout()
        CType(Me.grdFabricDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCons.ResumeLayout(False)
        Me.GrpCons.PerformLayout()
        Me.GrpSize.ResumeLayout(False)
        Me.GrpSize.PerformLayout()
        Me.GrpItem.ResumeLayout(False)
        Me.GrpItem.PerformLayout()
        Me.GrpHeader.ResumeLayout(False)
        Me.GrpHeader.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
