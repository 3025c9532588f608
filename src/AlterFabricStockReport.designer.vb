Partial Class AlterFabricStockReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AlterFabricStockReport))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblGDNNo = New System.Windows.Forms.Label
        Me.txtGDNNo = New System.Windows.Forms.TextBox
        Me.lblBuyerGrp = New System.Windows.Forms.Label
        Me.txtBuyerGrp = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtTotalQty = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChkRackNo = New System.Windows.Forms.CheckBox
        Me.ChkUnit = New System.Windows.Forms.CheckBox
        Me.ChkPreparedBy = New System.Windows.Forms.CheckBox
        Me.ChkFabricType = New System.Windows.Forms.CheckBox
        Me.ChkHOD = New System.Windows.Forms.CheckBox
        Me.ChkSeason = New System.Windows.Forms.CheckBox
        Me.ChkIPO_Style = New System.Windows.Forms.CheckBox
        Me.ChkSampleType = New System.Windows.Forms.CheckBox
        Me.ChkDivision = New System.Windows.Forms.CheckBox
        Me.ChkBuyer = New System.Windows.Forms.CheckBox
        Me.ChkGRNNo_Date = New System.Windows.Forms.CheckBox
        Me.CmbFabricType = New System.Windows.Forms.ComboBox
        Me.txtChellanRef = New System.Windows.Forms.TextBox
        Me.pnlImage = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.pbImage = New System.Windows.Forms.PictureBox
        Me.pnlIssueQty = New System.Windows.Forms.Panel
        Me.txtDWidth = New System.Windows.Forms.TextBox
        Me.lblDWidth = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GridIssueDtl = New AxFPSpreadADO.AxfpSpread
        Me.txtDComp = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDColor = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDGSM = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDFabType = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDChallanRef = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbWidth = New System.Windows.Forms.CheckBox
        Me.gbfilter = New System.Windows.Forms.GroupBox
        Me.rbAllItems = New System.Windows.Forms.RadioButton
        Me.rbNonStock = New System.Windows.Forms.RadioButton
        Me.rbStockItem = New System.Windows.Forms.RadioButton
        Me.btnClear = New System.Windows.Forms.Button
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.btnView = New System.Windows.Forms.Button
        Me.GridDetails = New AxFPSpreadADO.AxfpSpread
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.Label16 = New System.Windows.Forms.Label
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.txtColor = New System.Windows.Forms.TextBox
        Me.lblColor = New System.Windows.Forms.Label
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.txtGsm = New System.Windows.Forms.TextBox
        Me.lblGSM = New System.Windows.Forms.Label
        Me.txtfabCompo = New System.Windows.Forms.TextBox
        Me.lblFabComp = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFabricQuality = New System.Windows.Forms.TextBox
        Me.lblFabricType = New System.Windows.Forms.Label
        Me.lblReceived = New System.Windows.Forms.Label
        Me.txtReceivedFrom = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.lblChallanRef = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.lblSeason = New System.Windows.Forms.Label
        Me.txtDivision = New System.Windows.Forms.TextBox
        Me.lblDivision = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.lblIpoNo = New System.Windows.Forms.Label
        Me.txtSampleType = New System.Windows.Forms.TextBox
        Me.lblsampleType = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlImage.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIssueQty.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridIssueDtl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbfilter.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.lblGDNNo)
        Me.Panel2.Controls.Add(Me.txtGDNNo)
        Me.Panel2.Controls.Add(Me.lblBuyerGrp)
        Me.Panel2.Controls.Add(Me.txtBuyerGrp)
        Me.Panel2.ForeColor = System.Drawing.Color.Navy
        Me.Panel2.Location = New System.Drawing.Point(1, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1289, colImage)
        Me.Panel2.TabIndex = 152
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(573, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, colFabricQuality)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Fabric stock Alert Report"
        '
        'lblGDNNo
        '
        Me.lblGDNNo.AutoSize = True
        Me.lblGDNNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGDNNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblGDNNo.Location = New System.Drawing.Point(1007, 8)
        Me.lblGDNNo.Name = "lblGDNNo"
        Me.lblGDNNo.Size = New System.Drawing.Size(56, colFabricType)
        Me.lblGDNNo.TabIndex = 186
        Me.lblGDNNo.Text = "GRN NO"
        Me.lblGDNNo.Visible = False
        '
        'txtGDNNo
        '
        Me.txtGDNNo.AcceptsReturn = True
        Me.txtGDNNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtGDNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGDNNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGDNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGDNNo.Location = New System.Drawing.Point(1069, 2)
        Me.txtGDNNo.MaxLength = 50
        Me.txtGDNNo.Name = "txtGDNNo"
        Me.txtGDNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGDNNo.Size = New System.Drawing.Size(48, colUnit)
        Me.txtGDNNo.TabIndex = 187
        Me.txtGDNNo.Visible = False
        '
        'lblBuyerGrp
        '
        Me.lblBuyerGrp.AutoSize = True
        Me.lblBuyerGrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyerGrp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBuyerGrp.Location = New System.Drawing.Point(842, 5)
        Me.lblBuyerGrp.Name = "lblBuyerGrp"
        Me.lblBuyerGrp.Size = New System.Drawing.Size(77, colFabricType)
        Me.lblBuyerGrp.TabIndex = 209
        Me.lblBuyerGrp.Text = "Buyer Group"
        Me.lblBuyerGrp.Visible = False
        '
        'txtBuyerGrp
        '
        Me.txtBuyerGrp.BackColor = System.Drawing.Color.White
        Me.txtBuyerGrp.Location = New System.Drawing.Point(912, 2)
        Me.txtBuyerGrp.Name = "txtBuyerGrp"
        Me.txtBuyerGrp.Size = New System.Drawing.Size(60, colUnit)
        Me.txtBuyerGrp.TabIndex = 210
        Me.txtBuyerGrp.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtTotalQty)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.CmbFabricType)
        Me.Panel1.Controls.Add(Me.txtChellanRef)
        Me.Panel1.Controls.Add(Me.pnlImage)
        Me.Panel1.Controls.Add(Me.pnlIssueQty)
        Me.Panel1.Controls.Add(Me.cbWidth)
        Me.Panel1.Controls.Add(Me.gbfilter)
        Me.Panel1.Controls.Add(Me.btnClear)
        Me.Panel1.Controls.Add(Me.BtnPrint)
        Me.Panel1.Controls.Add(Me.btnView)
        Me.Panel1.Controls.Add(Me.GridDetails)
        Me.Panel1.Controls.Add(Me.dtpToDate)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.dtpFromDate)
        Me.Panel1.Controls.Add(Me.txtColor)
        Me.Panel1.Controls.Add(Me.lblColor)
        Me.Panel1.Controls.Add(Me.txtWidth)
        Me.Panel1.Controls.Add(Me.txtGsm)
        Me.Panel1.Controls.Add(Me.lblGSM)
        Me.Panel1.Controls.Add(Me.txtfabCompo)
        Me.Panel1.Controls.Add(Me.lblFabComp)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtFabricQuality)
        Me.Panel1.Controls.Add(Me.lblFabricType)
        Me.Panel1.Controls.Add(Me.lblReceived)
        Me.Panel1.Controls.Add(Me.txtReceivedFrom)
        Me.Panel1.Controls.Add(Me.txtBuyer)
        Me.Panel1.Controls.Add(Me.lblBuyer)
        Me.Panel1.Controls.Add(Me.lblChallanRef)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtCompany)
        Me.Panel1.Controls.Add(Me.txtSeason)
        Me.Panel1.Controls.Add(Me.lblSeason)
        Me.Panel1.Controls.Add(Me.txtDivision)
        Me.Panel1.Controls.Add(Me.lblDivision)
        Me.Panel1.Controls.Add(Me.txtStyle)
        Me.Panel1.Controls.Add(Me.lblIpoNo)
        Me.Panel1.Controls.Add(Me.txtSampleType)
        Me.Panel1.Controls.Add(Me.lblsampleType)
        Me.Panel1.Location = New System.Drawing.Point(1, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1292, 569)
        Me.Panel1.TabIndex = 153
        '
        'txtTotalQty
        '
        Me.txtTotalQty.AcceptsReturn = True
        Me.txtTotalQty.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotalQty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTotalQty.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalQty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalQty.Location = New System.Drawing.Point(987, 524)
        Me.txtTotalQty.MaxLength = 50
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.ReadOnly = True
        Me.txtTotalQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotalQty.Size = New System.Drawing.Size(138, ColIssuedQty)
        Me.txtTotalQty.TabIndex = 222
        Me.txtTotalQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(888, 529)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, colFabricType)
        Me.Label8.TabIndex = 221
        Me.Label8.Text = "Total Quantity"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(594, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(235, colFabricType)
        Me.Label15.TabIndex = 216
        Me.Label15.Text = "Fabric Stock for more than Six month on"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChkRackNo)
        Me.GroupBox1.Controls.Add(Me.ChkUnit)
        Me.GroupBox1.Controls.Add(Me.ChkPreparedBy)
        Me.GroupBox1.Controls.Add(Me.ChkFabricType)
        Me.GroupBox1.Controls.Add(Me.ChkHOD)
        Me.GroupBox1.Controls.Add(Me.ChkSeason)
        Me.GroupBox1.Controls.Add(Me.ChkIPO_Style)
        Me.GroupBox1.Controls.Add(Me.ChkSampleType)
        Me.GroupBox1.Controls.Add(Me.ChkDivision)
        Me.GroupBox1.Controls.Add(Me.ChkBuyer)
        Me.GroupBox1.Controls.Add(Me.ChkGRNNo_Date)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(colSeason, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1261, 43)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Required Columns"
        '
        'ChkRackNo
        '
        Me.ChkRackNo.AutoSize = True
        Me.ChkRackNo.Checked = True
        Me.ChkRackNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkRackNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRackNo.Location = New System.Drawing.Point(672, colPreparedBy)
        Me.ChkRackNo.Name = "ChkRackNo"
        Me.ChkRackNo.Size = New System.Drawing.Size(69, colWidth)
        Me.ChkRackNo.TabIndex = 0
        Me.ChkRackNo.Text = "Rack No"
        Me.ChkRackNo.UseVisualStyleBackColor = True
        '
        'ChkUnit
        '
        Me.ChkUnit.AutoSize = True
        Me.ChkUnit.Checked = True
        Me.ChkUnit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkUnit.Location = New System.Drawing.Point(609, colcolor)
        Me.ChkUnit.Name = "ChkUnit"
        Me.ChkUnit.Size = New System.Drawing.Size(45, colWidth)
        Me.ChkUnit.TabIndex = 0
        Me.ChkUnit.Text = "Unit"
        Me.ChkUnit.UseVisualStyleBackColor = True
        '
        'ChkPreparedBy
        '
        Me.ChkPreparedBy.AutoSize = True
        Me.ChkPreparedBy.Checked = True
        Me.ChkPreparedBy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPreparedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPreparedBy.Location = New System.Drawing.Point(808, colWidth)
        Me.ChkPreparedBy.Name = "ChkPreparedBy"
        Me.ChkPreparedBy.Size = New System.Drawing.Size(84, colWidth)
        Me.ChkPreparedBy.TabIndex = 0
        Me.ChkPreparedBy.Text = "Prepared By"
        Me.ChkPreparedBy.UseVisualStyleBackColor = True
        '
        'ChkFabricType
        '
        Me.ChkFabricType.AutoSize = True
        Me.ChkFabricType.Checked = True
        Me.ChkFabricType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkFabricType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFabricType.Location = New System.Drawing.Point(436, colWidth)
        Me.ChkFabricType.Name = "ChkFabricType"
        Me.ChkFabricType.Size = New System.Drawing.Size(82, colWidth)
        Me.ChkFabricType.TabIndex = 0
        Me.ChkFabricType.Text = "Fabric Type"
        Me.ChkFabricType.UseVisualStyleBackColor = True
        '
        'ChkHOD
        '
        Me.ChkHOD.AutoSize = True
        Me.ChkHOD.Checked = True
        Me.ChkHOD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkHOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkHOD.Location = New System.Drawing.Point(752, colcolor)
        Me.ChkHOD.Name = "ChkHOD"
        Me.ChkHOD.Size = New System.Drawing.Size(50, colWidth)
        Me.ChkHOD.TabIndex = 0
        Me.ChkHOD.Text = "HOD"
        Me.ChkHOD.UseVisualStyleBackColor = True
        '
        'ChkSeason
        '
        Me.ChkSeason.AutoSize = True
        Me.ChkSeason.Checked = True
        Me.ChkSeason.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSeason.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSeason.Location = New System.Drawing.Point(534, colWidth)
        Me.ChkSeason.Name = "ChkSeason"
        Me.ChkSeason.Size = New System.Drawing.Size(62, colWidth)
        Me.ChkSeason.TabIndex = 0
        Me.ChkSeason.Text = "Season"
        Me.ChkSeason.UseVisualStyleBackColor = True
        '
        'ChkIPO_Style
        '
        Me.ChkIPO_Style.AutoSize = True
        Me.ChkIPO_Style.Checked = True
        Me.ChkIPO_Style.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkIPO_Style.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkIPO_Style.Location = New System.Drawing.Point(340, colcolor)
        Me.ChkIPO_Style.Name = "ChkIPO_Style"
        Me.ChkIPO_Style.Size = New System.Drawing.Size(89, colWidth)
        Me.ChkIPO_Style.TabIndex = 0
        Me.ChkIPO_Style.Text = "IPO No/Style"
        Me.ChkIPO_Style.UseVisualStyleBackColor = True
        '
        'ChkSampleType
        '
        Me.ChkSampleType.AutoSize = True
        Me.ChkSampleType.Checked = True
        Me.ChkSampleType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSampleType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSampleType.Location = New System.Drawing.Point(247, colWidth)
        Me.ChkSampleType.Name = "ChkSampleType"
        Me.ChkSampleType.Size = New System.Drawing.Size(88, colWidth)
        Me.ChkSampleType.TabIndex = 0
        Me.ChkSampleType.Text = "Sample Type"
        Me.ChkSampleType.UseVisualStyleBackColor = True
        '
        'ChkDivision
        '
        Me.ChkDivision.AutoSize = True
        Me.ChkDivision.Checked = True
        Me.ChkDivision.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDivision.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDivision.Location = New System.Drawing.Point(175, colcolor)
        Me.ChkDivision.Name = "ChkDivision"
        Me.ChkDivision.Size = New System.Drawing.Size(63, colWidth)
        Me.ChkDivision.TabIndex = 0
        Me.ChkDivision.Text = "Division"
        Me.ChkDivision.UseVisualStyleBackColor = True
        '
        'ChkBuyer
        '
        Me.ChkBuyer.AutoSize = True
        Me.ChkBuyer.Checked = True
        Me.ChkBuyer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBuyer.Location = New System.Drawing.Point(118, colcolor)
        Me.ChkBuyer.Name = "ChkBuyer"
        Me.ChkBuyer.Size = New System.Drawing.Size(53, colWidth)
        Me.ChkBuyer.TabIndex = 0
        Me.ChkBuyer.Text = "Buyer"
        Me.ChkBuyer.UseVisualStyleBackColor = True
        '
        'ChkGRNNo_Date
        '
        Me.ChkGRNNo_Date.AutoSize = True
        Me.ChkGRNNo_Date.Checked = True
        Me.ChkGRNNo_Date.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkGRNNo_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkGRNNo_Date.Location = New System.Drawing.Point(6, colPreparedBy)
        Me.ChkGRNNo_Date.Name = "ChkGRNNo_Date"
        Me.ChkGRNNo_Date.Size = New System.Drawing.Size(102, colWidth)
        Me.ChkGRNNo_Date.TabIndex = 0
        Me.ChkGRNNo_Date.Text = "GRN No && Date"
        Me.ChkGRNNo_Date.UseVisualStyleBackColor = True
        '
        'CmbFabricType
        '
        Me.CmbFabricType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFabricType.FormattingEnabled = True
        Me.CmbFabricType.Items.AddRange(New Object() {"Knit", "Woven"})
        Me.CmbFabricType.Location = New System.Drawing.Point(453, colFabricType)
        Me.CmbFabricType.Name = "CmbFabricType"
        Me.CmbFabricType.Size = New System.Drawing.Size(140, ColRackNo)
        Me.CmbFabricType.TabIndex = 215
        '
        'txtChellanRef
        '
        Me.txtChellanRef.Location = New System.Drawing.Point(598, colFabricQuality)
        Me.txtChellanRef.Name = "txtChellanRef"
        Me.txtChellanRef.Size = New System.Drawing.Size(140, colUnit)
        Me.txtChellanRef.TabIndex = 174
        Me.txtChellanRef.Visible = False
        '
        'pnlImage
        '
        Me.pnlImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlImage.Controls.Add(Me.PictureBox2)
        Me.pnlImage.Controls.Add(Me.pbImage)
        Me.pnlImage.Location = New System.Drawing.Point(902, 219)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(277, 160)
        Me.pnlImage.TabIndex = 214
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.CloseInactive
        Me.PictureBox2.Location = New System.Drawing.Point(235, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(42, colPreparedBy)
        Me.PictureBox2.TabIndex = 188
        Me.PictureBox2.TabStop = False
        '
        'pbImage
        '
        Me.pbImage.Location = New System.Drawing.Point(-26, -35)
        Me.pbImage.Name = "pbImage"
        Me.pbImage.Size = New System.Drawing.Size(277, 142)
        Me.pbImage.TabIndex = 0
        Me.pbImage.TabStop = False
        '
        'pnlIssueQty
        '
        Me.pnlIssueQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlIssueQty.Controls.Add(Me.txtDWidth)
        Me.pnlIssueQty.Controls.Add(Me.lblDWidth)
        Me.pnlIssueQty.Controls.Add(Me.PictureBox1)
        Me.pnlIssueQty.Controls.Add(Me.GridIssueDtl)
        Me.pnlIssueQty.Controls.Add(Me.txtDComp)
        Me.pnlIssueQty.Controls.Add(Me.Label5)
        Me.pnlIssueQty.Controls.Add(Me.txtDColor)
        Me.pnlIssueQty.Controls.Add(Me.Label4)
        Me.pnlIssueQty.Controls.Add(Me.txtDGSM)
        Me.pnlIssueQty.Controls.Add(Me.Label3)
        Me.pnlIssueQty.Controls.Add(Me.txtDFabType)
        Me.pnlIssueQty.Controls.Add(Me.Label2)
        Me.pnlIssueQty.Controls.Add(Me.txtDChallanRef)
        Me.pnlIssueQty.Controls.Add(Me.Label1)
        Me.pnlIssueQty.Location = New System.Drawing.Point(325, 157)
        Me.pnlIssueQty.Name = "pnlIssueQty"
        Me.pnlIssueQty.Size = New System.Drawing.Size(470, 305)
        Me.pnlIssueQty.TabIndex = 213
        '
        'txtDWidth
        '
        Me.txtDWidth.Location = New System.Drawing.Point(326, 81)
        Me.txtDWidth.Name = "txtDWidth"
        Me.txtDWidth.Size = New System.Drawing.Size(98, colUnit)
        Me.txtDWidth.TabIndex = 188
        '
        'lblDWidth
        '
        Me.lblDWidth.AutoSize = True
        Me.lblDWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDWidth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDWidth.Location = New System.Drawing.Point(276, 84)
        Me.lblDWidth.Name = "lblDWidth"
        Me.lblDWidth.Size = New System.Drawing.Size(40, colFabricType)
        Me.lblDWidth.TabIndex = 189
        Me.lblDWidth.Text = "Width"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.CloseInactive
        Me.PictureBox1.Location = New System.Drawing.Point(425, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(42, colPreparedBy)
        Me.PictureBox1.TabIndex = 187
        Me.PictureBox1.TabStop = False
        '
        'GridIssueDtl
        '
        Me.GridIssueDtl.DataSource = Nothing
        Me.GridIssueDtl.Location = New System.Drawing.Point(3, 108)
        Me.GridIssueDtl.Name = "GridIssueDtl"
        Me.GridIssueDtl.OcxState = CType(resources.GetObject("GridIssueDtl.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridIssueDtl.Size = New System.Drawing.Size(462, 191)
        Me.GridIssueDtl.TabIndex = 186
        '
        'txtDComp
        '
        Me.txtDComp.AcceptsTab = True
        Me.txtDComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDComp.Location = New System.Drawing.Point(144, 84)
        Me.txtDComp.Name = "txtDComp"
        Me.txtDComp.Size = New System.Drawing.Size(126, colUnit)
        Me.txtDComp.TabIndex = 184
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(colUnit, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, colFabricType)
        Me.Label5.TabIndex = 185
        Me.Label5.Text = "Composition"
        '
        'txtDColor
        '
        Me.txtDColor.Location = New System.Drawing.Point(326, 57)
        Me.txtDColor.Name = "txtDColor"
        Me.txtDColor.Size = New System.Drawing.Size(98, colUnit)
        Me.txtDColor.TabIndex = 182
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(276, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, colFabricType)
        Me.Label4.TabIndex = 183
        Me.Label4.Text = "Colour"
        '
        'txtDGSM
        '
        Me.txtDGSM.Location = New System.Drawing.Point(326, 30)
        Me.txtDGSM.Name = "txtDGSM"
        Me.txtDGSM.Size = New System.Drawing.Size(98, colUnit)
        Me.txtDGSM.TabIndex = 180
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(276, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, colFabricType)
        Me.Label3.TabIndex = 181
        Me.Label3.Text = "GSM"
        '
        'txtDFabType
        '
        Me.txtDFabType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDFabType.Location = New System.Drawing.Point(144, 57)
        Me.txtDFabType.Name = "txtDFabType"
        Me.txtDFabType.Size = New System.Drawing.Size(126, colUnit)
        Me.txtDFabType.TabIndex = 178
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(colUnit, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, colFabricType)
        Me.Label2.TabIndex = 179
        Me.Label2.Text = "Fabric Type"
        '
        'txtDChallanRef
        '
        Me.txtDChallanRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDChallanRef.Location = New System.Drawing.Point(144, 30)
        Me.txtDChallanRef.Name = "txtDChallanRef"
        Me.txtDChallanRef.Size = New System.Drawing.Size(125, colUnit)
        Me.txtDChallanRef.TabIndex = 176
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(colPreparedBy, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, colFabricType)
        Me.Label1.TabIndex = 177
        Me.Label1.Text = "Supplier Challan No"
        '
        'cbWidth
        '
        Me.cbWidth.AutoSize = True
        Me.cbWidth.Checked = True
        Me.cbWidth.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbWidth.Location = New System.Drawing.Point(502, 204)
        Me.cbWidth.Name = "cbWidth"
        Me.cbWidth.Size = New System.Drawing.Size(89, colWidth)
        Me.cbWidth.TabIndex = 212
        Me.cbWidth.Text = "With Width"
        Me.cbWidth.UseVisualStyleBackColor = True
        Me.cbWidth.Visible = False
        '
        'gbfilter
        '
        Me.gbfilter.Controls.Add(Me.rbAllItems)
        Me.gbfilter.Controls.Add(Me.rbNonStock)
        Me.gbfilter.Controls.Add(Me.rbStockItem)
        Me.gbfilter.Location = New System.Drawing.Point(896, 38)
        Me.gbfilter.Name = "gbfilter"
        Me.gbfilter.Size = New System.Drawing.Size(134, 41)
        Me.gbfilter.TabIndex = 211
        Me.gbfilter.TabStop = False
        Me.gbfilter.Text = "Filter Current Stock"
        Me.gbfilter.Visible = False
        '
        'rbAllItems
        '
        Me.rbAllItems.AutoSize = True
        Me.rbAllItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAllItems.Location = New System.Drawing.Point(295, colWidth)
        Me.rbAllItems.Name = "rbAllItems"
        Me.rbAllItems.Size = New System.Drawing.Size(73, colWidth)
        Me.rbAllItems.TabIndex = 2
        Me.rbAllItems.TabStop = True
        Me.rbAllItems.Text = "All Items"
        Me.rbAllItems.UseVisualStyleBackColor = True
        Me.rbAllItems.Visible = False
        '
        'rbNonStock
        '
        Me.rbNonStock.AutoSize = True
        Me.rbNonStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNonStock.Location = New System.Drawing.Point(155, colcolor)
        Me.rbNonStock.Name = "rbNonStock"
        Me.rbNonStock.Size = New System.Drawing.Size(119, colWidth)
        Me.rbNonStock.TabIndex = 1
        Me.rbNonStock.TabStop = True
        Me.rbNonStock.Text = "Non Stock Items"
        Me.rbNonStock.UseVisualStyleBackColor = True
        Me.rbNonStock.Visible = False
        '
        'rbStockItem
        '
        Me.rbStockItem.AutoSize = True
        Me.rbStockItem.Checked = True
        Me.rbStockItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbStockItem.Location = New System.Drawing.Point(27, colcolor)
        Me.rbStockItem.Name = "rbStockItem"
        Me.rbStockItem.Size = New System.Drawing.Size(92, colWidth)
        Me.rbStockItem.TabIndex = 0
        Me.rbStockItem.TabStop = True
        Me.rbStockItem.Text = "Stock Items"
        Me.rbStockItem.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnClear.ForeColor = System.Drawing.Color.Navy
        Me.btnClear.Location = New System.Drawing.Point(1164, colFabricType)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(56, colImage)
        Me.btnClear.TabIndex = 206
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'BtnPrint
        '
        Me.BtnPrint.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.BtnPrint.ForeColor = System.Drawing.Color.Navy
        Me.BtnPrint.Location = New System.Drawing.Point(1100, colFabricType)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(57, colImage)
        Me.BtnPrint.TabIndex = 205
        Me.BtnPrint.Text = "Print"
        Me.BtnPrint.UseVisualStyleBackColor = False
        '
        'btnView
        '
        Me.btnView.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnView.ForeColor = System.Drawing.Color.Navy
        Me.btnView.Location = New System.Drawing.Point(1037, ColHOD)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(57, colImage)
        Me.btnView.TabIndex = 205
        Me.btnView.Text = "View"
        Me.btnView.UseVisualStyleBackColor = False
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(6, 85)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(1283, 428)
        Me.GridDetails.TabIndex = 204
        '
        'dtpToDate
        '
        Me.dtpToDate.AllowDrop = True
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(941, 38)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(89, colUnit)
        Me.dtpToDate.TabIndex = 203
        Me.dtpToDate.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(904, 45)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(colReceivedQty, colFabricType)
        Me.Label16.TabIndex = 202
        Me.Label16.Text = "To"
        Me.Label16.Visible = False
        '
        'dtpFromDate
        '
        Me.dtpFromDate.AllowDrop = True
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(837, colFabricQuality)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(89, colUnit)
        Me.dtpFromDate.TabIndex = 201
        '
        'txtColor
        '
        Me.txtColor.AcceptsReturn = True
        Me.txtColor.BackColor = System.Drawing.SystemColors.Window
        Me.txtColor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColor.Location = New System.Drawing.Point(801, 135)
        Me.txtColor.MaxLength = 50
        Me.txtColor.Name = "txtColor"
        Me.txtColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtColor.Size = New System.Drawing.Size(229, colUnit)
        Me.txtColor.TabIndex = 197
        Me.txtColor.Visible = False
        '
        'lblColor
        '
        Me.lblColor.AutoSize = True
        Me.lblColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblColor.Location = New System.Drawing.Point(635, 139)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(36, colFabricType)
        Me.lblColor.TabIndex = 196
        Me.lblColor.Text = "Color"
        Me.lblColor.Visible = False
        '
        'txtWidth
        '
        Me.txtWidth.AcceptsReturn = True
        Me.txtWidth.BackColor = System.Drawing.SystemColors.Window
        Me.txtWidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWidth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWidth.Location = New System.Drawing.Point(942, 111)
        Me.txtWidth.MaxLength = 50
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWidth.Size = New System.Drawing.Size(88, colUnit)
        Me.txtWidth.TabIndex = 195
        Me.txtWidth.Visible = False
        '
        'txtGsm
        '
        Me.txtGsm.AcceptsReturn = True
        Me.txtGsm.BackColor = System.Drawing.SystemColors.Window
        Me.txtGsm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGsm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGsm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGsm.Location = New System.Drawing.Point(801, 109)
        Me.txtGsm.MaxLength = 50
        Me.txtGsm.Name = "txtGsm"
        Me.txtGsm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGsm.Size = New System.Drawing.Size(89, colUnit)
        Me.txtGsm.TabIndex = 193
        Me.txtGsm.Visible = False
        '
        'lblGSM
        '
        Me.lblGSM.AutoSize = True
        Me.lblGSM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGSM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblGSM.Location = New System.Drawing.Point(635, 115)
        Me.lblGSM.Name = "lblGSM"
        Me.lblGSM.Size = New System.Drawing.Size(34, colFabricType)
        Me.lblGSM.TabIndex = 192
        Me.lblGSM.Text = "GSM"
        Me.lblGSM.Visible = False
        '
        'txtfabCompo
        '
        Me.txtfabCompo.AcceptsReturn = True
        Me.txtfabCompo.BackColor = System.Drawing.SystemColors.Window
        Me.txtfabCompo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtfabCompo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfabCompo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtfabCompo.Location = New System.Drawing.Point(801, 85)
        Me.txtfabCompo.MaxLength = 50
        Me.txtfabCompo.Name = "txtfabCompo"
        Me.txtfabCompo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtfabCompo.Size = New System.Drawing.Size(229, colUnit)
        Me.txtfabCompo.TabIndex = 191
        Me.txtfabCompo.Visible = False
        '
        'lblFabComp
        '
        Me.lblFabComp.AutoSize = True
        Me.lblFabComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFabComp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFabComp.Location = New System.Drawing.Point(635, 91)
        Me.lblFabComp.Name = "lblFabComp"
        Me.lblFabComp.Size = New System.Drawing.Size(114, colFabricType)
        Me.lblFabComp.TabIndex = 190
        Me.lblFabComp.Text = "Fabric Composition"
        Me.lblFabComp.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(365, colWidth)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, colFabricType)
        Me.Label7.TabIndex = 188
        Me.Label7.Text = "Fabric Type"
        '
        'txtFabricQuality
        '
        Me.txtFabricQuality.AcceptsReturn = True
        Me.txtFabricQuality.BackColor = System.Drawing.SystemColors.Window
        Me.txtFabricQuality.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFabricQuality.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFabricQuality.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFabricQuality.Location = New System.Drawing.Point(801, 61)
        Me.txtFabricQuality.MaxLength = 50
        Me.txtFabricQuality.Name = "txtFabricQuality"
        Me.txtFabricQuality.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFabricQuality.Size = New System.Drawing.Size(229, colUnit)
        Me.txtFabricQuality.TabIndex = 189
        Me.txtFabricQuality.Visible = False
        '
        'lblFabricType
        '
        Me.lblFabricType.AutoSize = True
        Me.lblFabricType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFabricType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFabricType.Location = New System.Drawing.Point(635, 67)
        Me.lblFabricType.Name = "lblFabricType"
        Me.lblFabricType.Size = New System.Drawing.Size(85, colFabricType)
        Me.lblFabricType.TabIndex = 188
        Me.lblFabricType.Text = "Fabric Quality"
        Me.lblFabricType.Visible = False
        '
        'lblReceived
        '
        Me.lblReceived.AutoSize = True
        Me.lblReceived.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReceived.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceived.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblReceived.Location = New System.Drawing.Point(9, 67)
        Me.lblReceived.Name = "lblReceived"
        Me.lblReceived.Size = New System.Drawing.Size(48, colWidth)
        Me.lblReceived.TabIndex = 181
        Me.lblReceived.Text = "Supplier"
        Me.lblReceived.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblReceived.UseCompatibleTextRendering = True
        Me.lblReceived.Visible = False
        '
        'txtReceivedFrom
        '
        Me.txtReceivedFrom.AcceptsReturn = True
        Me.txtReceivedFrom.AcceptsTab = True
        Me.txtReceivedFrom.BackColor = System.Drawing.SystemColors.Window
        Me.txtReceivedFrom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReceivedFrom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceivedFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReceivedFrom.Location = New System.Drawing.Point(colSeason, 135)
        Me.txtReceivedFrom.MaxLength = 50
        Me.txtReceivedFrom.Name = "txtReceivedFrom"
        Me.txtReceivedFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReceivedFrom.Size = New System.Drawing.Size(92, colUnit)
        Me.txtReceivedFrom.TabIndex = 180
        Me.txtReceivedFrom.Visible = False
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.Color.White
        Me.txtBuyer.Location = New System.Drawing.Point(colSeason, 111)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(90, colUnit)
        Me.txtBuyer.TabIndex = 179
        Me.txtBuyer.Visible = False
        '
        'lblBuyer
        '
        Me.lblBuyer.AutoSize = True
        Me.lblBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBuyer.Location = New System.Drawing.Point(7, 42)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(39, colFabricType)
        Me.lblBuyer.TabIndex = 178
        Me.lblBuyer.Text = "Buyer"
        Me.lblBuyer.Visible = False
        '
        'lblChallanRef
        '
        Me.lblChallanRef.AutoSize = True
        Me.lblChallanRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChallanRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblChallanRef.Location = New System.Drawing.Point(466, 16)
        Me.lblChallanRef.Name = "lblChallanRef"
        Me.lblChallanRef.Size = New System.Drawing.Size(119, colFabricType)
        Me.lblChallanRef.TabIndex = 175
        Me.lblChallanRef.Text = "Supplier Challan No"
        Me.lblChallanRef.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(7, colcolor)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, colFabricType)
        Me.Label6.TabIndex = 173
        Me.Label6.Text = "Company"
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.Color.White
        Me.txtCompany.Enabled = False
        Me.txtCompany.Location = New System.Drawing.Point(73, colFabricQuality)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(288, colUnit)
        Me.txtCompany.TabIndex = 172
        '
        'txtSeason
        '
        Me.txtSeason.AcceptsReturn = True
        Me.txtSeason.BackColor = System.Drawing.SystemColors.Window
        Me.txtSeason.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSeason.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSeason.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSeason.Location = New System.Drawing.Point(132, 135)
        Me.txtSeason.MaxLength = 50
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSeason.Size = New System.Drawing.Size(colFabricType, colUnit)
        Me.txtSeason.TabIndex = 208
        Me.txtSeason.Visible = False
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeason.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSeason.Location = New System.Drawing.Point(8, 139)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(49, colFabricType)
        Me.lblSeason.TabIndex = 207
        Me.lblSeason.Text = "Season"
        Me.lblSeason.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblSeason.Visible = False
        '
        'txtDivision
        '
        Me.txtDivision.AcceptsReturn = True
        Me.txtDivision.BackColor = System.Drawing.SystemColors.Window
        Me.txtDivision.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDivision.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDivision.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDivision.Location = New System.Drawing.Point(132, 162)
        Me.txtDivision.MaxLength = 50
        Me.txtDivision.Name = "txtDivision"
        Me.txtDivision.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDivision.Size = New System.Drawing.Size(colFabricType, colUnit)
        Me.txtDivision.TabIndex = 199
        Me.txtDivision.Visible = False
        '
        'lblDivision
        '
        Me.lblDivision.AutoSize = True
        Me.lblDivision.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDivision.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDivision.Location = New System.Drawing.Point(8, 165)
        Me.lblDivision.Name = "lblDivision"
        Me.lblDivision.Size = New System.Drawing.Size(52, colFabricType)
        Me.lblDivision.TabIndex = 198
        Me.lblDivision.Text = "Division"
        Me.lblDivision.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblDivision.Visible = False
        '
        'txtStyle
        '
        Me.txtStyle.AcceptsReturn = True
        Me.txtStyle.BackColor = System.Drawing.SystemColors.Window
        Me.txtStyle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStyle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStyle.Location = New System.Drawing.Point(131, 110)
        Me.txtStyle.MaxLength = 50
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStyle.Size = New System.Drawing.Size(colFabricType, colUnit)
        Me.txtStyle.TabIndex = 185
        Me.txtStyle.Visible = False
        '
        'lblIpoNo
        '
        Me.lblIpoNo.AutoSize = True
        Me.lblIpoNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIpoNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblIpoNo.Location = New System.Drawing.Point(7, 114)
        Me.lblIpoNo.Name = "lblIpoNo"
        Me.lblIpoNo.Size = New System.Drawing.Size(86, colFabricType)
        Me.lblIpoNo.TabIndex = 184
        Me.lblIpoNo.Text = "IPO No /Style"
        Me.lblIpoNo.Visible = False
        '
        'txtSampleType
        '
        Me.txtSampleType.AcceptsReturn = True
        Me.txtSampleType.BackColor = System.Drawing.SystemColors.Window
        Me.txtSampleType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSampleType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSampleType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSampleType.Location = New System.Drawing.Point(131, 86)
        Me.txtSampleType.MaxLength = 50
        Me.txtSampleType.Name = "txtSampleType"
        Me.txtSampleType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSampleType.Size = New System.Drawing.Size(colFabricType, colUnit)
        Me.txtSampleType.TabIndex = 183
        Me.txtSampleType.Visible = False
        '
        'lblsampleType
        '
        Me.lblsampleType.AutoSize = True
        Me.lblsampleType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsampleType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblsampleType.Location = New System.Drawing.Point(7, 90)
        Me.lblsampleType.Name = "lblsampleType"
        Me.lblsampleType.Size = New System.Drawing.Size(80, colFabricType)
        Me.lblsampleType.TabIndex = 182
        Me.lblsampleType.Text = "Sample Type"
        Me.lblsampleType.Visible = False
        '
        'AlterFabricStockReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1284, 597)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.Name = "AlterFabricStockReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fabric Stock Alert Report"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlImage.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIssueQty.ResumeLayout(False)
        Me.pnlIssueQty.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridIssueDtl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbfilter.ResumeLayout(False)
        Me.gbfilter.PerformLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
