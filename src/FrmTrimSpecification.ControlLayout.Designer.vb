Partial Class FrmTrimSpecification
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTrimSpecification))
        Me.PanelBorder = New System.Windows.Forms.Panel()
        Me.PanelConsCalc = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBoxTotalQty1 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBoxTotalQty = New System.Windows.Forms.TextBox()
        Me.ButtonCloseCons = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TextBoxCalculatedCons = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBoxEstQty = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBoxQtyPerCtn = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ChkInsert = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoOrderwise = New System.Windows.Forms.RadioButton()
        Me.rdoStylewise = New System.Windows.Forms.RadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtUOMQTY = New System.Windows.Forms.TextBox()
        Me.GrpMatLoadFrom = New System.Windows.Forms.GroupBox()
        Me.RadioButtonBasicTrimTemplate = New System.Windows.Forms.RadioButton()
        Me.RdoMaster = New System.Windows.Forms.RadioButton()
        Me.txtSampleNo = New System.Windows.Forms.TextBox()
        Me.txtCostNo = New System.Windows.Forms.TextBox()
        Me.RdoSample = New System.Windows.Forms.RadioButton()
        Me.RdoCost = New System.Windows.Forms.RadioButton()
        Me.GrpOrder = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ChkSameSize = New System.Windows.Forms.CheckBox()
        Me.ChkSameColor = New System.Windows.Forms.CheckBox()
        Me.chkVaries = New System.Windows.Forms.CheckBox()
        Me.RdoGColSize = New System.Windows.Forms.RadioButton()
        Me.RdoGColor = New System.Windows.Forms.RadioButton()
        Me.RdoGSize = New System.Windows.Forms.RadioButton()
        Me.RdoNoOpt = New System.Windows.Forms.RadioButton()
        Me.BtnInsert = New System.Windows.Forms.Button()
        Me.grdTrimDetails = New AxFPSpread.AxvaSpread()
        Me.GrpCons = New System.Windows.Forms.GroupBox()
        Me.LabelUOMQty = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LabelConsUom = New System.Windows.Forms.Label()
        Me.TextBoxConsUom = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LstOrderNo = New System.Windows.Forms.CheckedListBox()
        Me.lblorderno = New System.Windows.Forms.Label()
        Me.LstSize = New System.Windows.Forms.CheckedListBox()
        Me.LstDesign = New System.Windows.Forms.CheckedListBox()
        Me.txtAllow = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCons = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblSize = New System.Windows.Forms.Label()
        Me.lblDesign = New System.Windows.Forms.Label()
        Me.GrpItem = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBoxTrimCategory = New System.Windows.Forms.TextBox()
        Me.LabelTrimCategory = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.lblcurrency = New System.Windows.Forms.Label()
        Me.txtstylies = New System.Windows.Forms.TextBox()
        Me.lblstylish = New System.Windows.Forms.Label()
        Me.txtUOMRate = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbsuppliedby = New System.Windows.Forms.ComboBox()
        Me.txtcurrency = New System.Windows.Forms.TextBox()
        Me.lblcolor = New System.Windows.Forms.Label()
        Me.txtItStyle = New System.Windows.Forms.TextBox()
        Me.DtReqDt = New System.Windows.Forms.DateTimePicker()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblItColor = New System.Windows.Forms.Label()
        Me.TxtItSize = New System.Windows.Forms.TextBox()
        Me.txtrate = New System.Windows.Forms.TextBox()
        Me.lblItSize = New System.Windows.Forms.Label()
        Me.lblRateUom = New System.Windows.Forms.Label()
        Me.TxtItColor = New System.Windows.Forms.TextBox()
        Me.txtItem = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtItCode = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CboSource = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtSupplier = New System.Windows.Forms.TextBox()
        Me.lblBorder = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GrpHeader = New System.Windows.Forms.GroupBox()
        Me.TextBoxDepartment = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblIpono = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtentrydate = New System.Windows.Forms.DateTimePicker()
        Me.TxtTotqty = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtOrderno = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtseason = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtfabric = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtGarment = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkRepeat = New System.Windows.Forms.CheckBox()
        Me.TxtRepeatno = New System.Windows.Forms.TextBox()
        Me.lblRepeat = New System.Windows.Forms.Label()
        Me.txtStyle = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtIpono = New System.Windows.Forms.TextBox()
        Me.TxtBuyer = New System.Windows.Forms.TextBox()
        Me.lblBuyer = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GrpSize = New System.Windows.Forms.GroupBox()
        Me.lblMinus = New System.Windows.Forms.Label()
        Me.btnSizeSub = New System.Windows.Forms.Button()
        Me.ChkClear = New System.Windows.Forms.CheckBox()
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
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.LinkLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LabelTrackChanges = New System.Windows.Forms.Label()
        Me.PanelBorder.SuspendLayout
        Me.PanelConsCalc.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.GrpMatLoadFrom.SuspendLayout
        Me.GrpOrder.SuspendLayout
        CType(Me.grdTrimDetails,System.ComponentModel.ISupportInitialize).BeginInit
        Me.GrpCons.SuspendLayout
        Me.GrpItem.SuspendLayout
        Me.GrpHeader.SuspendLayout
        Me.GrpSize.SuspendLayout
        Me.Panel2.SuspendLayout
        Me.SuspendLayout
        '
        'PanelBorder
        '
        Me.PanelBorder.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.PanelBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBorder.Controls.Add(Me.PanelConsCalc)
        Me.PanelBorder.Controls.Add(Me.Label18)
        Me.PanelBorder.Controls.Add(Me.ChkInsert)
        Me.PanelBorder.Controls.Add(Me.GroupBox1)
        Me.PanelBorder.Controls.Add(Me.Label15)
        Me.PanelBorder.Controls.Add(Me.txtUOMQTY)
        Me.PanelBorder.Controls.Add(Me.GrpMatLoadFrom)
        Me.PanelBorder.Controls.Add(Me.GrpOrder)
        Me.PanelBorder.Controls.Add(Me.BtnInsert)
        Me.PanelBorder.Controls.Add(Me.grdTrimDetails)
        Me.PanelBorder.Controls.Add(Me.GrpCons)
        Me.PanelBorder.Controls.Add(Me.GrpItem)
        Me.PanelBorder.Controls.Add(Me.GrpHeader)
        Me.PanelBorder.Controls.Add(Me.GrpSize)
        Me.PanelBorder.Controls.Add(Me.ChkClear)
        Me.PanelBorder.Location = New System.Drawing.Point(0, 69)
        Me.PanelBorder.Name = "PanelBorder"
        Me.PanelBorder.Size = New System.Drawing.Size(1002, 546)
        Me.PanelBorder.TabIndex = 0
        '
        'PanelConsCalc
        '
        Me.PanelConsCalc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelConsCalc.Controls.Add(Me.Label33)
        Me.PanelConsCalc.Controls.Add(Me.Label32)
        Me.PanelConsCalc.Controls.Add(Me.TextBoxTotalQty1)
        Me.PanelConsCalc.Controls.Add(Me.Label30)
        Me.PanelConsCalc.Controls.Add(Me.Label29)
        Me.PanelConsCalc.Controls.Add(Me.Label28)
        Me.PanelConsCalc.Controls.Add(Me.TextBoxTotalQty)
        Me.PanelConsCalc.Controls.Add(Me.ButtonCloseCons)
        Me.PanelConsCalc.Controls.Add(Me.TextBoxCalculatedCons)
        Me.PanelConsCalc.Controls.Add(Me.Label44)
        Me.PanelConsCalc.Controls.Add(Me.TextBoxEstQty)
        Me.PanelConsCalc.Controls.Add(Me.Label43)
        Me.PanelConsCalc.Controls.Add(Me.TextBoxQtyPerCtn)
        Me.PanelConsCalc.Controls.Add(Me.Label42)
        Me.PanelConsCalc.Controls.Add(Me.Label38)
        Me.PanelConsCalc.Controls.Add(Me.Label37)
        Me.PanelConsCalc.Location = New System.Drawing.Point(320, 253)
        Me.PanelConsCalc.Name = "PanelConsCalc"
        Me.PanelConsCalc.Size = New System.Drawing.Size(412, 115)
        Me.PanelConsCalc.TabIndex = 145
        Me.PanelConsCalc.Visible = false
        '
        'Label33
        '
        Me.Label33.AutoSize = true
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label33.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(332, 61)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(16, COLCONS)
        Me.Label33.TabIndex = 183
        Me.Label33.Text = "="
        '
        'Label32
        '
        Me.Label32.AutoSize = true
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label32.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(258, 61)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label32.TabIndex = 182
        Me.Label32.Text = "/"
        '
        'TextBoxTotalQty1
        '
        Me.TextBoxTotalQty1.AcceptsReturn = true
        Me.TextBoxTotalQty1.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxTotalQty1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTotalQty1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBoxTotalQty1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBoxTotalQty1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxTotalQty1.Location = New System.Drawing.Point(273, 57)
        Me.TextBoxTotalQty1.MaxLength = 30
        Me.TextBoxTotalQty1.Name = "TextBoxTotalQty1"
        Me.TextBoxTotalQty1.ReadOnly = true
        Me.TextBoxTotalQty1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxTotalQty1.Size = New System.Drawing.Size(55, COLAMOUNT)
        Me.TextBoxTotalQty1.TabIndex = 4
        Me.TextBoxTotalQty1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = true
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(271, 40)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(59, COLCONS)
        Me.Label30.TabIndex = 181
        Me.Label30.Text = "Total Qty"
        '
        'Label29
        '
        Me.Label29.AutoSize = true
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(175, 61)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(16, COLCONS)
        Me.Label29.TabIndex = 179
        Me.Label29.Text = "="
        '
        'Label28
        '
        Me.Label28.AutoSize = true
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label28.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(68, 61)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label28.TabIndex = 178
        Me.Label28.Text = "/"
        '
        'TextBoxTotalQty
        '
        Me.TextBoxTotalQty.AcceptsReturn = true
        Me.TextBoxTotalQty.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxTotalQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTotalQty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBoxTotalQty.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBoxTotalQty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxTotalQty.Location = New System.Drawing.Point(7, 57)
        Me.TextBoxTotalQty.MaxLength = 30
        Me.TextBoxTotalQty.Name = "TextBoxTotalQty"
        Me.TextBoxTotalQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxTotalQty.Size = New System.Drawing.Size(55, COLAMOUNT)
        Me.TextBoxTotalQty.TabIndex = 1
        Me.TextBoxTotalQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonCloseCons
        '
        Me.ButtonCloseCons.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ButtonCloseCons.ImageList = Me.ImageList1
        Me.ButtonCloseCons.Location = New System.Drawing.Point(294, 86)
        Me.ButtonCloseCons.Name = "ButtonCloseCons"
        Me.ButtonCloseCons.Size = New System.Drawing.Size(113, ColSupplier)
        Me.ButtonCloseCons.TabIndex = 6
        Me.ButtonCloseCons.Text = "Close"
        Me.ButtonCloseCons.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        '
        'TextBoxCalculatedCons
        '
        Me.TextBoxCalculatedCons.AcceptsReturn = true
        Me.TextBoxCalculatedCons.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxCalculatedCons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCalculatedCons.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBoxCalculatedCons.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBoxCalculatedCons.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxCalculatedCons.Location = New System.Drawing.Point(350, 57)
        Me.TextBoxCalculatedCons.MaxLength = 30
        Me.TextBoxCalculatedCons.Name = "TextBoxCalculatedCons"
        Me.TextBoxCalculatedCons.ReadOnly = true
        Me.TextBoxCalculatedCons.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxCalculatedCons.Size = New System.Drawing.Size(56, COLAMOUNT)
        Me.TextBoxCalculatedCons.TabIndex = 5
        Me.TextBoxCalculatedCons.TabStop = false
        Me.TextBoxCalculatedCons.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label44.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(354, 40)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(52, COLUOM)
        Me.Label44.TabIndex = 176
        Me.Label44.Text = " Cons."
        '
        'TextBoxEstQty
        '
        Me.TextBoxEstQty.AcceptsReturn = true
        Me.TextBoxEstQty.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxEstQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxEstQty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBoxEstQty.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBoxEstQty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxEstQty.Location = New System.Drawing.Point(197, 57)
        Me.TextBoxEstQty.MaxLength = 30
        Me.TextBoxEstQty.Name = "TextBoxEstQty"
        Me.TextBoxEstQty.ReadOnly = true
        Me.TextBoxEstQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxEstQty.Size = New System.Drawing.Size(58, COLAMOUNT)
        Me.TextBoxEstQty.TabIndex = 3
        Me.TextBoxEstQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = true
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label43.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(202, 40)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(48, COLCONS)
        Me.Label43.TabIndex = 172
        Me.Label43.Text = "Est.Qty"
        '
        'TextBoxQtyPerCtn
        '
        Me.TextBoxQtyPerCtn.AcceptsReturn = true
        Me.TextBoxQtyPerCtn.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxQtyPerCtn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxQtyPerCtn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBoxQtyPerCtn.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBoxQtyPerCtn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxQtyPerCtn.Location = New System.Drawing.Point(88, 57)
        Me.TextBoxQtyPerCtn.MaxLength = 30
        Me.TextBoxQtyPerCtn.Name = "TextBoxQtyPerCtn"
        Me.TextBoxQtyPerCtn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxQtyPerCtn.Size = New System.Drawing.Size(81, COLAMOUNT)
        Me.TextBoxQtyPerCtn.TabIndex = 2
        Me.TextBoxQtyPerCtn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = true
        Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label42.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(69, 40)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(125, COLCONS)
        Me.Label42.TabIndex = 167
        Me.Label42.Text = "Qty Per Ctn/PolyBag"
        '
        'Label38
        '
        Me.Label38.AutoSize = true
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label38.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(5, 40)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(59, COLCONS)
        Me.Label38.TabIndex = 159
        Me.Label38.Text = "Total Qty"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label37.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(-1, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(412, ColSuppliedby)
        Me.Label37.TabIndex = 158
        Me.Label37.Text = "Consumption Calculation Window"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(99, 300)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label18.TabIndex = 142
        Me.Label18.Text = "*"
        '
        'ChkInsert
        '
        Me.ChkInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkInsert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ChkInsert.ForeColor = System.Drawing.Color.Black
        Me.ChkInsert.Location = New System.Drawing.Point(864, 236)
        Me.ChkInsert.Name = "ChkInsert"
        Me.ChkInsert.Size = New System.Drawing.Size(130, 16)
        Me.ChkInsert.TabIndex = 141
        Me.ChkInsert.Tag = "Insert Active Row"
        Me.ChkInsert.Text = "Insert between Row"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.GroupBox1.Controls.Add(Me.rdoOrderwise)
        Me.GroupBox1.Controls.Add(Me.rdoStylewise)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 133)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(130, 49)
        Me.GroupBox1.TabIndex = 137
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Material Based on"
        '
        'rdoOrderwise
        '
        Me.rdoOrderwise.AutoSize = true
        Me.rdoOrderwise.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.rdoOrderwise.ForeColor = System.Drawing.Color.Navy
        Me.rdoOrderwise.Location = New System.Drawing.Point(8, COLCONS)
        Me.rdoOrderwise.Name = "rdoOrderwise"
        Me.rdoOrderwise.Size = New System.Drawing.Size(72, COLUOM)
        Me.rdoOrderwise.TabIndex = COLCONSUOM
        Me.rdoOrderwise.Text = "Orderwise"
        Me.rdoOrderwise.UseVisualStyleBackColor = false
        '
        'rdoStylewise
        '
        Me.rdoStylewise.AutoSize = true
        Me.rdoStylewise.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.rdoStylewise.Checked = true
        Me.rdoStylewise.ForeColor = System.Drawing.Color.Navy
        Me.rdoStylewise.Location = New System.Drawing.Point(8, 30)
        Me.rdoStylewise.Name = "rdoStylewise"
        Me.rdoStylewise.Size = New System.Drawing.Size(69, COLUOM)
        Me.rdoStylewise.TabIndex = COLCONS
        Me.rdoStylewise.TabStop = true
        Me.rdoStylewise.Text = "Stylewise"
        Me.rdoStylewise.UseVisualStyleBackColor = false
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
        'txtUOMQTY
        '
        Me.txtUOMQTY.AcceptsReturn = true
        Me.txtUOMQTY.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.txtUOMQTY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUOMQTY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUOMQTY.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtUOMQTY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUOMQTY.Location = New System.Drawing.Point(411, 257)
        Me.txtUOMQTY.MaxLength = COLREMARKS
        Me.txtUOMQTY.Name = "txtUOMQTY"
        Me.txtUOMQTY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUOMQTY.Size = New System.Drawing.Size(80, COLAMOUNT)
        Me.txtUOMQTY.TabIndex = COLCONS
        '
        'GrpMatLoadFrom
        '
        Me.GrpMatLoadFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.GrpMatLoadFrom.Controls.Add(Me.RadioButtonBasicTrimTemplate)
        Me.GrpMatLoadFrom.Controls.Add(Me.RdoMaster)
        Me.GrpMatLoadFrom.Controls.Add(Me.txtSampleNo)
        Me.GrpMatLoadFrom.Controls.Add(Me.txtCostNo)
        Me.GrpMatLoadFrom.Controls.Add(Me.RdoSample)
        Me.GrpMatLoadFrom.Controls.Add(Me.RdoCost)
        Me.GrpMatLoadFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrpMatLoadFrom.Location = New System.Drawing.Point(3, 58)
        Me.GrpMatLoadFrom.Name = "GrpMatLoadFrom"
        Me.GrpMatLoadFrom.Size = New System.Drawing.Size(130, 72)
        Me.GrpMatLoadFrom.TabIndex = 139
        Me.GrpMatLoadFrom.TabStop = false
        Me.GrpMatLoadFrom.Text = "Material Load From"
        '
        'RadioButtonBasicTrimTemplate
        '
        Me.RadioButtonBasicTrimTemplate.AutoSize = true
        Me.RadioButtonBasicTrimTemplate.Checked = true
        Me.RadioButtonBasicTrimTemplate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RadioButtonBasicTrimTemplate.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonBasicTrimTemplate.Location = New System.Drawing.Point(5, 55)
        Me.RadioButtonBasicTrimTemplate.Name = "RadioButtonBasicTrimTemplate"
        Me.RadioButtonBasicTrimTemplate.Size = New System.Drawing.Size(98, COLUOM)
        Me.RadioButtonBasicTrimTemplate.TabIndex = 139
        Me.RadioButtonBasicTrimTemplate.TabStop = true
        Me.RadioButtonBasicTrimTemplate.Text = "Basic Template"
        Me.RadioButtonBasicTrimTemplate.Visible = false
        '
        'RdoMaster
        '
        Me.RdoMaster.AutoSize = true
        Me.RdoMaster.Checked = true
        Me.RdoMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RdoMaster.ForeColor = System.Drawing.Color.Navy
        Me.RdoMaster.Location = New System.Drawing.Point(5, 33)
        Me.RdoMaster.Name = "RdoMaster"
        Me.RdoMaster.Size = New System.Drawing.Size(57, COLUOM)
        Me.RdoMaster.TabIndex = 136
        Me.RdoMaster.TabStop = true
        Me.RdoMaster.Text = "Master"
        '
        'txtSampleNo
        '
        Me.txtSampleNo.AcceptsReturn = true
        Me.txtSampleNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSampleNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSampleNo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtSampleNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSampleNo.Location = New System.Drawing.Point(72, 35)
        Me.txtSampleNo.MaxLength = 50
        Me.txtSampleNo.Name = "txtSampleNo"
        Me.txtSampleNo.ReadOnly = true
        Me.txtSampleNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSampleNo.Size = New System.Drawing.Size(50, COLAMOUNT)
        Me.txtSampleNo.TabIndex = 138
        Me.txtSampleNo.Visible = false
        '
        'txtCostNo
        '
        Me.txtCostNo.AcceptsReturn = true
        Me.txtCostNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCostNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCostNo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCostNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCostNo.Location = New System.Drawing.Point(72, COLALLOW)
        Me.txtCostNo.MaxLength = 50
        Me.txtCostNo.Name = "txtCostNo"
        Me.txtCostNo.ReadOnly = true
        Me.txtCostNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCostNo.Size = New System.Drawing.Size(50, COLAMOUNT)
        Me.txtCostNo.TabIndex = 137
        '
        'RdoSample
        '
        Me.RdoSample.AutoSize = true
        Me.RdoSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RdoSample.ForeColor = System.Drawing.Color.Navy
        Me.RdoSample.Location = New System.Drawing.Point(5, 35)
        Me.RdoSample.Name = "RdoSample"
        Me.RdoSample.Size = New System.Drawing.Size(60, COLUOM)
        Me.RdoSample.TabIndex = 135
        Me.RdoSample.Text = "Sample"
        Me.RdoSample.Visible = false
        '
        'RdoCost
        '
        Me.RdoCost.AutoSize = true
        Me.RdoCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RdoCost.ForeColor = System.Drawing.Color.Navy
        Me.RdoCost.Location = New System.Drawing.Point(5, COLORDERQTY)
        Me.RdoCost.Name = "RdoCost"
        Me.RdoCost.Size = New System.Drawing.Size(60, COLUOM)
        Me.RdoCost.TabIndex = 134
        Me.RdoCost.Text = "Costing"
        '
        'GrpOrder
        '
        Me.GrpOrder.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.GrpOrder.Controls.Add(Me.Label26)
        Me.GrpOrder.Controls.Add(Me.ChkSameSize)
        Me.GrpOrder.Controls.Add(Me.ChkSameColor)
        Me.GrpOrder.Controls.Add(Me.chkVaries)
        Me.GrpOrder.Controls.Add(Me.RdoGColSize)
        Me.GrpOrder.Controls.Add(Me.RdoGColor)
        Me.GrpOrder.Controls.Add(Me.RdoGSize)
        Me.GrpOrder.Controls.Add(Me.RdoNoOpt)
        Me.GrpOrder.Location = New System.Drawing.Point(503, 174)
        Me.GrpOrder.Name = "GrpOrder"
        Me.GrpOrder.Size = New System.Drawing.Size(356, 112)
        Me.GrpOrder.TabIndex = 3
        Me.GrpOrder.TabStop = false
        Me.GrpOrder.Text = "Item Seperated by"
        '
        'Label26
        '
        Me.Label26.AutoSize = true
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Red
        Me.Label26.Location = New System.Drawing.Point(101, 3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label26.TabIndex = 139
        Me.Label26.Text = "*"
        '
        'ChkSameSize
        '
        Me.ChkSameSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ChkSameSize.ForeColor = System.Drawing.Color.Black
        Me.ChkSameSize.Location = New System.Drawing.Point(201, 65)
        Me.ChkSameSize.Name = "ChkSameSize"
        Me.ChkSameSize.Size = New System.Drawing.Size(151, COLRATEUOM)
        Me.ChkSameSize.TabIndex = COLREMARKS
        Me.ChkSameSize.Text = "It Size=Garment Size"
        '
        'ChkSameColor
        '
        Me.ChkSameColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ChkSameColor.ForeColor = System.Drawing.Color.Black
        Me.ChkSameColor.Location = New System.Drawing.Point(201, 88)
        Me.ChkSameColor.Name = "ChkSameColor"
        Me.ChkSameColor.Size = New System.Drawing.Size(151, COLALLOW)
        Me.ChkSameColor.TabIndex = ColSupplier
        Me.ChkSameColor.Text = "IT Color=Garment Color"
        '
        'chkVaries
        '
        Me.chkVaries.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkVaries.ForeColor = System.Drawing.Color.Black
        Me.chkVaries.Location = New System.Drawing.Point(201, COLGARSIZE)
        Me.chkVaries.Name = "chkVaries"
        Me.chkVaries.Size = New System.Drawing.Size(122, 62)
        Me.chkVaries.TabIndex = ColSuppliedby
        Me.chkVaries.Text = "Varies For Specific Combination"
        '
        'RdoGColSize
        '
        Me.RdoGColSize.ForeColor = System.Drawing.Color.Black
        Me.RdoGColSize.Location = New System.Drawing.Point(6, 82)
        Me.RdoGColSize.Name = "RdoGColSize"
        Me.RdoGColSize.Size = New System.Drawing.Size(192, 16)
        Me.RdoGColSize.TabIndex = COLSOURCE
        Me.RdoGColSize.Text = "Order Garment Colors and Sizes "
        '
        'RdoGColor
        '
        Me.RdoGColor.ForeColor = System.Drawing.Color.Black
        Me.RdoGColor.Location = New System.Drawing.Point(6, 38)
        Me.RdoGColor.Name = "RdoGColor"
        Me.RdoGColor.Size = New System.Drawing.Size(144, 16)
        Me.RdoGColor.TabIndex = COLAMOUNT
        Me.RdoGColor.Text = "Order Garment Colors"
        '
        'RdoGSize
        '
        Me.RdoGSize.ForeColor = System.Drawing.Color.Black
        Me.RdoGSize.Location = New System.Drawing.Point(6, 60)
        Me.RdoGSize.Name = "RdoGSize"
        Me.RdoGSize.Size = New System.Drawing.Size(136, 16)
        Me.RdoGSize.TabIndex = ColCurrc
        Me.RdoGSize.Text = "Order Garment Sizes"
        '
        'RdoNoOpt
        '
        Me.RdoNoOpt.ForeColor = System.Drawing.Color.Black
        Me.RdoNoOpt.Location = New System.Drawing.Point(6, 16)
        Me.RdoNoOpt.Name = "RdoNoOpt"
        Me.RdoNoOpt.Size = New System.Drawing.Size(96, 16)
        Me.RdoNoOpt.TabIndex = COLRATEUOM
        Me.RdoNoOpt.Text = "No Options"
        '
        'BtnInsert
        '
        Me.BtnInsert.Font = New System.Drawing.Font("Verdana", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BtnInsert.ImageList = Me.ImageList1
        Me.BtnInsert.Location = New System.Drawing.Point(864, 181)
        Me.BtnInsert.Name = "BtnInsert"
        Me.BtnInsert.Size = New System.Drawing.Size(119, COLREMARKS)
        Me.BtnInsert.TabIndex = COLREMARKS
        Me.BtnInsert.Text = "Insert"
        Me.BtnInsert.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'grdTrimDetails
        '
        Me.grdTrimDetails.Location = New System.Drawing.Point(6, 292)
        Me.grdTrimDetails.Name = "grdTrimDetails"
        Me.grdTrimDetails.OcxState = CType(resources.GetObject("grdTrimDetails.OcxState"),System.Windows.Forms.AxHost.State)
        Me.grdTrimDetails.Size = New System.Drawing.Size(988, 245)
        Me.grdTrimDetails.TabIndex = COLREQDT
        '
        'GrpCons
        '
        Me.GrpCons.Controls.Add(Me.Label35)
        Me.GrpCons.Controls.Add(Me.LabelUOMQty)
        Me.GrpCons.Controls.Add(Me.TextBoxTrimCategory)
        Me.GrpCons.Controls.Add(Me.Label13)
        Me.GrpCons.Controls.Add(Me.LabelTrimCategory)
        Me.GrpCons.Controls.Add(Me.LabelConsUom)
        Me.GrpCons.Controls.Add(Me.TextBoxConsUom)
        Me.GrpCons.Controls.Add(Me.Label17)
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
        Me.GrpCons.Controls.Add(Me.lblSize)
        Me.GrpCons.Controls.Add(Me.lblDesign)
        Me.GrpCons.Location = New System.Drawing.Point(4, 173)
        Me.GrpCons.Name = "GrpCons"
        Me.GrpCons.Size = New System.Drawing.Size(493, 113)
        Me.GrpCons.TabIndex = 2
        Me.GrpCons.TabStop = false
        '
        'LabelUOMQty
        '
        Me.LabelUOMQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.LabelUOMQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelUOMQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelUOMQty.ForeColor = System.Drawing.Color.White
        Me.LabelUOMQty.Location = New System.Drawing.Point(407, 65)
        Me.LabelUOMQty.Name = "LabelUOMQty"
        Me.LabelUOMQty.Size = New System.Drawing.Size(80, COLAMOUNT)
        Me.LabelUOMQty.TabIndex = 143
        Me.LabelUOMQty.Text = "UOM/Qty"
        Me.LabelUOMQty.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(319, 68)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "*"
        '
        'LabelConsUom
        '
        Me.LabelConsUom.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.LabelConsUom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelConsUom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelConsUom.ForeColor = System.Drawing.Color.White
        Me.LabelConsUom.Location = New System.Drawing.Point(316, 65)
        Me.LabelConsUom.Name = "LabelConsUom"
        Me.LabelConsUom.Size = New System.Drawing.Size(94, COLAMOUNT)
        Me.LabelConsUom.TabIndex = 141
        Me.LabelConsUom.Text = "UOM/Cons "
        Me.LabelConsUom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBoxConsUom
        '
        Me.TextBoxConsUom.AcceptsReturn = true
        Me.TextBoxConsUom.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.TextBoxConsUom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxConsUom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBoxConsUom.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBoxConsUom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxConsUom.Location = New System.Drawing.Point(316, 84)
        Me.TextBoxConsUom.MaxLength = COLREMARKS
        Me.TextBoxConsUom.Name = "TextBoxConsUom"
        Me.TextBoxConsUom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxConsUom.Size = New System.Drawing.Size(94, COLAMOUNT)
        Me.TextBoxConsUom.TabIndex = 139
        '
        'Label17
        '
        Me.Label17.AutoSize = true
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(317, COLCONS)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label17.TabIndex = 138
        Me.Label17.Text = "*"
        '
        'LstOrderNo
        '
        Me.LstOrderNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.LstOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstOrderNo.Enabled = false
        Me.LstOrderNo.Location = New System.Drawing.Point(2, Colspno)
        Me.LstOrderNo.Name = "LstOrderNo"
        Me.LstOrderNo.Size = New System.Drawing.Size(121, 77)
        Me.LstOrderNo.TabIndex = 71
        '
        'lblorderno
        '
        Me.lblorderno.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.lblorderno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblorderno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblorderno.ForeColor = System.Drawing.Color.White
        Me.lblorderno.Location = New System.Drawing.Point(2, 9)
        Me.lblorderno.Name = "lblorderno"
        Me.lblorderno.Size = New System.Drawing.Size(121, COLAMOUNT)
        Me.lblorderno.TabIndex = 70
        Me.lblorderno.Text = "OrderNo"
        Me.lblorderno.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LstSize
        '
        Me.LstSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.LstSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstSize.Enabled = false
        Me.LstSize.Location = New System.Drawing.Point(241, Colspno)
        Me.LstSize.Name = "LstSize"
        Me.LstSize.Size = New System.Drawing.Size(76, 77)
        Me.LstSize.TabIndex = 69
        '
        'LstDesign
        '
        Me.LstDesign.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.LstDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstDesign.Enabled = false
        Me.LstDesign.Location = New System.Drawing.Point(120, Colspno)
        Me.LstDesign.Name = "LstDesign"
        Me.LstDesign.Size = New System.Drawing.Size(122, 77)
        Me.LstDesign.TabIndex = 68
        '
        'txtAllow
        '
        Me.txtAllow.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.txtAllow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAllow.ForeColor = System.Drawing.Color.Blue
        Me.txtAllow.Location = New System.Drawing.Point(407, 46)
        Me.txtAllow.Name = "txtAllow"
        Me.txtAllow.Size = New System.Drawing.Size(80, COLAMOUNT)
        Me.txtAllow.TabIndex = COLRATE
        Me.txtAllow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(407, Colspno)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, COLRATEUOM)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "%"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(407, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, COLAMOUNT)
        Me.Label22.TabIndex = 65
        Me.Label22.Text = "Allowance."
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCons
        '
        Me.txtCons.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.txtCons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCons.ForeColor = System.Drawing.Color.Blue
        Me.txtCons.Location = New System.Drawing.Point(316, 46)
        Me.txtCons.Name = "txtCons"
        Me.txtCons.Size = New System.Drawing.Size(94, COLAMOUNT)
        Me.txtCons.TabIndex = COLUOM
        Me.txtCons.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(316, Colspno)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(94, COLRATEUOM)
        Me.Label20.TabIndex = 63
        Me.Label20.Text = "(F2 Cons Calc)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(316, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(94, COLAMOUNT)
        Me.Label19.TabIndex = 62
        Me.Label19.Text = "Cons./Pcs"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSize
        '
        Me.lblSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.lblSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSize.ForeColor = System.Drawing.Color.White
        Me.lblSize.Location = New System.Drawing.Point(241, 9)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(76, COLAMOUNT)
        Me.lblSize.TabIndex = 60
        Me.lblSize.Text = "Size"
        Me.lblSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesign
        '
        Me.lblDesign.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.lblDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDesign.ForeColor = System.Drawing.Color.White
        Me.lblDesign.Location = New System.Drawing.Point(120, 9)
        Me.lblDesign.Name = "lblDesign"
        Me.lblDesign.Size = New System.Drawing.Size(122, COLAMOUNT)
        Me.lblDesign.TabIndex = 0
        Me.lblDesign.Text = "Designs"
        Me.lblDesign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpItem
        '
        Me.GrpItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.GrpItem.Controls.Add(Me.Label14)
        Me.GrpItem.Controls.Add(Me.Label1)
        Me.GrpItem.Controls.Add(Me.txtRemarks)
        Me.GrpItem.Controls.Add(Me.lblcurrency)
        Me.GrpItem.Controls.Add(Me.txtstylies)
        Me.GrpItem.Controls.Add(Me.lblstylish)
        Me.GrpItem.Controls.Add(Me.txtUOMRate)
        Me.GrpItem.Controls.Add(Me.Label25)
        Me.GrpItem.Controls.Add(Me.cmbsuppliedby)
        Me.GrpItem.Controls.Add(Me.txtcurrency)
        Me.GrpItem.Controls.Add(Me.lblcolor)
        Me.GrpItem.Controls.Add(Me.txtItStyle)
        Me.GrpItem.Controls.Add(Me.DtReqDt)
        Me.GrpItem.Controls.Add(Me.Label31)
        Me.GrpItem.Controls.Add(Me.lblItColor)
        Me.GrpItem.Controls.Add(Me.TxtItSize)
        Me.GrpItem.Controls.Add(Me.txtrate)
        Me.GrpItem.Controls.Add(Me.lblItSize)
        Me.GrpItem.Controls.Add(Me.lblRateUom)
        Me.GrpItem.Controls.Add(Me.TxtItColor)
        Me.GrpItem.Controls.Add(Me.txtItem)
        Me.GrpItem.Controls.Add(Me.Label9)
        Me.GrpItem.Controls.Add(Me.TxtItCode)
        Me.GrpItem.Controls.Add(Me.Label10)
        Me.GrpItem.Controls.Add(Me.CboSource)
        Me.GrpItem.Controls.Add(Me.Label23)
        Me.GrpItem.Controls.Add(Me.Label24)
        Me.GrpItem.Controls.Add(Me.txtSupplier)
        Me.GrpItem.Controls.Add(Me.lblBorder)
        Me.GrpItem.Controls.Add(Me.Label12)
        Me.GrpItem.Location = New System.Drawing.Point(134, 60)
        Me.GrpItem.Name = "GrpItem"
        Me.GrpItem.Size = New System.Drawing.Size(860, 107)
        Me.GrpItem.TabIndex = 1
        Me.GrpItem.TabStop = false
        '
        'Label35
        '
        Me.Label35.AutoSize = true
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Red
        Me.Label35.Location = New System.Drawing.Point(45, 66)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label35.TabIndex = 141
        Me.Label35.Text = "*"
        Me.Label35.Visible = false
        '
        'TextBoxTrimCategory
        '
        Me.TextBoxTrimCategory.AcceptsReturn = true
        Me.TextBoxTrimCategory.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxTrimCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTrimCategory.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBoxTrimCategory.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBoxTrimCategory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxTrimCategory.Location = New System.Drawing.Point(70, 67)
        Me.TextBoxTrimCategory.MaxLength = COLAMOUNT
        Me.TextBoxTrimCategory.Name = "TextBoxTrimCategory"
        Me.TextBoxTrimCategory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxTrimCategory.Size = New System.Drawing.Size(51, COLAMOUNT)
        Me.TextBoxTrimCategory.TabIndex = 138
        Me.TextBoxTrimCategory.Visible = false
        '
        'LabelTrimCategory
        '
        Me.LabelTrimCategory.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.LabelTrimCategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelTrimCategory.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelTrimCategory.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrimCategory.Location = New System.Drawing.Point(7, 66)
        Me.LabelTrimCategory.Name = "LabelTrimCategory"
        Me.LabelTrimCategory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTrimCategory.Size = New System.Drawing.Size(68, Colspno)
        Me.LabelTrimCategory.TabIndex = 139
        Me.LabelTrimCategory.Text = "Trim Category"
        Me.LabelTrimCategory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelTrimCategory.Visible = false
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(264, ColSuppliedby)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(38, COLCONS)
        Me.Label14.TabIndex = 137
        Me.Label14.Text = "Desc"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(434, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(64, COLCONS)
        Me.Label1.TabIndex = 136
        Me.Label1.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.AcceptsReturn = true
        Me.txtRemarks.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemarks.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRemarks.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtRemarks.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRemarks.Location = New System.Drawing.Point(521, 67)
        Me.txtRemarks.MaxLength = COLAMOUNT
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRemarks.Size = New System.Drawing.Size(170, COLAMOUNT)
        Me.txtRemarks.TabIndex = COLALLOW
        '
        'lblcurrency
        '
        Me.lblcurrency.AutoSize = true
        Me.lblcurrency.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.lblcurrency.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblcurrency.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblcurrency.ForeColor = System.Drawing.Color.Navy
        Me.lblcurrency.Location = New System.Drawing.Point(690, 48)
        Me.lblcurrency.Name = "lblcurrency"
        Me.lblcurrency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblcurrency.Size = New System.Drawing.Size(35, COLCONS)
        Me.lblcurrency.TabIndex = 77
        Me.lblcurrency.Text = "Curr"
        '
        'txtstylies
        '
        Me.txtstylies.AcceptsReturn = true
        Me.txtstylies.BackColor = System.Drawing.SystemColors.Window
        Me.txtstylies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstylies.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtstylies.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtstylies.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtstylies.Location = New System.Drawing.Point(253, 67)
        Me.txtstylies.MaxLength = COLREMARKS
        Me.txtstylies.Name = "txtstylies"
        Me.txtstylies.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtstylies.Size = New System.Drawing.Size(180, COLAMOUNT)
        Me.txtstylies.TabIndex = COLCONSUOM
        '
        'lblstylish
        '
        Me.lblstylish.AutoSize = true
        Me.lblstylish.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.lblstylish.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblstylish.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblstylish.ForeColor = System.Drawing.Color.Navy
        Me.lblstylish.Location = New System.Drawing.Point(193, 71)
        Me.lblstylish.Name = "lblstylish"
        Me.lblstylish.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblstylish.Size = New System.Drawing.Size(51, COLCONS)
        Me.lblstylish.TabIndex = 73
        Me.lblstylish.Text = "Stylish"
        '
        'txtUOMRate
        '
        Me.txtUOMRate.AcceptsReturn = true
        Me.txtUOMRate.BackColor = System.Drawing.SystemColors.Window
        Me.txtUOMRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUOMRate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUOMRate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtUOMRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUOMRate.Location = New System.Drawing.Point(592, 44)
        Me.txtUOMRate.MaxLength = COLREMARKS
        Me.txtUOMRate.Name = "txtUOMRate"
        Me.txtUOMRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUOMRate.Size = New System.Drawing.Size(97, COLAMOUNT)
        Me.txtUOMRate.TabIndex = 75
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(690, 69)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(64, COLUOM)
        Me.Label25.TabIndex = 132
        Me.Label25.Text = "Req Dt."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbsuppliedby
        '
        Me.cmbsuppliedby.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsuppliedby.FormattingEnabled = true
        Me.cmbsuppliedby.Items.AddRange(New Object() {"Factory", "Self", "Buyer"})
        Me.cmbsuppliedby.Location = New System.Drawing.Point(80, 44)
        Me.cmbsuppliedby.MaxLength = COLGARSIZE
        Me.cmbsuppliedby.Name = "cmbsuppliedby"
        Me.cmbsuppliedby.Size = New System.Drawing.Size(113, ColCurrc)
        Me.cmbsuppliedby.TabIndex = 9
        '
        'txtcurrency
        '
        Me.txtcurrency.AcceptsReturn = true
        Me.txtcurrency.BackColor = System.Drawing.SystemColors.Window
        Me.txtcurrency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcurrency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcurrency.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtcurrency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcurrency.Location = New System.Drawing.Point(735, 44)
        Me.txtcurrency.MaxLength = COLGARSIZE
        Me.txtcurrency.Name = "txtcurrency"
        Me.txtcurrency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcurrency.Size = New System.Drawing.Size(116, COLAMOUNT)
        Me.txtcurrency.TabIndex = COLORDERQTY
        '
        'lblcolor
        '
        Me.lblcolor.AutoSize = true
        Me.lblcolor.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.lblcolor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblcolor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblcolor.ForeColor = System.Drawing.Color.Navy
        Me.lblcolor.Location = New System.Drawing.Point(580, COLCONSUOM)
        Me.lblcolor.Name = "lblcolor"
        Me.lblcolor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblcolor.Size = New System.Drawing.Size(59, COLCONS)
        Me.lblcolor.TabIndex = 60
        Me.lblcolor.Text = "IT Color"
        '
        'txtItStyle
        '
        Me.txtItStyle.AcceptsReturn = true
        Me.txtItStyle.BackColor = System.Drawing.SystemColors.Info
        Me.txtItStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItStyle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItStyle.Enabled = false
        Me.txtItStyle.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtItStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItStyle.Location = New System.Drawing.Point(783, COLGARSIZE)
        Me.txtItStyle.MaxLength = COLREMARKS
        Me.txtItStyle.Name = "txtItStyle"
        Me.txtItStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItStyle.Size = New System.Drawing.Size(70, COLAMOUNT)
        Me.txtItStyle.TabIndex = 7
        '
        'DtReqDt
        '
        Me.DtReqDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtReqDt.Location = New System.Drawing.Point(756, 67)
        Me.DtReqDt.Name = "DtReqDt"
        Me.DtReqDt.ShowCheckBox = true
        Me.DtReqDt.Size = New System.Drawing.Size(95, COLAMOUNT)
        Me.DtReqDt.TabIndex = 16
        '
        'Label31
        '
        Me.Label31.AutoSize = true
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(7, 48)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(74, COLCONS)
        Me.Label31.TabIndex = 79
        Me.Label31.Text = "Supplied By"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblItColor
        '
        Me.lblItColor.AutoSize = true
        Me.lblItColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.lblItColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblItColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblItColor.ForeColor = System.Drawing.Color.Navy
        Me.lblItColor.Location = New System.Drawing.Point(725, COLCONSUOM)
        Me.lblItColor.Name = "lblItColor"
        Me.lblItColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItColor.Size = New System.Drawing.Size(58, COLCONS)
        Me.lblItColor.TabIndex = 53
        Me.lblItColor.Text = "IT Style"
        Me.lblItColor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtItSize
        '
        Me.TxtItSize.AcceptsReturn = true
        Me.TxtItSize.BackColor = System.Drawing.SystemColors.Info
        Me.TxtItSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtItSize.Enabled = false
        Me.TxtItSize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtItSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtItSize.Location = New System.Drawing.Point(511, COLGARSIZE)
        Me.TxtItSize.MaxLength = COLREMARKS
        Me.TxtItSize.Name = "TxtItSize"
        Me.TxtItSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtItSize.Size = New System.Drawing.Size(69, COLAMOUNT)
        Me.TxtItSize.TabIndex = 5
        '
        'txtrate
        '
        Me.txtrate.AcceptsReturn = true
        Me.txtrate.BackColor = System.Drawing.SystemColors.Window
        Me.txtrate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtrate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtrate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtrate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtrate.Location = New System.Drawing.Point(521, 44)
        Me.txtrate.MaxLength = COLREMARKS
        Me.txtrate.Name = "txtrate"
        Me.txtrate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtrate.Size = New System.Drawing.Size(69, COLAMOUNT)
        Me.txtrate.TabIndex = COLPOSITION
        '
        'lblItSize
        '
        Me.lblItSize.AutoSize = true
        Me.lblItSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.lblItSize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblItSize.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblItSize.ForeColor = System.Drawing.Color.Navy
        Me.lblItSize.Location = New System.Drawing.Point(459, COLCONSUOM)
        Me.lblItSize.Name = "lblItSize"
        Me.lblItSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItSize.Size = New System.Drawing.Size(52, COLCONS)
        Me.lblItSize.TabIndex = 51
        Me.lblItSize.Text = "IT Size"
        '
        'lblRateUom
        '
        Me.lblRateUom.AutoSize = true
        Me.lblRateUom.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.lblRateUom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRateUom.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblRateUom.ForeColor = System.Drawing.Color.Navy
        Me.lblRateUom.Location = New System.Drawing.Point(434, 48)
        Me.lblRateUom.Name = "lblRateUom"
        Me.lblRateUom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRateUom.Size = New System.Drawing.Size(72, COLCONS)
        Me.lblRateUom.TabIndex = 55
        Me.lblRateUom.Text = "Rate/UOM"
        '
        'TxtItColor
        '
        Me.TxtItColor.AcceptsReturn = true
        Me.TxtItColor.BackColor = System.Drawing.SystemColors.Info
        Me.TxtItColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItColor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtItColor.Enabled = false
        Me.TxtItColor.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtItColor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtItColor.Location = New System.Drawing.Point(639, COLGARSIZE)
        Me.TxtItColor.MaxLength = COLREMARKS
        Me.TxtItColor.Name = "TxtItColor"
        Me.TxtItColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtItColor.Size = New System.Drawing.Size(86, COLAMOUNT)
        Me.TxtItColor.TabIndex = 6
        '
        'txtItem
        '
        Me.txtItem.AcceptsReturn = true
        Me.txtItem.BackColor = System.Drawing.SystemColors.Info
        Me.txtItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItem.Enabled = false
        Me.txtItem.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItem.Location = New System.Drawing.Point(306, COLGARSIZE)
        Me.txtItem.MaxLength = 60
        Me.txtItem.Name = "txtItem"
        Me.txtItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItem.Size = New System.Drawing.Size(153, COLAMOUNT)
        Me.txtItem.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(264, COLGARSIZE)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(37, COLCONS)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Trim"
        '
        'TxtItCode
        '
        Me.TxtItCode.AcceptsReturn = true
        Me.TxtItCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtItCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtItCode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtItCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtItCode.Location = New System.Drawing.Point(97, COLGARSIZE)
        Me.TxtItCode.MaxLength = COLAMOUNT
        Me.TxtItCode.Name = "TxtItCode"
        Me.TxtItCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtItCode.Size = New System.Drawing.Size(156, COLAMOUNT)
        Me.TxtItCode.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(COLGARSIZE, COLALLOW)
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
        Me.CboSource.Location = New System.Drawing.Point(80, 68)
        Me.CboSource.Name = "CboSource"
        Me.CboSource.Size = New System.Drawing.Size(113, ColCurrc)
        Me.CboSource.TabIndex = 8
        '
        'Label23
        '
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(193, 46)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, COLUOM)
        Me.Label23.TabIndex = 70
        Me.Label23.Text = "Supplier"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(7, 70)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 16)
        Me.Label24.TabIndex = 67
        Me.Label24.Text = "Source"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSupplier
        '
        Me.txtSupplier.AcceptsReturn = true
        Me.txtSupplier.BackColor = System.Drawing.SystemColors.Window
        Me.txtSupplier.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplier.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSupplier.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtSupplier.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSupplier.Location = New System.Drawing.Point(253, 44)
        Me.txtSupplier.MaxLength = 50
        Me.txtSupplier.Name = "txtSupplier"
        Me.txtSupplier.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSupplier.Size = New System.Drawing.Size(180, COLAMOUNT)
        Me.txtSupplier.TabIndex = COLGARSIZE
        '
        'lblBorder
        '
        Me.lblBorder.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.lblBorder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBorder.Location = New System.Drawing.Point(0, 38)
        Me.lblBorder.Name = "lblBorder"
        Me.lblBorder.Size = New System.Drawing.Size(856, 57)
        Me.lblBorder.TabIndex = 134
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(82, COLGARSIZE)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label12.TabIndex = 112
        Me.Label12.Text = "*"
        '
        'GrpHeader
        '
        Me.GrpHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.GrpHeader.Controls.Add(Me.TextBoxDepartment)
        Me.GrpHeader.Controls.Add(Me.Label34)
        Me.GrpHeader.Controls.Add(Me.lblIpono)
        Me.GrpHeader.Controls.Add(Me.Label11)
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
        Me.GrpHeader.Controls.Add(Me.TxtBuyer)
        Me.GrpHeader.Controls.Add(Me.lblBuyer)
        Me.GrpHeader.Controls.Add(Me.Label7)
        Me.GrpHeader.Location = New System.Drawing.Point(0, 3)
        Me.GrpHeader.Name = "GrpHeader"
        Me.GrpHeader.Size = New System.Drawing.Size(994, 57)
        Me.GrpHeader.TabIndex = 0
        Me.GrpHeader.TabStop = false
        '
        'TextBoxDepartment
        '
        Me.TextBoxDepartment.AcceptsReturn = true
        Me.TextBoxDepartment.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxDepartment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDepartment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBoxDepartment.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBoxDepartment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxDepartment.Location = New System.Drawing.Point(875, 32)
        Me.TextBoxDepartment.MaxLength = 50
        Me.TextBoxDepartment.Name = "TextBoxDepartment"
        Me.TextBoxDepartment.ReadOnly = true
        Me.TextBoxDepartment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxDepartment.Size = New System.Drawing.Size(113, COLAMOUNT)
        Me.TextBoxDepartment.TabIndex = 112
        '
        'Label34
        '
        Me.Label34.AutoSize = true
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label34.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(793, 36)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(84, COLCONS)
        Me.Label34.TabIndex = 113
        Me.Label34.Text = "Department"
        '
        'lblIpono
        '
        Me.lblIpono.AutoSize = true
        Me.lblIpono.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.lblIpono.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIpono.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblIpono.ForeColor = System.Drawing.Color.Navy
        Me.lblIpono.Location = New System.Drawing.Point(4, 36)
        Me.lblIpono.Name = "lblIpono"
        Me.lblIpono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIpono.Size = New System.Drawing.Size(45, COLCONS)
        Me.lblIpono.TabIndex = 43
        Me.lblIpono.Text = "Ipono"
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(43, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label11.TabIndex = 111
        Me.Label11.Text = "*"
        '
        'dtentrydate
        '
        Me.dtentrydate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtentrydate.Location = New System.Drawing.Point(133, 32)
        Me.dtentrydate.Name = "dtentrydate"
        Me.dtentrydate.Size = New System.Drawing.Size(89, COLAMOUNT)
        Me.dtentrydate.TabIndex = 3
        '
        'TxtTotqty
        '
        Me.TxtTotqty.AcceptsReturn = true
        Me.TxtTotqty.BackColor = System.Drawing.SystemColors.Info
        Me.TxtTotqty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotqty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTotqty.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtTotqty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTotqty.Location = New System.Drawing.Point(875, 8)
        Me.TxtTotqty.MaxLength = 50
        Me.TxtTotqty.Name = "TxtTotqty"
        Me.TxtTotqty.ReadOnly = true
        Me.TxtTotqty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTotqty.Size = New System.Drawing.Size(113, COLAMOUNT)
        Me.TxtTotqty.TabIndex = 108
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(793, COLORDERQTY)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(66, COLCONS)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "Total Qty"
        '
        'TxtOrderno
        '
        Me.TxtOrderno.AcceptsReturn = true
        Me.TxtOrderno.BackColor = System.Drawing.SystemColors.Info
        Me.TxtOrderno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOrderno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtOrderno.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtOrderno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtOrderno.Location = New System.Drawing.Point(370, 32)
        Me.TxtOrderno.MaxLength = 50
        Me.TxtOrderno.Name = "TxtOrderno"
        Me.TxtOrderno.ReadOnly = true
        Me.TxtOrderno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtOrderno.Size = New System.Drawing.Size(91, COLAMOUNT)
        Me.TxtOrderno.TabIndex = 44
        '
        'Label27
        '
        Me.Label27.AutoSize = true
        Me.Label27.BackColor = System.Drawing.Color.Linen
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(106, 36)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(ColCurrc, COLCONS)
        Me.Label27.TabIndex = 62
        Me.Label27.Text = "Dt"
        '
        'txtseason
        '
        Me.txtseason.AcceptsReturn = true
        Me.txtseason.BackColor = System.Drawing.SystemColors.Info
        Me.txtseason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtseason.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtseason.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtseason.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtseason.Location = New System.Drawing.Point(680, 32)
        Me.txtseason.MaxLength = 50
        Me.txtseason.Name = "txtseason"
        Me.txtseason.ReadOnly = true
        Me.txtseason.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtseason.Size = New System.Drawing.Size(113, COLAMOUNT)
        Me.txtseason.TabIndex = 59
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(619, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(54, COLCONS)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "Season"
        '
        'txtfabric
        '
        Me.txtfabric.AcceptsReturn = true
        Me.txtfabric.BackColor = System.Drawing.SystemColors.Info
        Me.txtfabric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtfabric.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtfabric.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtfabric.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtfabric.Location = New System.Drawing.Point(515, 32)
        Me.txtfabric.MaxLength = 50
        Me.txtfabric.Name = "txtfabric"
        Me.txtfabric.ReadOnly = true
        Me.txtfabric.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtfabric.Size = New System.Drawing.Size(101, COLAMOUNT)
        Me.txtfabric.TabIndex = 57
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(464, 36)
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
        Me.txtGarment.AcceptsReturn = true
        Me.txtGarment.BackColor = System.Drawing.SystemColors.Info
        Me.txtGarment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGarment.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtGarment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGarment.Location = New System.Drawing.Point(616, 8)
        Me.txtGarment.MaxLength = 50
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.ReadOnly = true
        Me.txtGarment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGarment.Size = New System.Drawing.Size(177, COLAMOUNT)
        Me.txtGarment.TabIndex = 53
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.chkRepeat.Size = New System.Drawing.Size(16, ColSupplier)
        Me.chkRepeat.TabIndex = 52
        Me.chkRepeat.Text = "Exact"
        Me.chkRepeat.Visible = false
        '
        'TxtRepeatno
        '
        Me.TxtRepeatno.AcceptsReturn = true
        Me.TxtRepeatno.BackColor = System.Drawing.SystemColors.Info
        Me.TxtRepeatno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRepeatno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRepeatno.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtRepeatno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRepeatno.Location = New System.Drawing.Point(228, 32)
        Me.TxtRepeatno.MaxLength = 50
        Me.TxtRepeatno.Name = "TxtRepeatno"
        Me.TxtRepeatno.ReadOnly = true
        Me.TxtRepeatno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRepeatno.Size = New System.Drawing.Size(71, COLAMOUNT)
        Me.TxtRepeatno.TabIndex = 0
        '
        'lblRepeat
        '
        Me.lblRepeat.AutoSize = true
        Me.lblRepeat.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.lblRepeat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRepeat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblRepeat.ForeColor = System.Drawing.Color.Navy
        Me.lblRepeat.Location = New System.Drawing.Point(237, COLPOSITION)
        Me.lblRepeat.Name = "lblRepeat"
        Me.lblRepeat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRepeat.Size = New System.Drawing.Size(51, COLCONS)
        Me.lblRepeat.TabIndex = 49
        Me.lblRepeat.Text = "JWPNO"
        '
        'txtStyle
        '
        Me.txtStyle.AcceptsReturn = true
        Me.txtStyle.BackColor = System.Drawing.SystemColors.Info
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStyle.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStyle.Location = New System.Drawing.Point(370, 8)
        Me.txtStyle.MaxLength = 50
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.ReadOnly = true
        Me.txtStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStyle.Size = New System.Drawing.Size(178, COLAMOUNT)
        Me.txtStyle.TabIndex = 46
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.Label3.AutoSize = true
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.txtIpono.AcceptsReturn = true
        Me.txtIpono.BackColor = System.Drawing.SystemColors.Window
        Me.txtIpono.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIpono.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIpono.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtIpono.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIpono.Location = New System.Drawing.Point(55, 32)
        Me.txtIpono.MaxLength = 50
        Me.txtIpono.Name = "txtIpono"
        Me.txtIpono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIpono.Size = New System.Drawing.Size(51, COLAMOUNT)
        Me.txtIpono.TabIndex = 2
        '
        'TxtBuyer
        '
        Me.TxtBuyer.AcceptsReturn = true
        Me.TxtBuyer.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBuyer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtBuyer.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtBuyer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtBuyer.Location = New System.Drawing.Point(55, 8)
        Me.TxtBuyer.MaxLength = 50
        Me.TxtBuyer.Name = "TxtBuyer"
        Me.TxtBuyer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtBuyer.Size = New System.Drawing.Size(161, COLAMOUNT)
        Me.TxtBuyer.TabIndex = 1
        '
        'lblBuyer
        '
        Me.lblBuyer.AutoSize = true
        Me.lblBuyer.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.lblBuyer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.Navy
        Me.lblBuyer.Location = New System.Drawing.Point(4, COLORDERQTY)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBuyer.Size = New System.Drawing.Size(45, COLCONS)
        Me.lblBuyer.TabIndex = 41
        Me.lblBuyer.Text = "Buyer"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(45, COLCONS)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(COLORDERQTY, COLCONS)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "*"
        '
        'GrpSize
        '
        Me.GrpSize.Controls.Add(Me.lblMinus)
        Me.GrpSize.Controls.Add(Me.btnSizeSub)
        Me.GrpSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrpSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GrpSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.GrpSize.Location = New System.Drawing.Point(862, 253)
        Me.GrpSize.Name = "GrpSize"
        Me.GrpSize.Size = New System.Drawing.Size(136, 33)
        Me.GrpSize.TabIndex = 126
        Me.GrpSize.TabStop = false
        '
        'lblMinus
        '
        Me.lblMinus.AutoSize = true
        Me.lblMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblMinus.ForeColor = System.Drawing.Color.Black
        Me.lblMinus.Location = New System.Drawing.Point(31, COLORDERQTY)
        Me.lblMinus.Name = "lblMinus"
        Me.lblMinus.Size = New System.Drawing.Size(96, COLCONS)
        Me.lblMinus.TabIndex = COLSOURCE
        Me.lblMinus.Text = "Delete Active Row"
        '
        'btnSizeSub
        '
        Me.btnSizeSub.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSizeSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSizeSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.btnSizeSub.ImageIndex = 1
        Me.btnSizeSub.ImageList = Me.ImageList1
        Me.btnSizeSub.Location = New System.Drawing.Point(1, 6)
        Me.btnSizeSub.Name = "btnSizeSub"
        Me.btnSizeSub.Size = New System.Drawing.Size(COLREQDT, ColSuppliedby)
        Me.btnSizeSub.TabIndex = 1
        '
        'ChkClear
        '
        Me.ChkClear.ForeColor = System.Drawing.Color.Black
        Me.ChkClear.Location = New System.Drawing.Point(864, 203)
        Me.ChkClear.Name = "ChkClear"
        Me.ChkClear.Size = New System.Drawing.Size(119, 37)
        Me.ChkClear.TabIndex = 133
        Me.ChkClear.Text = "After Insert Clear  Selected item"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.DropDownArrows = true
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = true
        Me.tbrGeneral.Size = New System.Drawing.Size(1007, 42)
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
        Me.ToolBarButton4.Visible = false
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
        Me.ToolBarButton7.Visible = false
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
        Me.ToolBarButton9.Visible = false
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = true
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(394, 0)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(205, 16)
        Me.lblCaption.TabIndex = 110
        Me.lblCaption.Text = "Trims BOM ( Bill of Material )"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCompany.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.lblCompany.LinkColor = System.Drawing.Color.White
        Me.lblCompany.Location = New System.Drawing.Point(664, 2)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(304, COLORDERQTY)
        Me.lblCompany.TabIndex = 2
        Me.lblCompany.TabStop = true
        Me.lblCompany.Text = "Company"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(198,Byte),Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblCompany)
        Me.Panel2.Controls.Add(Me.lblCaption)
        Me.Panel2.Location = New System.Drawing.Point(0, 48)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, COLAMOUNT)
        Me.Panel2.TabIndex = 142
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = true
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(899, ColSupplier)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, COLCONS)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'FrmTrimSpecification
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, COLCONS)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.ClientSize = New System.Drawing.Size(1007, 613)
        Me.ControlBox = false
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PanelBorder)
        Me.Controls.Add(Me.tbrGeneral)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.Name = "FrmTrimSpecification"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trims BOM"
        Me.PanelBorder.ResumeLayout(false)
        Me.PanelBorder.PerformLayout
        Me.PanelConsCalc.ResumeLayout(false)
        Me.PanelConsCalc.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GrpMatLoadFrom.ResumeLayout(false)
        Me.GrpMatLoadFrom.PerformLayout
        Me.GrpOrder.ResumeLayout(false)
        Me.GrpOrder.PerformLayout
        CType(Me.grdTrimDetails,System.ComponentModel.ISupportInitialize).EndInit
        Me.GrpCons.ResumeLayout(false)
        Me.GrpCons.PerformLayout
        Me.GrpItem.ResumeLayout(false)
        Me.GrpItem.PerformLayout
        Me.GrpHeader.ResumeLayout(false)
        Me.GrpHeader.PerformLayout
        Me.GrpSize.ResumeLayout(false)
        Me.GrpSize.PerformLayout
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
