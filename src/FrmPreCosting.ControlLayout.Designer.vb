Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPreCosting))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.LabCaption = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabDetail = New System.Windows.Forms.TabControl
        Me.Fabric = New System.Windows.Forms.TabPage
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.txtNet4 = New System.Windows.Forms.Label
        Me.txtNet3 = New System.Windows.Forms.Label
        Me.txtNet2 = New System.Windows.Forms.Label
        Me.txtNet1 = New System.Windows.Forms.Label
        Me.txtGroup4 = New System.Windows.Forms.Label
        Me.txtGroup3 = New System.Windows.Forms.Label
        Me.txtGroup2 = New System.Windows.Forms.Label
        Me.txtGroup1 = New System.Windows.Forms.Label
        Me.BtnRefresh = New System.Windows.Forms.Button
        Me.txtNetPer = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblGroup4 = New System.Windows.Forms.Label
        Me.lblGroup3 = New System.Windows.Forms.Label
        Me.lblGroup2 = New System.Windows.Forms.Label
        Me.lblGroup1 = New System.Windows.Forms.Label
        Me.lblGrandTotal = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnAdd_Fab = New System.Windows.Forms.Button
        Me.btnSub_Fab = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GrdFabric = New AxFPSpread.AxvaSpread
        Me.Trims = New System.Windows.Forms.TabPage
        Me.TextBoxTemplateName = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.LblLoadAllBasicTrims = New System.Windows.Forms.LinkLabel
        Me.Label29 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.txtNetTrims = New System.Windows.Forms.Label
        Me.txtGrandtrims = New System.Windows.Forms.Label
        Me.txtNetPerTrims = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.GrdTrims = New AxFPSpread.AxvaSpread
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnAdd_Trims = New System.Windows.Forms.Button
        Me.btnSub_Trims = New System.Windows.Forms.Button
        Me.Process = New System.Windows.Forms.TabPage
        Me.Label30 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.txtNetProc = New System.Windows.Forms.Label
        Me.txtgrandProc = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNetPerProc = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GrdProcess = New AxFPSpread.AxvaSpread
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnAdd_Proc = New System.Windows.Forms.Button
        Me.btnSub_Proc = New System.Windows.Forms.Button
        Me.Misc = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.GrdMisc = New AxFPSpread.AxvaSpread
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.btnAdd_Misc = New System.Windows.Forms.Button
        Me.btnSub_Misc = New System.Windows.Forms.Button
        Me.Attachements = New System.Windows.Forms.TabPage
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.GrdAttach = New AxFPSpread.AxvaSpread
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnAdd_Attach = New System.Windows.Forms.Button
        Me.btnSub_Attach = New System.Windows.Forms.Button
        Me.Approval = New System.Windows.Forms.TabPage
        Me.pnlApproval = New System.Windows.Forms.Panel
        Me.lblApprovedDate = New System.Windows.Forms.Label
        Me.lblApprovedby = New System.Windows.Forms.Label
        Me.lblAppDt = New System.Windows.Forms.Label
        Me.label122 = New System.Windows.Forms.Label
        Me.lblAppUser = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.lblPaidByTorsatraAppVal = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.lblTorsatraPri4 = New System.Windows.Forms.Label
        Me.lblTorsatraPri2 = New System.Windows.Forms.Label
        Me.lblTorsatraPri3 = New System.Windows.Forms.Label
        Me.lblTorsatraPri1 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.Panel25 = New System.Windows.Forms.Panel
        Me.lblBuyerDiff = New System.Windows.Forms.Label
        Me.lblBuyAppVal = New System.Windows.Forms.Label
        Me.lblBuyTargetVal = New System.Windows.Forms.Label
        Me.lblFDiffVal = New System.Windows.Forms.Label
        Me.lblFApprovedval = New System.Windows.Forms.Label
        Me.lblFTargetVal = New System.Windows.Forms.Label
        Me.lblBuydiff = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblFDiff = New System.Windows.Forms.Label
        Me.lblFApproved = New System.Windows.Forms.Label
        Me.lblFTarget = New System.Windows.Forms.Label
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.lblBG4 = New System.Windows.Forms.Label
        Me.lblFG4 = New System.Windows.Forms.Label
        Me.lblAppgroup4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblBG3 = New System.Windows.Forms.Label
        Me.lblFG3 = New System.Windows.Forms.Label
        Me.lblBG2 = New System.Windows.Forms.Label
        Me.lblFG2 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.RbtnNotApp = New System.Windows.Forms.RadioButton
        Me.RbtnG4 = New System.Windows.Forms.RadioButton
        Me.RbtnG3 = New System.Windows.Forms.RadioButton
        Me.RbtnG2 = New System.Windows.Forms.RadioButton
        Me.RbtnG1 = New System.Windows.Forms.RadioButton
        Me.lblBG1 = New System.Windows.Forms.Label
        Me.lblFG1 = New System.Windows.Forms.Label
        Me.lblAppgroup3 = New System.Windows.Forms.Label
        Me.lblAppgroup2 = New System.Windows.Forms.Label
        Me.lblAppgroup1 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.labell = New System.Windows.Forms.Label
        Me.Image = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBoxImage = New System.Windows.Forms.GroupBox
        Me.lblnotfound = New System.Windows.Forms.LinkLabel
        Me.pbxPhoto = New System.Windows.Forms.PictureBox
        Me.BtnUpdate = New System.Windows.Forms.Button
        Me.BtnClearImg = New System.Windows.Forms.Button
        Me.BtnOpen = New System.Windows.Forms.Button
        Me.OtherCharges = New System.Windows.Forms.TabPage
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtTorsatraRate = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtFinalFacRate = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtTotFacRate = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.grdOtherCharges = New AxFPUSpreadADO.AxfpSpread
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtFactoryName = New System.Windows.Forms.TextBox
        Me.LabelFactory = New System.Windows.Forms.Label
        Me.ChckApp = New System.Windows.Forms.CheckBox
        Me.TextBoxRefNo = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.ChkAmendment = New System.Windows.Forms.CheckBox
        Me.txtCostSize = New System.Windows.Forms.TextBox
        Me.lblCostSize = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RbtnSample = New System.Windows.Forms.RadioButton
        Me.RbtnBulk = New System.Windows.Forms.RadioButton
        Me.GRPStatus = New System.Windows.Forms.GroupBox
        Me.RptnCancelled = New System.Windows.Forms.RadioButton
        Me.RptPipeline = New System.Windows.Forms.RadioButton
        Me.RbtnConfirm = New System.Windows.Forms.RadioButton
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblQty = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtDivision = New System.Windows.Forms.TextBox
        Me.lblDivision = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ChkRepeat = New System.Windows.Forms.CheckBox
        Me.txtUOM = New System.Windows.Forms.TextBox
        Me.txtCostNo = New System.Windows.Forms.TextBox
        Me.ChkGSP = New System.Windows.Forms.CheckBox
        Me.txtCurrency = New System.Windows.Forms.TextBox
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.txtTargetPrice2 = New System.Windows.Forms.TextBox
        Me.txttargetPrcice1 = New System.Windows.Forms.TextBox
        Me.txtPacking = New System.Windows.Forms.TextBox
        Me.lblPacking = New System.Windows.Forms.Label
        Me.txtFabric = New System.Windows.Forms.TextBox
        Me.lblFabric = New System.Windows.Forms.Label
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.lblGarment = New System.Windows.Forms.Label
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblUOM = New System.Windows.Forms.Label
        Me.DtpCostDate = New System.Windows.Forms.DateTimePicker
        Me.txtMerch = New System.Windows.Forms.TextBox
        Me.lblMerchandiser = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.lblStyle = New System.Windows.Forms.Label
        Me.lblCostNo = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.lblSeason = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblTargetPrice = New System.Windows.Forms.Label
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
        Me.tbPrint = New System.Windows.Forms.ToolBarButton
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.OFDImage = New System.Windows.Forms.OpenFileDialog
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabDetail.SuspendLayout()
        Me.Fabric.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GrdFabric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Trims.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.GrdTrims, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Process.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.GrdProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Misc.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.GrdMisc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.Attachements.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.GrdAttach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.Approval.SuspendLayout()
        Me.pnlApproval.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Image.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.GroupBoxImage.SuspendLayout()
        CType(Me.pbxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OtherCharges.SuspendLayout()
        Me.Panel20.SuspendLayout()
        CType(Me.grdOtherCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GRPStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LabelTrackChanges)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.tbrGeneral)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(931, 578)
        Me.Panel1.TabIndex = 0
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.White
        Me.LabelTrackChanges.Location = New System.Drawing.Point(808, 46)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 153
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.LabCaption)
        Me.Panel3.Location = New System.Drawing.Point(15, 44)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(904, 20)
        Me.Panel3.TabIndex = 152
        '
        'LabCaption
        '
        Me.LabCaption.AutoSize = True
        Me.LabCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabCaption.ForeColor = System.Drawing.Color.White
        Me.LabCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabCaption.Location = New System.Drawing.Point(8, 0)
        Me.LabCaption.Name = "LabCaption"
        Me.LabCaption.Size = New System.Drawing.Size(137, 15)
        Me.LabCaption.TabIndex = 0
        Me.LabCaption.Text = "           Pre Costing   "
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Location = New System.Drawing.Point(15, 52)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(904, 497)
        Me.Panel2.TabIndex = 117
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.TabDetail)
        Me.Panel5.Location = New System.Drawing.Point(8, 129)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(888, 350)
        Me.Panel5.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(2, 330)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(871, 18)
        Me.Label21.TabIndex = 164
        Me.Label21.Text = "      IS --> Import Source   LS --> Local Source   LFS --> Local  Free Source    IB" & _
            "S --> Import Buyer Source    "
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabDetail
        '
        Me.TabDetail.Controls.Add(Me.Fabric)
        Me.TabDetail.Controls.Add(Me.Trims)
        Me.TabDetail.Controls.Add(Me.Process)
        Me.TabDetail.Controls.Add(Me.Misc)
        Me.TabDetail.Controls.Add(Me.Attachements)
        Me.TabDetail.Controls.Add(Me.Approval)
        Me.TabDetail.Controls.Add(Me.Image)
        Me.TabDetail.Controls.Add(Me.OtherCharges)
        Me.TabDetail.Location = New System.Drawing.Point(0, 3)
        Me.TabDetail.Name = "TabDetail"
        Me.TabDetail.SelectedIndex = 0
        Me.TabDetail.Size = New System.Drawing.Size(877, 324)
        Me.TabDetail.TabIndex = 23
        '
        'Fabric
        '
        Me.Fabric.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Fabric.Controls.Add(Me.Label28)
        Me.Fabric.Controls.Add(Me.Label5)
        Me.Fabric.Controls.Add(Me.Panel8)
        Me.Fabric.Controls.Add(Me.GroupBox2)
        Me.Fabric.Controls.Add(Me.GrdFabric)
        Me.Fabric.Location = New System.Drawing.Point(4, 22)
        Me.Fabric.Name = "Fabric"
        Me.Fabric.Size = New System.Drawing.Size(869, 298)
        Me.Fabric.TabIndex = 0
        Me.Fabric.Text = "   Fabric      "
        Me.Fabric.ToolTipText = "Fabric"
        Me.Fabric.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(21, 34)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(12, 13)
        Me.Label28.TabIndex = 175
        Me.Label28.Text = "*"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 213)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(304, 13)
        Me.Label5.TabIndex = 162
        Me.Label5.Text = "Press F12-Copy row and Paste in Last Row in <Fabric Column>"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.txtNet4)
        Me.Panel8.Controls.Add(Me.txtNet3)
        Me.Panel8.Controls.Add(Me.txtNet2)
        Me.Panel8.Controls.Add(Me.txtNet1)
        Me.Panel8.Controls.Add(Me.txtGroup4)
        Me.Panel8.Controls.Add(Me.txtGroup3)
        Me.Panel8.Controls.Add(Me.txtGroup2)
        Me.Panel8.Controls.Add(Me.txtGroup1)
        Me.Panel8.Controls.Add(Me.BtnRefresh)
        Me.Panel8.Controls.Add(Me.txtNetPer)
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.lblGroup4)
        Me.Panel8.Controls.Add(Me.lblGroup3)
        Me.Panel8.Controls.Add(Me.lblGroup2)
        Me.Panel8.Controls.Add(Me.lblGroup1)
        Me.Panel8.Controls.Add(Me.lblGrandTotal)
        Me.Panel8.Location = New System.Drawing.Point(72, 229)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(794, 67)
        Me.Panel8.TabIndex = 161
        '
        'txtNet4
        '
        Me.txtNet4.BackColor = System.Drawing.Color.White
        Me.txtNet4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNet4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNet4.Location = New System.Drawing.Point(447, 38)
        Me.txtNet4.Name = "txtNet4"
        Me.txtNet4.Size = New System.Drawing.Size(73, 20)
        Me.txtNet4.TabIndex = 135
        Me.txtNet4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNet3
        '
        Me.txtNet3.BackColor = System.Drawing.Color.White
        Me.txtNet3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNet3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNet3.Location = New System.Drawing.Point(372, 38)
        Me.txtNet3.Name = "txtNet3"
        Me.txtNet3.Size = New System.Drawing.Size(73, 20)
        Me.txtNet3.TabIndex = 134
        Me.txtNet3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNet2
        '
        Me.txtNet2.BackColor = System.Drawing.Color.White
        Me.txtNet2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNet2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNet2.Location = New System.Drawing.Point(297, 38)
        Me.txtNet2.Name = "txtNet2"
        Me.txtNet2.Size = New System.Drawing.Size(73, 20)
        Me.txtNet2.TabIndex = 133
        Me.txtNet2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNet1
        '
        Me.txtNet1.BackColor = System.Drawing.Color.White
        Me.txtNet1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNet1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNet1.Location = New System.Drawing.Point(222, 38)
        Me.txtNet1.Name = "txtNet1"
        Me.txtNet1.Size = New System.Drawing.Size(73, 20)
        Me.txtNet1.TabIndex = 132
        Me.txtNet1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGroup4
        '
        Me.txtGroup4.BackColor = System.Drawing.Color.White
        Me.txtGroup4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroup4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroup4.Location = New System.Drawing.Point(447, 17)
        Me.txtGroup4.Name = "txtGroup4"
        Me.txtGroup4.Size = New System.Drawing.Size(73, 20)
        Me.txtGroup4.TabIndex = 131
        Me.txtGroup4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGroup3
        '
        Me.txtGroup3.BackColor = System.Drawing.Color.White
        Me.txtGroup3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroup3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroup3.Location = New System.Drawing.Point(372, 17)
        Me.txtGroup3.Name = "txtGroup3"
        Me.txtGroup3.Size = New System.Drawing.Size(73, 20)
        Me.txtGroup3.TabIndex = 130
        Me.txtGroup3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGroup2
        '
        Me.txtGroup2.BackColor = System.Drawing.Color.White
        Me.txtGroup2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroup2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroup2.Location = New System.Drawing.Point(297, 17)
        Me.txtGroup2.Name = "txtGroup2"
        Me.txtGroup2.Size = New System.Drawing.Size(73, 20)
        Me.txtGroup2.TabIndex = 129
        Me.txtGroup2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGroup1
        '
        Me.txtGroup1.BackColor = System.Drawing.Color.White
        Me.txtGroup1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroup1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroup1.Location = New System.Drawing.Point(222, 17)
        Me.txtGroup1.Name = "txtGroup1"
        Me.txtGroup1.Size = New System.Drawing.Size(73, 20)
        Me.txtGroup1.TabIndex = 128
        Me.txtGroup1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Location = New System.Drawing.Point(542, 15)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(54, 36)
        Me.BtnRefresh.TabIndex = 127
        Me.BtnRefresh.Text = "Refresh"
        Me.BtnRefresh.UseVisualStyleBackColor = True
        Me.BtnRefresh.Visible = False
        '
        'txtNetPer
        '
        Me.txtNetPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetPer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetPer.Location = New System.Drawing.Point(145, 38)
        Me.txtNetPer.MaxLength = 5
        Me.txtNetPer.Name = "txtNetPer"
        Me.txtNetPer.Size = New System.Drawing.Size(73, 21)
        Me.txtNetPer.TabIndex = 126
        Me.txtNetPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 13)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Net TTL (Allow %)"
        '
        'lblGroup4
        '
        Me.lblGroup4.AutoSize = True
        Me.lblGroup4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroup4.Location = New System.Drawing.Point(456, 1)
        Me.lblGroup4.Name = "lblGroup4"
        Me.lblGroup4.Size = New System.Drawing.Size(54, 13)
        Me.lblGroup4.TabIndex = 13
        Me.lblGroup4.Text = "Group4"
        Me.lblGroup4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGroup3
        '
        Me.lblGroup3.AutoSize = True
        Me.lblGroup3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroup3.Location = New System.Drawing.Point(382, 1)
        Me.lblGroup3.Name = "lblGroup3"
        Me.lblGroup3.Size = New System.Drawing.Size(54, 13)
        Me.lblGroup3.TabIndex = 12
        Me.lblGroup3.Text = "Group3"
        Me.lblGroup3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGroup2
        '
        Me.lblGroup2.AutoSize = True
        Me.lblGroup2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroup2.Location = New System.Drawing.Point(304, 1)
        Me.lblGroup2.Name = "lblGroup2"
        Me.lblGroup2.Size = New System.Drawing.Size(54, 13)
        Me.lblGroup2.TabIndex = 11
        Me.lblGroup2.Text = "Group2"
        Me.lblGroup2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGroup1
        '
        Me.lblGroup1.AutoSize = True
        Me.lblGroup1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroup1.Location = New System.Drawing.Point(232, 1)
        Me.lblGroup1.Name = "lblGroup1"
        Me.lblGroup1.Size = New System.Drawing.Size(54, 13)
        Me.lblGroup1.TabIndex = 10
        Me.lblGroup1.Text = "Group1"
        Me.lblGroup1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.AutoSize = True
        Me.lblGrandTotal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrandTotal.Location = New System.Drawing.Point(15, 18)
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Size = New System.Drawing.Size(79, 13)
        Me.lblGrandTotal.TabIndex = 9
        Me.lblGrandTotal.Text = "GrandTotal"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnAdd_Fab)
        Me.GroupBox2.Controls.Add(Me.btnSub_Fab)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 257)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(64, 32)
        Me.GroupBox2.TabIndex = 158
        Me.GroupBox2.TabStop = False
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
        Me.btnSub_Fab.ImageIndex = 1
        Me.btnSub_Fab.ImageList = Me.ImageList1
        Me.btnSub_Fab.Location = New System.Drawing.Point(32, 7)
        Me.btnSub_Fab.Name = "btnSub_Fab"
        Me.btnSub_Fab.Size = New System.Drawing.Size(26, 23)
        Me.btnSub_Fab.TabIndex = 158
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
        'GrdFabric
        '
        Me.GrdFabric.Location = New System.Drawing.Point(0, 0)
        Me.GrdFabric.Name = "GrdFabric"
        Me.GrdFabric.OcxState = CType(resources.GetObject("GrdFabric.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdFabric.Size = New System.Drawing.Size(869, 210)
        Me.GrdFabric.TabIndex = 155
        '
        'Trims
        '
        Me.Trims.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Trims.Controls.Add(Me.TextBoxTemplateName)
        Me.Trims.Controls.Add(Me.Label38)
        Me.Trims.Controls.Add(Me.LblLoadAllBasicTrims)
        Me.Trims.Controls.Add(Me.Label29)
        Me.Trims.Controls.Add(Me.Panel9)
        Me.Trims.Controls.Add(Me.GrdTrims)
        Me.Trims.Controls.Add(Me.GroupBox3)
        Me.Trims.Location = New System.Drawing.Point(4, 22)
        Me.Trims.Name = "Trims"
        Me.Trims.Size = New System.Drawing.Size(869, 298)
        Me.Trims.TabIndex = 1
        Me.Trims.Text = "     Trims     "
        Me.Trims.ToolTipText = "Trims"
        Me.Trims.UseVisualStyleBackColor = True
        '
        'TextBoxTemplateName
        '
        Me.TextBoxTemplateName.BackColor = System.Drawing.Color.White
        Me.TextBoxTemplateName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTemplateName.Location = New System.Drawing.Point(276, 4)
        Me.TextBoxTemplateName.Name = "TextBoxTemplateName"
        Me.TextBoxTemplateName.Size = New System.Drawing.Size(248, 21)
        Me.TextBoxTemplateName.TabIndex = 183
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(13, 9)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(141, 13)
        Me.Label38.TabIndex = 182
        Me.Label38.Text = "Trims Item Selection Options"
        '
        'LblLoadAllBasicTrims
        '
        Me.LblLoadAllBasicTrims.AutoSize = True
        Me.LblLoadAllBasicTrims.Location = New System.Drawing.Point(162, 9)
        Me.LblLoadAllBasicTrims.Name = "LblLoadAllBasicTrims"
        Me.LblLoadAllBasicTrims.Size = New System.Drawing.Size(108, 13)
        Me.LblLoadAllBasicTrims.TabIndex = 181
        Me.LblLoadAllBasicTrims.TabStop = True
        Me.LblLoadAllBasicTrims.Text = "Basic Trims Template"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(242, 46)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(12, 13)
        Me.Label29.TabIndex = 175
        Me.Label29.Text = "*"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.txtNetTrims)
        Me.Panel9.Controls.Add(Me.txtGrandtrims)
        Me.Panel9.Controls.Add(Me.txtNetPerTrims)
        Me.Panel9.Controls.Add(Me.Label4)
        Me.Panel9.Controls.Add(Me.Label9)
        Me.Panel9.Location = New System.Drawing.Point(72, 243)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(592, 52)
        Me.Panel9.TabIndex = 162
        '
        'txtNetTrims
        '
        Me.txtNetTrims.BackColor = System.Drawing.Color.White
        Me.txtNetTrims.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetTrims.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetTrims.Location = New System.Drawing.Point(207, 26)
        Me.txtNetTrims.Name = "txtNetTrims"
        Me.txtNetTrims.Size = New System.Drawing.Size(73, 20)
        Me.txtNetTrims.TabIndex = 128
        Me.txtNetTrims.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGrandtrims
        '
        Me.txtGrandtrims.BackColor = System.Drawing.Color.White
        Me.txtGrandtrims.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrandtrims.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrandtrims.Location = New System.Drawing.Point(207, 4)
        Me.txtGrandtrims.Name = "txtGrandtrims"
        Me.txtGrandtrims.Size = New System.Drawing.Size(73, 20)
        Me.txtGrandtrims.TabIndex = 127
        Me.txtGrandtrims.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNetPerTrims
        '
        Me.txtNetPerTrims.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetPerTrims.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetPerTrims.Location = New System.Drawing.Point(137, 25)
        Me.txtNetPerTrims.MaxLength = 5
        Me.txtNetPerTrims.Name = "txtNetPerTrims"
        Me.txtNetPerTrims.Size = New System.Drawing.Size(60, 21)
        Me.txtNetPerTrims.TabIndex = 126
        Me.txtNetPerTrims.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 13)
        Me.Label4.TabIndex = 125
        Me.Label4.Text = "Net TTL (Allow %)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(-1, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "GrandTotal"
        '
        'GrdTrims
        '
        Me.GrdTrims.Location = New System.Drawing.Point(0, 38)
        Me.GrdTrims.Name = "GrdTrims"
        Me.GrdTrims.OcxState = CType(resources.GetObject("GrdTrims.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdTrims.Size = New System.Drawing.Size(866, 203)
        Me.GrdTrims.TabIndex = 156
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnAdd_Trims)
        Me.GroupBox3.Controls.Add(Me.btnSub_Trims)
        Me.GroupBox3.Location = New System.Drawing.Point(1, 263)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(64, 32)
        Me.GroupBox3.TabIndex = 159
        Me.GroupBox3.TabStop = False
        '
        'btnAdd_Trims
        '
        Me.btnAdd_Trims.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAdd_Trims.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd_Trims.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAdd_Trims.Image = CType(resources.GetObject("btnAdd_Trims.Image"), System.Drawing.Image)
        Me.btnAdd_Trims.Location = New System.Drawing.Point(4, 8)
        Me.btnAdd_Trims.Name = "btnAdd_Trims"
        Me.btnAdd_Trims.Size = New System.Drawing.Size(24, 20)
        Me.btnAdd_Trims.TabIndex = 159
        Me.btnAdd_Trims.UseVisualStyleBackColor = False
        '
        'btnSub_Trims
        '
        Me.btnSub_Trims.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSub_Trims.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSub_Trims.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSub_Trims.ImageIndex = 1
        Me.btnSub_Trims.ImageList = Me.ImageList1
        Me.btnSub_Trims.Location = New System.Drawing.Point(32, 7)
        Me.btnSub_Trims.Name = "btnSub_Trims"
        Me.btnSub_Trims.Size = New System.Drawing.Size(26, 23)
        Me.btnSub_Trims.TabIndex = 158
        '
        'Process
        '
        Me.Process.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Process.Controls.Add(Me.Label30)
        Me.Process.Controls.Add(Me.Panel10)
        Me.Process.Controls.Add(Me.GrdProcess)
        Me.Process.Controls.Add(Me.GroupBox4)
        Me.Process.Location = New System.Drawing.Point(4, 22)
        Me.Process.Name = "Process"
        Me.Process.Size = New System.Drawing.Size(869, 298)
        Me.Process.TabIndex = 2
        Me.Process.Text = "    Process    "
        Me.Process.ToolTipText = "Process"
        Me.Process.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(22, 34)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(12, 13)
        Me.Label30.TabIndex = 175
        Me.Label30.Text = "*"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.txtNetProc)
        Me.Panel10.Controls.Add(Me.txtgrandProc)
        Me.Panel10.Controls.Add(Me.Label3)
        Me.Panel10.Controls.Add(Me.txtNetPerProc)
        Me.Panel10.Controls.Add(Me.Label6)
        Me.Panel10.Location = New System.Drawing.Point(74, 228)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(792, 67)
        Me.Panel10.TabIndex = 163
        '
        'txtNetProc
        '
        Me.txtNetProc.BackColor = System.Drawing.Color.White
        Me.txtNetProc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetProc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetProc.Location = New System.Drawing.Point(212, 41)
        Me.txtNetProc.Name = "txtNetProc"
        Me.txtNetProc.Size = New System.Drawing.Size(73, 20)
        Me.txtNetProc.TabIndex = 130
        Me.txtNetProc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtgrandProc
        '
        Me.txtgrandProc.BackColor = System.Drawing.Color.White
        Me.txtgrandProc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtgrandProc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtgrandProc.Location = New System.Drawing.Point(212, 20)
        Me.txtgrandProc.Name = "txtgrandProc"
        Me.txtgrandProc.Size = New System.Drawing.Size(73, 20)
        Me.txtgrandProc.TabIndex = 129
        Me.txtgrandProc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 13)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Net TTL (Allow %)"
        '
        'txtNetPerProc
        '
        Me.txtNetPerProc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetPerProc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetPerProc.Location = New System.Drawing.Point(146, 41)
        Me.txtNetPerProc.MaxLength = 5
        Me.txtNetPerProc.Name = "txtNetPerProc"
        Me.txtNetPerProc.Size = New System.Drawing.Size(60, 21)
        Me.txtNetPerProc.TabIndex = 126
        Me.txtNetPerProc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "GrandTotal"
        '
        'GrdProcess
        '
        Me.GrdProcess.Location = New System.Drawing.Point(0, 0)
        Me.GrdProcess.Name = "GrdProcess"
        Me.GrdProcess.OcxState = CType(resources.GetObject("GrdProcess.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdProcess.Size = New System.Drawing.Size(869, 226)
        Me.GrdProcess.TabIndex = 157
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnAdd_Proc)
        Me.GroupBox4.Controls.Add(Me.btnSub_Proc)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 263)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(64, 32)
        Me.GroupBox4.TabIndex = 159
        Me.GroupBox4.TabStop = False
        '
        'btnAdd_Proc
        '
        Me.btnAdd_Proc.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAdd_Proc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd_Proc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAdd_Proc.Image = CType(resources.GetObject("btnAdd_Proc.Image"), System.Drawing.Image)
        Me.btnAdd_Proc.Location = New System.Drawing.Point(4, 8)
        Me.btnAdd_Proc.Name = "btnAdd_Proc"
        Me.btnAdd_Proc.Size = New System.Drawing.Size(24, 20)
        Me.btnAdd_Proc.TabIndex = 159
        Me.btnAdd_Proc.UseVisualStyleBackColor = False
        '
        'btnSub_Proc
        '
        Me.btnSub_Proc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSub_Proc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSub_Proc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSub_Proc.ImageIndex = 1
        Me.btnSub_Proc.ImageList = Me.ImageList1
        Me.btnSub_Proc.Location = New System.Drawing.Point(32, 7)
        Me.btnSub_Proc.Name = "btnSub_Proc"
        Me.btnSub_Proc.Size = New System.Drawing.Size(26, 23)
        Me.btnSub_Proc.TabIndex = 158
        '
        'Misc
        '
        Me.Misc.Controls.Add(Me.Panel6)
        Me.Misc.Location = New System.Drawing.Point(4, 22)
        Me.Misc.Name = "Misc"
        Me.Misc.Size = New System.Drawing.Size(869, 298)
        Me.Misc.TabIndex = 3
        Me.Misc.Text = "Summary"
        Me.Misc.ToolTipText = "Summary"
        Me.Misc.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel6.Controls.Add(Me.GrdMisc)
        Me.Panel6.Controls.Add(Me.GroupBox5)
        Me.Panel6.Location = New System.Drawing.Point(-8, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(877, 302)
        Me.Panel6.TabIndex = 0
        '
        'GrdMisc
        '
        Me.GrdMisc.Location = New System.Drawing.Point(8, 0)
        Me.GrdMisc.Name = "GrdMisc"
        Me.GrdMisc.OcxState = CType(resources.GetObject("GrdMisc.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdMisc.Size = New System.Drawing.Size(866, 240)
        Me.GrdMisc.TabIndex = 158
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnAdd_Misc)
        Me.GroupBox5.Controls.Add(Me.btnSub_Misc)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 235)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(64, 32)
        Me.GroupBox5.TabIndex = 159
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Visible = False
        '
        'btnAdd_Misc
        '
        Me.btnAdd_Misc.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAdd_Misc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd_Misc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAdd_Misc.Image = CType(resources.GetObject("btnAdd_Misc.Image"), System.Drawing.Image)
        Me.btnAdd_Misc.Location = New System.Drawing.Point(4, 8)
        Me.btnAdd_Misc.Name = "btnAdd_Misc"
        Me.btnAdd_Misc.Size = New System.Drawing.Size(24, 20)
        Me.btnAdd_Misc.TabIndex = 159
        Me.btnAdd_Misc.UseVisualStyleBackColor = False
        '
        'btnSub_Misc
        '
        Me.btnSub_Misc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSub_Misc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSub_Misc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSub_Misc.ImageIndex = 1
        Me.btnSub_Misc.ImageList = Me.ImageList1
        Me.btnSub_Misc.Location = New System.Drawing.Point(32, 7)
        Me.btnSub_Misc.Name = "btnSub_Misc"
        Me.btnSub_Misc.Size = New System.Drawing.Size(26, 23)
        Me.btnSub_Misc.TabIndex = 158
        '
        'Attachements
        '
        Me.Attachements.Controls.Add(Me.Panel7)
        Me.Attachements.Location = New System.Drawing.Point(4, 22)
        Me.Attachements.Name = "Attachements"
        Me.Attachements.Size = New System.Drawing.Size(869, 298)
        Me.Attachements.TabIndex = 4
        Me.Attachements.Text = "  Attachements  "
        Me.Attachements.ToolTipText = "Attachements"
        Me.Attachements.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel7.Controls.Add(Me.GrdAttach)
        Me.Panel7.Controls.Add(Me.GroupBox6)
        Me.Panel7.Location = New System.Drawing.Point(-8, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(881, 299)
        Me.Panel7.TabIndex = 0
        '
        'GrdAttach
        '
        Me.GrdAttach.Location = New System.Drawing.Point(13, 3)
        Me.GrdAttach.Name = "GrdAttach"
        Me.GrdAttach.OcxState = CType(resources.GetObject("GrdAttach.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdAttach.Size = New System.Drawing.Size(794, 168)
        Me.GrdAttach.TabIndex = 159
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnAdd_Attach)
        Me.GroupBox6.Controls.Add(Me.btnSub_Attach)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 169)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(64, 32)
        Me.GroupBox6.TabIndex = 160
        Me.GroupBox6.TabStop = False
        '
        'btnAdd_Attach
        '
        Me.btnAdd_Attach.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAdd_Attach.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd_Attach.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAdd_Attach.Image = CType(resources.GetObject("btnAdd_Attach.Image"), System.Drawing.Image)
        Me.btnAdd_Attach.Location = New System.Drawing.Point(4, 6)
        Me.btnAdd_Attach.Name = "btnAdd_Attach"
        Me.btnAdd_Attach.Size = New System.Drawing.Size(24, 20)
        Me.btnAdd_Attach.TabIndex = 159
        Me.btnAdd_Attach.UseVisualStyleBackColor = False
        '
        'btnSub_Attach
        '
        Me.btnSub_Attach.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSub_Attach.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSub_Attach.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSub_Attach.ImageIndex = 1
        Me.btnSub_Attach.ImageList = Me.ImageList1
        Me.btnSub_Attach.Location = New System.Drawing.Point(32, 5)
        Me.btnSub_Attach.Name = "btnSub_Attach"
        Me.btnSub_Attach.Size = New System.Drawing.Size(26, 23)
        Me.btnSub_Attach.TabIndex = 158
        '
        'Approval
        '
        Me.Approval.Controls.Add(Me.pnlApproval)
        Me.Approval.Location = New System.Drawing.Point(4, 22)
        Me.Approval.Name = "Approval"
        Me.Approval.Size = New System.Drawing.Size(869, 298)
        Me.Approval.TabIndex = 5
        Me.Approval.Text = "     Approval  "
        Me.Approval.UseVisualStyleBackColor = True
        '
        'pnlApproval
        '
        Me.pnlApproval.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlApproval.Controls.Add(Me.lblApprovedDate)
        Me.pnlApproval.Controls.Add(Me.lblApprovedby)
        Me.pnlApproval.Controls.Add(Me.lblAppDt)
        Me.pnlApproval.Controls.Add(Me.label122)
        Me.pnlApproval.Controls.Add(Me.lblAppUser)
        Me.pnlApproval.Controls.Add(Me.Label14)
        Me.pnlApproval.Controls.Add(Me.Panel12)
        Me.pnlApproval.Location = New System.Drawing.Point(-7, 1)
        Me.pnlApproval.Name = "pnlApproval"
        Me.pnlApproval.Size = New System.Drawing.Size(880, 297)
        Me.pnlApproval.TabIndex = 0
        '
        'lblApprovedDate
        '
        Me.lblApprovedDate.Location = New System.Drawing.Point(457, 219)
        Me.lblApprovedDate.Name = "lblApprovedDate"
        Me.lblApprovedDate.Size = New System.Drawing.Size(192, 17)
        Me.lblApprovedDate.TabIndex = 34
        '
        'lblApprovedby
        '
        Me.lblApprovedby.Location = New System.Drawing.Point(135, 219)
        Me.lblApprovedby.Name = "lblApprovedby"
        Me.lblApprovedby.Size = New System.Drawing.Size(192, 16)
        Me.lblApprovedby.TabIndex = 33
        '
        'lblAppDt
        '
        Me.lblAppDt.AutoSize = True
        Me.lblAppDt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppDt.Location = New System.Drawing.Point(457, 220)
        Me.lblAppDt.Name = "lblAppDt"
        Me.lblAppDt.Size = New System.Drawing.Size(0, 13)
        Me.lblAppDt.TabIndex = 32
        '
        'label122
        '
        Me.label122.AutoSize = True
        Me.label122.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label122.Location = New System.Drawing.Point(337, 220)
        Me.label122.Name = "label122"
        Me.label122.Size = New System.Drawing.Size(116, 13)
        Me.label122.TabIndex = 19
        Me.label122.Text = "Approved Date  :"
        '
        'lblAppUser
        '
        Me.lblAppUser.AutoSize = True
        Me.lblAppUser.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppUser.Location = New System.Drawing.Point(139, 220)
        Me.lblAppUser.Name = "lblAppUser"
        Me.lblAppUser.Size = New System.Drawing.Size(0, 13)
        Me.lblAppUser.TabIndex = 18
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(27, 220)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(106, 13)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Approved By   :"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.lblPaidByTorsatraAppVal)
        Me.Panel12.Controls.Add(Me.Label41)
        Me.Panel12.Controls.Add(Me.Label39)
        Me.Panel12.Controls.Add(Me.lblTorsatraPri4)
        Me.Panel12.Controls.Add(Me.lblTorsatraPri2)
        Me.Panel12.Controls.Add(Me.lblTorsatraPri3)
        Me.Panel12.Controls.Add(Me.lblTorsatraPri1)
        Me.Panel12.Controls.Add(Me.Label40)
        Me.Panel12.Controls.Add(Me.Panel24)
        Me.Panel12.Controls.Add(Me.lblBuyerDiff)
        Me.Panel12.Controls.Add(Me.lblBuyAppVal)
        Me.Panel12.Controls.Add(Me.lblBuyTargetVal)
        Me.Panel12.Controls.Add(Me.lblFDiffVal)
        Me.Panel12.Controls.Add(Me.lblFApprovedval)
        Me.Panel12.Controls.Add(Me.lblFTargetVal)
        Me.Panel12.Controls.Add(Me.lblBuydiff)
        Me.Panel12.Controls.Add(Me.Label15)
        Me.Panel12.Controls.Add(Me.Label16)
        Me.Panel12.Controls.Add(Me.lblFDiff)
        Me.Panel12.Controls.Add(Me.lblFApproved)
        Me.Panel12.Controls.Add(Me.lblFTarget)
        Me.Panel12.Controls.Add(Me.Panel19)
        Me.Panel12.Controls.Add(Me.Label13)
        Me.Panel12.Controls.Add(Me.Label12)
        Me.Panel12.Controls.Add(Me.Panel18)
        Me.Panel12.Controls.Add(Me.Panel17)
        Me.Panel12.Controls.Add(Me.Panel16)
        Me.Panel12.Controls.Add(Me.Panel15)
        Me.Panel12.Controls.Add(Me.Panel14)
        Me.Panel12.Controls.Add(Me.Panel13)
        Me.Panel12.Controls.Add(Me.lblBG4)
        Me.Panel12.Controls.Add(Me.lblFG4)
        Me.Panel12.Controls.Add(Me.lblAppgroup4)
        Me.Panel12.Controls.Add(Me.Label10)
        Me.Panel12.Controls.Add(Me.lblBG3)
        Me.Panel12.Controls.Add(Me.lblFG3)
        Me.Panel12.Controls.Add(Me.lblBG2)
        Me.Panel12.Controls.Add(Me.lblFG2)
        Me.Panel12.Controls.Add(Me.GroupBox7)
        Me.Panel12.Controls.Add(Me.lblBG1)
        Me.Panel12.Controls.Add(Me.lblFG1)
        Me.Panel12.Controls.Add(Me.lblAppgroup3)
        Me.Panel12.Controls.Add(Me.lblAppgroup2)
        Me.Panel12.Controls.Add(Me.lblAppgroup1)
        Me.Panel12.Controls.Add(Me.Label11)
        Me.Panel12.Controls.Add(Me.Label8)
        Me.Panel12.Controls.Add(Me.Label7)
        Me.Panel12.Controls.Add(Me.labell)
        Me.Panel12.Location = New System.Drawing.Point(21, 7)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(852, 202)
        Me.Panel12.TabIndex = 1
        '
        'lblPaidByTorsatraAppVal
        '
        Me.lblPaidByTorsatraAppVal.AutoSize = True
        Me.lblPaidByTorsatraAppVal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidByTorsatraAppVal.Location = New System.Drawing.Point(698, 175)
        Me.lblPaidByTorsatraAppVal.Name = "lblPaidByTorsatraAppVal"
        Me.lblPaidByTorsatraAppVal.Size = New System.Drawing.Size(35, 13)
        Me.lblPaidByTorsatraAppVal.TabIndex = 50
        Me.lblPaidByTorsatraAppVal.Text = "0.00"
        Me.lblPaidByTorsatraAppVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(685, 138)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(70, 13)
        Me.Label41.TabIndex = 49
        Me.Label41.Text = "Approved"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(654, 113)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(140, 13)
        Me.Label39.TabIndex = 48
        Me.Label39.Text = "Paid By Torsatra Price"
        '
        'lblTorsatraPri4
        '
        Me.lblTorsatraPri4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTorsatraPri4.Location = New System.Drawing.Point(656, 90)
        Me.lblTorsatraPri4.Name = "lblTorsatraPri4"
        Me.lblTorsatraPri4.Size = New System.Drawing.Size(82, 13)
        Me.lblTorsatraPri4.TabIndex = 47
        Me.lblTorsatraPri4.Text = "0.00"
        Me.lblTorsatraPri4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTorsatraPri2
        '
        Me.lblTorsatraPri2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTorsatraPri2.Location = New System.Drawing.Point(656, 50)
        Me.lblTorsatraPri2.Name = "lblTorsatraPri2"
        Me.lblTorsatraPri2.Size = New System.Drawing.Size(82, 13)
        Me.lblTorsatraPri2.TabIndex = 46
        Me.lblTorsatraPri2.Text = "0.00"
        Me.lblTorsatraPri2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTorsatraPri3
        '
        Me.lblTorsatraPri3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTorsatraPri3.Location = New System.Drawing.Point(656, 71)
        Me.lblTorsatraPri3.Name = "lblTorsatraPri3"
        Me.lblTorsatraPri3.Size = New System.Drawing.Size(82, 13)
        Me.lblTorsatraPri3.TabIndex = 45
        Me.lblTorsatraPri3.Text = "0.00"
        Me.lblTorsatraPri3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTorsatraPri1
        '
        Me.lblTorsatraPri1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTorsatraPri1.Location = New System.Drawing.Point(657, 30)
        Me.lblTorsatraPri1.Name = "lblTorsatraPri1"
        Me.lblTorsatraPri1.Size = New System.Drawing.Size(82, 13)
        Me.lblTorsatraPri1.TabIndex = 44
        Me.lblTorsatraPri1.Text = "0.00"
        Me.lblTorsatraPri1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(630, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(103, 13)
        Me.Label40.TabIndex = 43
        Me.Label40.Text = "Paid By Torsatra"
        '
        'Panel24
        '
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.Controls.Add(Me.Panel25)
        Me.Panel24.Location = New System.Drawing.Point(745, 0)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(1, 110)
        Me.Panel24.TabIndex = 41
        '
        'Panel25
        '
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel25.Location = New System.Drawing.Point(35, -1)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(1, 110)
        Me.Panel25.TabIndex = 24
        '
        'lblBuyerDiff
        '
        Me.lblBuyerDiff.AutoSize = True
        Me.lblBuyerDiff.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyerDiff.Location = New System.Drawing.Point(571, 175)
        Me.lblBuyerDiff.Name = "lblBuyerDiff"
        Me.lblBuyerDiff.Size = New System.Drawing.Size(35, 13)
        Me.lblBuyerDiff.TabIndex = 39
        Me.lblBuyerDiff.Text = "0.00"
        Me.lblBuyerDiff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBuyAppVal
        '
        Me.lblBuyAppVal.AutoSize = True
        Me.lblBuyAppVal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyAppVal.Location = New System.Drawing.Point(473, 175)
        Me.lblBuyAppVal.Name = "lblBuyAppVal"
        Me.lblBuyAppVal.Size = New System.Drawing.Size(35, 13)
        Me.lblBuyAppVal.TabIndex = 38
        Me.lblBuyAppVal.Text = "0.00"
        Me.lblBuyAppVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBuyTargetVal
        '
        Me.lblBuyTargetVal.AutoSize = True
        Me.lblBuyTargetVal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyTargetVal.Location = New System.Drawing.Point(348, 175)
        Me.lblBuyTargetVal.Name = "lblBuyTargetVal"
        Me.lblBuyTargetVal.Size = New System.Drawing.Size(35, 13)
        Me.lblBuyTargetVal.TabIndex = 37
        Me.lblBuyTargetVal.Text = "0.00"
        Me.lblBuyTargetVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFDiffVal
        '
        Me.lblFDiffVal.AutoSize = True
        Me.lblFDiffVal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFDiffVal.Location = New System.Drawing.Point(250, 175)
        Me.lblFDiffVal.Name = "lblFDiffVal"
        Me.lblFDiffVal.Size = New System.Drawing.Size(35, 13)
        Me.lblFDiffVal.TabIndex = 36
        Me.lblFDiffVal.Text = "0.00"
        Me.lblFDiffVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFApprovedval
        '
        Me.lblFApprovedval.AutoSize = True
        Me.lblFApprovedval.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFApprovedval.Location = New System.Drawing.Point(164, 175)
        Me.lblFApprovedval.Name = "lblFApprovedval"
        Me.lblFApprovedval.Size = New System.Drawing.Size(35, 13)
        Me.lblFApprovedval.TabIndex = 35
        Me.lblFApprovedval.Text = "0.00"
        Me.lblFApprovedval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFTargetVal
        '
        Me.lblFTargetVal.AutoSize = True
        Me.lblFTargetVal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFTargetVal.Location = New System.Drawing.Point(38, 175)
        Me.lblFTargetVal.Name = "lblFTargetVal"
        Me.lblFTargetVal.Size = New System.Drawing.Size(35, 13)
        Me.lblFTargetVal.TabIndex = 34
        Me.lblFTargetVal.Text = "0.00"
        Me.lblFTargetVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBuydiff
        '
        Me.lblBuydiff.AutoSize = True
        Me.lblBuydiff.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuydiff.Location = New System.Drawing.Point(572, 138)
        Me.lblBuydiff.Name = "lblBuydiff"
        Me.lblBuydiff.Size = New System.Drawing.Size(34, 13)
        Me.lblBuydiff.TabIndex = 33
        Me.lblBuydiff.Text = "Diff."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(438, 138)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Approved"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(333, 138)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 13)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Target"
        '
        'lblFDiff
        '
        Me.lblFDiff.AutoSize = True
        Me.lblFDiff.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFDiff.Location = New System.Drawing.Point(251, 138)
        Me.lblFDiff.Name = "lblFDiff"
        Me.lblFDiff.Size = New System.Drawing.Size(34, 13)
        Me.lblFDiff.TabIndex = 30
        Me.lblFDiff.Text = "Diff."
        '
        'lblFApproved
        '
        Me.lblFApproved.AutoSize = True
        Me.lblFApproved.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFApproved.Location = New System.Drawing.Point(129, 138)
        Me.lblFApproved.Name = "lblFApproved"
        Me.lblFApproved.Size = New System.Drawing.Size(70, 13)
        Me.lblFApproved.TabIndex = 29
        Me.lblFApproved.Text = "Approved"
        '
        'lblFTarget
        '
        Me.lblFTarget.AutoSize = True
        Me.lblFTarget.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFTarget.Location = New System.Drawing.Point(23, 138)
        Me.lblFTarget.Name = "lblFTarget"
        Me.lblFTarget.Size = New System.Drawing.Size(50, 13)
        Me.lblFTarget.TabIndex = 28
        Me.lblFTarget.Text = "Target"
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Location = New System.Drawing.Point(-2, 157)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(852, 1)
        Me.Panel19.TabIndex = 27
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(438, 113)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 13)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Buyer Price"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(117, 113)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Factory Price"
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Location = New System.Drawing.Point(-2, 131)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(852, 1)
        Me.Panel18.TabIndex = 24
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.Panel21)
        Me.Panel17.Location = New System.Drawing.Point(610, 0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(1, 217)
        Me.Panel17.TabIndex = 23
        '
        'Panel21
        '
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Location = New System.Drawing.Point(35, -1)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(1, 110)
        Me.Panel21.TabIndex = 24
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Location = New System.Drawing.Point(485, -1)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(1, 110)
        Me.Panel16.TabIndex = 22
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Location = New System.Drawing.Point(325, -1)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(1, 217)
        Me.Panel15.TabIndex = 21
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(-2, 21)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(852, 1)
        Me.Panel14.TabIndex = 20
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Location = New System.Drawing.Point(-2, 109)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(851, 1)
        Me.Panel13.TabIndex = 19
        '
        'lblBG4
        '
        Me.lblBG4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBG4.Location = New System.Drawing.Point(517, 87)
        Me.lblBG4.Name = "lblBG4"
        Me.lblBG4.Size = New System.Drawing.Size(82, 13)
        Me.lblBG4.TabIndex = 18
        Me.lblBG4.Text = "0.00"
        Me.lblBG4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFG4
        '
        Me.lblFG4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFG4.Location = New System.Drawing.Point(379, 87)
        Me.lblFG4.Name = "lblFG4"
        Me.lblFG4.Size = New System.Drawing.Size(94, 13)
        Me.lblFG4.TabIndex = 17
        Me.lblFG4.Text = "0.00"
        Me.lblFG4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAppgroup4
        '
        Me.lblAppgroup4.AutoSize = True
        Me.lblAppgroup4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppgroup4.Location = New System.Drawing.Point(5, 85)
        Me.lblAppgroup4.Name = "lblAppgroup4"
        Me.lblAppgroup4.Size = New System.Drawing.Size(48, 13)
        Me.lblAppgroup4.TabIndex = 16
        Me.lblAppgroup4.Text = "Fabric"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(754, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Approved"
        '
        'lblBG3
        '
        Me.lblBG3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBG3.Location = New System.Drawing.Point(517, 67)
        Me.lblBG3.Name = "lblBG3"
        Me.lblBG3.Size = New System.Drawing.Size(82, 13)
        Me.lblBG3.TabIndex = 15
        Me.lblBG3.Text = "0.00"
        Me.lblBG3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFG3
        '
        Me.lblFG3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFG3.Location = New System.Drawing.Point(379, 67)
        Me.lblFG3.Name = "lblFG3"
        Me.lblFG3.Size = New System.Drawing.Size(94, 13)
        Me.lblFG3.TabIndex = 14
        Me.lblFG3.Text = "0.00"
        Me.lblFG3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBG2
        '
        Me.lblBG2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBG2.Location = New System.Drawing.Point(517, 47)
        Me.lblBG2.Name = "lblBG2"
        Me.lblBG2.Size = New System.Drawing.Size(82, 13)
        Me.lblBG2.TabIndex = 13
        Me.lblBG2.Text = "0.00"
        Me.lblBG2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFG2
        '
        Me.lblFG2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFG2.Location = New System.Drawing.Point(379, 47)
        Me.lblFG2.Name = "lblFG2"
        Me.lblFG2.Size = New System.Drawing.Size(94, 13)
        Me.lblFG2.TabIndex = 12
        Me.lblFG2.Text = "0.00"
        Me.lblFG2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RbtnNotApp)
        Me.GroupBox7.Controls.Add(Me.RbtnG4)
        Me.GroupBox7.Controls.Add(Me.RbtnG3)
        Me.GroupBox7.Controls.Add(Me.RbtnG2)
        Me.GroupBox7.Controls.Add(Me.RbtnG1)
        Me.GroupBox7.Location = New System.Drawing.Point(748, 17)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(98, 89)
        Me.GroupBox7.TabIndex = 11
        Me.GroupBox7.TabStop = False
        '
        'RbtnNotApp
        '
        Me.RbtnNotApp.AutoSize = True
        Me.RbtnNotApp.Checked = True
        Me.RbtnNotApp.Location = New System.Drawing.Point(3, 10)
        Me.RbtnNotApp.Name = "RbtnNotApp"
        Me.RbtnNotApp.Size = New System.Drawing.Size(67, 17)
        Me.RbtnNotApp.TabIndex = 41
        Me.RbtnNotApp.TabStop = True
        Me.RbtnNotApp.Text = "Not App."
        Me.RbtnNotApp.UseVisualStyleBackColor = True
        '
        'RbtnG4
        '
        Me.RbtnG4.AutoSize = True
        Me.RbtnG4.Location = New System.Drawing.Point(77, 70)
        Me.RbtnG4.Name = "RbtnG4"
        Me.RbtnG4.Size = New System.Drawing.Size(14, 13)
        Me.RbtnG4.TabIndex = 3
        Me.RbtnG4.TabStop = True
        Me.RbtnG4.UseVisualStyleBackColor = True
        '
        'RbtnG3
        '
        Me.RbtnG3.AutoSize = True
        Me.RbtnG3.Location = New System.Drawing.Point(77, 51)
        Me.RbtnG3.Name = "RbtnG3"
        Me.RbtnG3.Size = New System.Drawing.Size(14, 13)
        Me.RbtnG3.TabIndex = 2
        Me.RbtnG3.TabStop = True
        Me.RbtnG3.UseVisualStyleBackColor = True
        '
        'RbtnG2
        '
        Me.RbtnG2.AutoSize = True
        Me.RbtnG2.Location = New System.Drawing.Point(77, 32)
        Me.RbtnG2.Name = "RbtnG2"
        Me.RbtnG2.Size = New System.Drawing.Size(14, 13)
        Me.RbtnG2.TabIndex = 1
        Me.RbtnG2.TabStop = True
        Me.RbtnG2.UseVisualStyleBackColor = True
        '
        'RbtnG1
        '
        Me.RbtnG1.AutoSize = True
        Me.RbtnG1.Location = New System.Drawing.Point(77, 12)
        Me.RbtnG1.Name = "RbtnG1"
        Me.RbtnG1.Size = New System.Drawing.Size(14, 13)
        Me.RbtnG1.TabIndex = 0
        Me.RbtnG1.TabStop = True
        Me.RbtnG1.UseVisualStyleBackColor = True
        '
        'lblBG1
        '
        Me.lblBG1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBG1.Location = New System.Drawing.Point(517, 27)
        Me.lblBG1.Name = "lblBG1"
        Me.lblBG1.Size = New System.Drawing.Size(82, 13)
        Me.lblBG1.TabIndex = 10
        Me.lblBG1.Text = "0.00"
        Me.lblBG1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFG1
        '
        Me.lblFG1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFG1.Location = New System.Drawing.Point(379, 27)
        Me.lblFG1.Name = "lblFG1"
        Me.lblFG1.Size = New System.Drawing.Size(94, 13)
        Me.lblFG1.TabIndex = 9
        Me.lblFG1.Text = "0.00"
        Me.lblFG1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAppgroup3
        '
        Me.lblAppgroup3.AutoSize = True
        Me.lblAppgroup3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppgroup3.Location = New System.Drawing.Point(5, 67)
        Me.lblAppgroup3.Name = "lblAppgroup3"
        Me.lblAppgroup3.Size = New System.Drawing.Size(48, 13)
        Me.lblAppgroup3.TabIndex = 8
        Me.lblAppgroup3.Text = "Fabric"
        '
        'lblAppgroup2
        '
        Me.lblAppgroup2.AutoSize = True
        Me.lblAppgroup2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppgroup2.Location = New System.Drawing.Point(5, 47)
        Me.lblAppgroup2.Name = "lblAppgroup2"
        Me.lblAppgroup2.Size = New System.Drawing.Size(48, 13)
        Me.lblAppgroup2.TabIndex = 7
        Me.lblAppgroup2.Text = "Fabric"
        '
        'lblAppgroup1
        '
        Me.lblAppgroup1.AutoSize = True
        Me.lblAppgroup1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppgroup1.Location = New System.Drawing.Point(5, 27)
        Me.lblAppgroup1.Name = "lblAppgroup1"
        Me.lblAppgroup1.Size = New System.Drawing.Size(48, 13)
        Me.lblAppgroup1.TabIndex = 6
        Me.lblAppgroup1.Text = "Fabric"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 13)
        Me.Label11.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(513, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Buyer Price"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(379, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Factory Price"
        '
        'labell
        '
        Me.labell.AutoSize = True
        Me.labell.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labell.Location = New System.Drawing.Point(81, 4)
        Me.labell.Name = "labell"
        Me.labell.Size = New System.Drawing.Size(144, 13)
        Me.labell.TabIndex = 1
        Me.labell.Text = "         Fabric               "
        '
        'Image
        '
        Me.Image.Controls.Add(Me.Panel11)
        Me.Image.Location = New System.Drawing.Point(4, 22)
        Me.Image.Name = "Image"
        Me.Image.Size = New System.Drawing.Size(869, 298)
        Me.Image.TabIndex = 6
        Me.Image.Text = " Image Attach  "
        Me.Image.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel11.Controls.Add(Me.Label18)
        Me.Panel11.Controls.Add(Me.GroupBoxImage)
        Me.Panel11.Controls.Add(Me.BtnUpdate)
        Me.Panel11.Controls.Add(Me.BtnClearImg)
        Me.Panel11.Controls.Add(Me.BtnOpen)
        Me.Panel11.Location = New System.Drawing.Point(1, 1)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(872, 297)
        Me.Panel11.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(272, 195)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(377, 39)
        Me.Label18.TabIndex = 154
        Me.Label18.Text = "Note : If Amendment in Image, u have to Clear and Load the New Image Otherwise it" & _
            " will Overwrite with Existing image."
        '
        'GroupBoxImage
        '
        Me.GroupBoxImage.Controls.Add(Me.lblnotfound)
        Me.GroupBoxImage.Controls.Add(Me.pbxPhoto)
        Me.GroupBoxImage.Location = New System.Drawing.Point(8, 5)
        Me.GroupBoxImage.Name = "GroupBoxImage"
        Me.GroupBoxImage.Size = New System.Drawing.Size(258, 229)
        Me.GroupBoxImage.TabIndex = 153
        Me.GroupBoxImage.TabStop = False
        Me.GroupBoxImage.Text = "Sample Image"
        '
        'lblnotfound
        '
        Me.lblnotfound.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnotfound.Location = New System.Drawing.Point(49, 95)
        Me.lblnotfound.Name = "lblnotfound"
        Me.lblnotfound.Size = New System.Drawing.Size(145, 23)
        Me.lblnotfound.TabIndex = 10
        Me.lblnotfound.TabStop = True
        Me.lblnotfound.Text = "Image Not Available"
        '
        'pbxPhoto
        '
        Me.pbxPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxPhoto.Location = New System.Drawing.Point(9, 15)
        Me.pbxPhoto.Name = "pbxPhoto"
        Me.pbxPhoto.Size = New System.Drawing.Size(240, 207)
        Me.pbxPhoto.TabIndex = 1
        Me.pbxPhoto.TabStop = False
        '
        'BtnUpdate
        '
        Me.BtnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.BtnUpdate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdate.ForeColor = System.Drawing.Color.White
        Me.BtnUpdate.Location = New System.Drawing.Point(273, 106)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(92, 32)
        Me.BtnUpdate.TabIndex = 151
        Me.BtnUpdate.Text = "Update"
        Me.BtnUpdate.UseVisualStyleBackColor = False
        '
        'BtnClearImg
        '
        Me.BtnClearImg.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.BtnClearImg.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearImg.ForeColor = System.Drawing.Color.White
        Me.BtnClearImg.Location = New System.Drawing.Point(273, 144)
        Me.BtnClearImg.Name = "BtnClearImg"
        Me.BtnClearImg.Size = New System.Drawing.Size(92, 32)
        Me.BtnClearImg.TabIndex = 152
        Me.BtnClearImg.Text = "Clear "
        Me.BtnClearImg.UseVisualStyleBackColor = False
        '
        'BtnOpen
        '
        Me.BtnOpen.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.BtnOpen.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOpen.ForeColor = System.Drawing.Color.White
        Me.BtnOpen.Location = New System.Drawing.Point(273, 69)
        Me.BtnOpen.Name = "BtnOpen"
        Me.BtnOpen.Size = New System.Drawing.Size(92, 32)
        Me.BtnOpen.TabIndex = 150
        Me.BtnOpen.Text = "Load Image"
        Me.BtnOpen.UseVisualStyleBackColor = False
        '
        'OtherCharges
        '
        Me.OtherCharges.Controls.Add(Me.Panel20)
        Me.OtherCharges.Location = New System.Drawing.Point(4, 22)
        Me.OtherCharges.Name = "OtherCharges"
        Me.OtherCharges.Padding = New System.Windows.Forms.Padding(3)
        Me.OtherCharges.Size = New System.Drawing.Size(869, 298)
        Me.OtherCharges.TabIndex = 7
        Me.OtherCharges.Text = "Paid By Torsatra"
        Me.OtherCharges.UseVisualStyleBackColor = True
        '
        'Panel20
        '
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Controls.Add(Me.Label37)
        Me.Panel20.Controls.Add(Me.Label36)
        Me.Panel20.Controls.Add(Me.txtTorsatraRate)
        Me.Panel20.Controls.Add(Me.Label35)
        Me.Panel20.Controls.Add(Me.txtFinalFacRate)
        Me.Panel20.Controls.Add(Me.Label34)
        Me.Panel20.Controls.Add(Me.txtTotFacRate)
        Me.Panel20.Controls.Add(Me.Label33)
        Me.Panel20.Controls.Add(Me.grdOtherCharges)
        Me.Panel20.Location = New System.Drawing.Point(6, 6)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(857, 286)
        Me.Panel20.TabIndex = 0
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(703, 47)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(11, 13)
        Me.Label37.TabIndex = 8
        Me.Label37.Text = "-"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(703, 86)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(14, 13)
        Me.Label36.TabIndex = 7
        Me.Label36.Text = "="
        '
        'txtTorsatraRate
        '
        Me.txtTorsatraRate.Enabled = False
        Me.txtTorsatraRate.Location = New System.Drawing.Point(663, 63)
        Me.txtTorsatraRate.Name = "txtTorsatraRate"
        Me.txtTorsatraRate.ReadOnly = True
        Me.txtTorsatraRate.Size = New System.Drawing.Size(102, 20)
        Me.txtTorsatraRate.TabIndex = 6
        Me.txtTorsatraRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(539, 68)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(96, 13)
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "Paid By Torsatra "
        '
        'txtFinalFacRate
        '
        Me.txtFinalFacRate.Enabled = False
        Me.txtFinalFacRate.Location = New System.Drawing.Point(665, 106)
        Me.txtFinalFacRate.Name = "txtFinalFacRate"
        Me.txtFinalFacRate.ReadOnly = True
        Me.txtFinalFacRate.Size = New System.Drawing.Size(101, 20)
        Me.txtFinalFacRate.TabIndex = 4
        Me.txtFinalFacRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(528, 109)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(113, 13)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Final Factory Price"
        '
        'txtTotFacRate
        '
        Me.txtTotFacRate.AcceptsReturn = True
        Me.txtTotFacRate.Enabled = False
        Me.txtTotFacRate.Location = New System.Drawing.Point(665, 20)
        Me.txtTotFacRate.Name = "txtTotFacRate"
        Me.txtTotFacRate.ReadOnly = True
        Me.txtTotFacRate.Size = New System.Drawing.Size(100, 20)
        Me.txtTotFacRate.TabIndex = 2
        Me.txtTotFacRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(528, 27)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(115, 13)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "Total Factory Price"
        '
        'grdOtherCharges
        '
        Me.grdOtherCharges.DataSource = Nothing
        Me.grdOtherCharges.Location = New System.Drawing.Point(14, 3)
        Me.grdOtherCharges.Name = "grdOtherCharges"
        Me.grdOtherCharges.OcxState = CType(resources.GetObject("grdOtherCharges.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdOtherCharges.Size = New System.Drawing.Size(468, 278)
        Me.grdOtherCharges.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.txtFactoryName)
        Me.Panel4.Controls.Add(Me.LabelFactory)
        Me.Panel4.Controls.Add(Me.ChckApp)
        Me.Panel4.Controls.Add(Me.TextBoxRefNo)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.ChkAmendment)
        Me.Panel4.Controls.Add(Me.txtCostSize)
        Me.Panel4.Controls.Add(Me.lblCostSize)
        Me.Panel4.Controls.Add(Me.Label32)
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Controls.Add(Me.GRPStatus)
        Me.Panel4.Controls.Add(Me.txtQty)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.lblQty)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.txtDivision)
        Me.Panel4.Controls.Add(Me.lblDivision)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Controls.Add(Me.Label22)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.ChkRepeat)
        Me.Panel4.Controls.Add(Me.txtUOM)
        Me.Panel4.Controls.Add(Me.txtCostNo)
        Me.Panel4.Controls.Add(Me.ChkGSP)
        Me.Panel4.Controls.Add(Me.txtCurrency)
        Me.Panel4.Controls.Add(Me.lblCurrency)
        Me.Panel4.Controls.Add(Me.txtTargetPrice2)
        Me.Panel4.Controls.Add(Me.txttargetPrcice1)
        Me.Panel4.Controls.Add(Me.txtPacking)
        Me.Panel4.Controls.Add(Me.lblPacking)
        Me.Panel4.Controls.Add(Me.txtFabric)
        Me.Panel4.Controls.Add(Me.lblFabric)
        Me.Panel4.Controls.Add(Me.txtGarment)
        Me.Panel4.Controls.Add(Me.lblGarment)
        Me.Panel4.Controls.Add(Me.txtSeason)
        Me.Panel4.Controls.Add(Me.txtCompany)
        Me.Panel4.Controls.Add(Me.lblUOM)
        Me.Panel4.Controls.Add(Me.DtpCostDate)
        Me.Panel4.Controls.Add(Me.txtMerch)
        Me.Panel4.Controls.Add(Me.lblMerchandiser)
        Me.Panel4.Controls.Add(Me.txtStyle)
        Me.Panel4.Controls.Add(Me.lblStyle)
        Me.Panel4.Controls.Add(Me.lblCostNo)
        Me.Panel4.Controls.Add(Me.txtBuyer)
        Me.Panel4.Controls.Add(Me.lblBuyer)
        Me.Panel4.Controls.Add(Me.lblSeason)
        Me.Panel4.Controls.Add(Me.lblCompany)
        Me.Panel4.Controls.Add(Me.lblTargetPrice)
        Me.Panel4.Location = New System.Drawing.Point(8, 8)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(888, 122)
        Me.Panel4.TabIndex = 0
        '
        'txtFactoryName
        '
        Me.txtFactoryName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFactoryName.Location = New System.Drawing.Point(341, 94)
        Me.txtFactoryName.Name = "txtFactoryName"
        Me.txtFactoryName.Size = New System.Drawing.Size(195, 20)
        Me.txtFactoryName.TabIndex = 183
        '
        'LabelFactory
        '
        Me.LabelFactory.AutoSize = True
        Me.LabelFactory.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFactory.Location = New System.Drawing.Point(259, 96)
        Me.LabelFactory.Name = "LabelFactory"
        Me.LabelFactory.Size = New System.Drawing.Size(57, 13)
        Me.LabelFactory.TabIndex = 184
        Me.LabelFactory.Text = "Factory"
        '
        'ChckApp
        '
        Me.ChckApp.AutoSize = True
        Me.ChckApp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChckApp.ForeColor = System.Drawing.Color.Red
        Me.ChckApp.Location = New System.Drawing.Point(721, 100)
        Me.ChckApp.Name = "ChckApp"
        Me.ChckApp.Size = New System.Drawing.Size(80, 17)
        Me.ChckApp.TabIndex = 182
        Me.ChckApp.Text = "Approved"
        Me.ChckApp.UseVisualStyleBackColor = True
        '
        'TextBoxRefNo
        '
        Me.TextBoxRefNo.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxRefNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRefNo.Location = New System.Drawing.Point(177, 94)
        Me.TextBoxRefNo.Name = "TextBoxRefNo"
        Me.TextBoxRefNo.ReadOnly = True
        Me.TextBoxRefNo.Size = New System.Drawing.Size(81, 20)
        Me.TextBoxRefNo.TabIndex = 179
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(99, 97)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 13)
        Me.Label26.TabIndex = 180
        Me.Label26.Text = "Pre CostNo"
        '
        'ChkAmendment
        '
        Me.ChkAmendment.AutoSize = True
        Me.ChkAmendment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAmendment.ForeColor = System.Drawing.Color.Navy
        Me.ChkAmendment.Location = New System.Drawing.Point(44, 98)
        Me.ChkAmendment.Name = "ChkAmendment"
        Me.ChkAmendment.Size = New System.Drawing.Size(59, 17)
        Me.ChkAmendment.TabIndex = 164
        Me.ChkAmendment.Text = "Amend"
        Me.ChkAmendment.UseVisualStyleBackColor = True
        '
        'txtCostSize
        '
        Me.txtCostSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostSize.Location = New System.Drawing.Point(741, 52)
        Me.txtCostSize.MaxLength = 10
        Me.txtCostSize.Name = "txtCostSize"
        Me.txtCostSize.Size = New System.Drawing.Size(58, 20)
        Me.txtCostSize.TabIndex = 15
        '
        'lblCostSize
        '
        Me.lblCostSize.AutoSize = True
        Me.lblCostSize.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCostSize.Location = New System.Drawing.Point(673, 56)
        Me.lblCostSize.Name = "lblCostSize"
        Me.lblCostSize.Size = New System.Drawing.Size(62, 13)
        Me.lblCostSize.TabIndex = 6
        Me.lblCostSize.Text = "CostSize"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Red
        Me.Label32.Location = New System.Drawing.Point(729, 51)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(12, 13)
        Me.Label32.TabIndex = 181
        Me.Label32.Text = "*"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RbtnSample)
        Me.GroupBox1.Controls.Add(Me.RbtnBulk)
        Me.GroupBox1.Location = New System.Drawing.Point(803, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(81, 50)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Order Type"
        '
        'RbtnSample
        '
        Me.RbtnSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtnSample.ForeColor = System.Drawing.Color.Navy
        Me.RbtnSample.Location = New System.Drawing.Point(4, 13)
        Me.RbtnSample.Name = "RbtnSample"
        Me.RbtnSample.Size = New System.Drawing.Size(68, 16)
        Me.RbtnSample.TabIndex = 21
        Me.RbtnSample.TabStop = True
        Me.RbtnSample.Text = "Sample"
        '
        'RbtnBulk
        '
        Me.RbtnBulk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtnBulk.ForeColor = System.Drawing.Color.Navy
        Me.RbtnBulk.Location = New System.Drawing.Point(4, 31)
        Me.RbtnBulk.Name = "RbtnBulk"
        Me.RbtnBulk.Size = New System.Drawing.Size(46, 16)
        Me.RbtnBulk.TabIndex = 22
        Me.RbtnBulk.TabStop = True
        Me.RbtnBulk.Text = "Bulk"
        '
        'GRPStatus
        '
        Me.GRPStatus.Controls.Add(Me.RptnCancelled)
        Me.GRPStatus.Controls.Add(Me.RptPipeline)
        Me.GRPStatus.Controls.Add(Me.RbtnConfirm)
        Me.GRPStatus.ForeColor = System.Drawing.Color.Navy
        Me.GRPStatus.Location = New System.Drawing.Point(803, 1)
        Me.GRPStatus.Name = "GRPStatus"
        Me.GRPStatus.Size = New System.Drawing.Size(81, 67)
        Me.GRPStatus.TabIndex = 18
        Me.GRPStatus.TabStop = False
        Me.GRPStatus.Text = "Status"
        '
        'RptnCancelled
        '
        Me.RptnCancelled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RptnCancelled.ForeColor = System.Drawing.Color.Navy
        Me.RptnCancelled.Location = New System.Drawing.Point(2, 46)
        Me.RptnCancelled.Name = "RptnCancelled"
        Me.RptnCancelled.Size = New System.Drawing.Size(76, 17)
        Me.RptnCancelled.TabIndex = 20
        Me.RptnCancelled.TabStop = True
        Me.RptnCancelled.Text = "Cancelled"
        Me.RptnCancelled.UseVisualStyleBackColor = True
        '
        'RptPipeline
        '
        Me.RptPipeline.Checked = True
        Me.RptPipeline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RptPipeline.ForeColor = System.Drawing.Color.Navy
        Me.RptPipeline.Location = New System.Drawing.Point(2, 29)
        Me.RptPipeline.Name = "RptPipeline"
        Me.RptPipeline.Size = New System.Drawing.Size(76, 17)
        Me.RptPipeline.TabIndex = 19
        Me.RptPipeline.TabStop = True
        Me.RptPipeline.Text = "PipeLine"
        Me.RptPipeline.UseVisualStyleBackColor = True
        '
        'RbtnConfirm
        '
        Me.RbtnConfirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtnConfirm.ForeColor = System.Drawing.Color.Navy
        Me.RbtnConfirm.Location = New System.Drawing.Point(2, 13)
        Me.RbtnConfirm.Name = "RbtnConfirm"
        Me.RbtnConfirm.Size = New System.Drawing.Size(76, 16)
        Me.RbtnConfirm.TabIndex = 18
        Me.RbtnConfirm.TabStop = True
        Me.RbtnConfirm.Text = "Confirmed"
        Me.RbtnConfirm.UseVisualStyleBackColor = True
        '
        'txtQty
        '
        Me.txtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQty.Location = New System.Drawing.Point(76, 71)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(49, 20)
        Me.txtQty.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(561, 75)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 178
        Me.Label17.Text = "Buyer"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(561, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 177
        Me.Label2.Text = "Factory"
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQty.Location = New System.Drawing.Point(0, 75)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(33, 13)
        Me.lblQty.TabIndex = 8
        Me.lblQty.Text = "Qty."
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(325, 54)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(12, 13)
        Me.Label31.TabIndex = 176
        Me.Label31.Text = "*"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDivision
        '
        Me.txtDivision.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDivision.Location = New System.Drawing.Point(341, 49)
        Me.txtDivision.Name = "txtDivision"
        Me.txtDivision.Size = New System.Drawing.Size(195, 20)
        Me.txtDivision.TabIndex = 9
        '
        'lblDivision
        '
        Me.lblDivision.AutoSize = True
        Me.lblDivision.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDivision.Location = New System.Drawing.Point(257, 51)
        Me.lblDivision.Name = "lblDivision"
        Me.lblDivision.Size = New System.Drawing.Size(59, 13)
        Me.lblDivision.TabIndex = 175
        Me.lblDivision.Text = "Division"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(61, 55)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(12, 13)
        Me.Label27.TabIndex = 173
        Me.Label27.Text = "*"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(163, 78)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(12, 13)
        Me.Label25.TabIndex = 171
        Me.Label25.Text = "*"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(605, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(12, 13)
        Me.Label24.TabIndex = 170
        Me.Label24.Text = "*"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(326, 11)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(12, 13)
        Me.Label23.TabIndex = 169
        Me.Label23.Text = "*"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(327, 34)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(12, 13)
        Me.Label22.TabIndex = 168
        Me.Label22.Text = "*"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(326, 75)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(12, 13)
        Me.Label20.TabIndex = 167
        Me.Label20.Text = "*"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(61, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(12, 13)
        Me.Label19.TabIndex = 166
        Me.Label19.Text = "*"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkRepeat
        '
        Me.ChkRepeat.AutoSize = True
        Me.ChkRepeat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRepeat.ForeColor = System.Drawing.Color.Navy
        Me.ChkRepeat.Location = New System.Drawing.Point(175, 52)
        Me.ChkRepeat.Name = "ChkRepeat"
        Me.ChkRepeat.Size = New System.Drawing.Size(64, 17)
        Me.ChkRepeat.TabIndex = 165
        Me.ChkRepeat.Text = "Repeat "
        Me.ChkRepeat.UseVisualStyleBackColor = True
        '
        'txtUOM
        '
        Me.txtUOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUOM.Location = New System.Drawing.Point(177, 72)
        Me.txtUOM.Name = "txtUOM"
        Me.txtUOM.Size = New System.Drawing.Size(81, 20)
        Me.txtUOM.TabIndex = 6
        '
        'txtCostNo
        '
        Me.txtCostNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostNo.Location = New System.Drawing.Point(76, 29)
        Me.txtCostNo.Name = "txtCostNo"
        Me.txtCostNo.Size = New System.Drawing.Size(97, 20)
        Me.txtCostNo.TabIndex = 2
        '
        'ChkGSP
        '
        Me.ChkGSP.AutoSize = True
        Me.ChkGSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkGSP.ForeColor = System.Drawing.Color.Navy
        Me.ChkGSP.Location = New System.Drawing.Point(1, 97)
        Me.ChkGSP.Name = "ChkGSP"
        Me.ChkGSP.Size = New System.Drawing.Size(48, 17)
        Me.ChkGSP.TabIndex = 26
        Me.ChkGSP.Text = "GSP"
        Me.ChkGSP.UseVisualStyleBackColor = True
        '
        'txtCurrency
        '
        Me.txtCurrency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrency.Location = New System.Drawing.Point(741, 73)
        Me.txtCurrency.MaxLength = 10
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(58, 20)
        Me.txtCurrency.TabIndex = 17
        '
        'lblCurrency
        '
        Me.lblCurrency.AutoSize = True
        Me.lblCurrency.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrency.Location = New System.Drawing.Point(673, 75)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(66, 13)
        Me.lblCurrency.TabIndex = 115
        Me.lblCurrency.Text = "Currency"
        '
        'txtTargetPrice2
        '
        Me.txtTargetPrice2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTargetPrice2.Location = New System.Drawing.Point(620, 74)
        Me.txtTargetPrice2.Name = "txtTargetPrice2"
        Me.txtTargetPrice2.Size = New System.Drawing.Size(53, 20)
        Me.txtTargetPrice2.TabIndex = 16
        '
        'txttargetPrcice1
        '
        Me.txttargetPrcice1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txttargetPrcice1.Location = New System.Drawing.Point(620, 52)
        Me.txttargetPrcice1.Name = "txttargetPrcice1"
        Me.txttargetPrcice1.Size = New System.Drawing.Size(53, 20)
        Me.txttargetPrcice1.TabIndex = 14
        '
        'txtPacking
        '
        Me.txtPacking.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPacking.Location = New System.Drawing.Point(620, 26)
        Me.txtPacking.Name = "txtPacking"
        Me.txtPacking.Size = New System.Drawing.Size(179, 20)
        Me.txtPacking.TabIndex = 13
        '
        'lblPacking
        '
        Me.lblPacking.AutoSize = True
        Me.lblPacking.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPacking.Location = New System.Drawing.Point(536, 26)
        Me.lblPacking.Name = "lblPacking"
        Me.lblPacking.Size = New System.Drawing.Size(58, 13)
        Me.lblPacking.TabIndex = 111
        Me.lblPacking.Text = "Packing"
        '
        'txtFabric
        '
        Me.txtFabric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFabric.Location = New System.Drawing.Point(620, 5)
        Me.txtFabric.Name = "txtFabric"
        Me.txtFabric.Size = New System.Drawing.Size(179, 20)
        Me.txtFabric.TabIndex = 12
        '
        'lblFabric
        '
        Me.lblFabric.AutoSize = True
        Me.lblFabric.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFabric.Location = New System.Drawing.Point(536, 8)
        Me.lblFabric.Name = "lblFabric"
        Me.lblFabric.Size = New System.Drawing.Size(48, 13)
        Me.lblFabric.TabIndex = 109
        Me.lblFabric.Text = "Fabric"
        '
        'txtGarment
        '
        Me.txtGarment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarment.Location = New System.Drawing.Point(341, 71)
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.Size = New System.Drawing.Size(195, 20)
        Me.txtGarment.TabIndex = 10
        '
        'lblGarment
        '
        Me.lblGarment.AutoSize = True
        Me.lblGarment.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGarment.Location = New System.Drawing.Point(257, 73)
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.Size = New System.Drawing.Size(63, 13)
        Me.lblGarment.TabIndex = 107
        Me.lblGarment.Text = "Garment"
        '
        'txtSeason
        '
        Me.txtSeason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeason.Location = New System.Drawing.Point(341, 28)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(195, 20)
        Me.txtSeason.TabIndex = 8
        '
        'txtCompany
        '
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(341, 6)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.ReadOnly = True
        Me.txtCompany.Size = New System.Drawing.Size(195, 20)
        Me.txtCompany.TabIndex = 7
        '
        'lblUOM
        '
        Me.lblUOM.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUOM.Location = New System.Drawing.Point(125, 74)
        Me.lblUOM.Name = "lblUOM"
        Me.lblUOM.Size = New System.Drawing.Size(48, 16)
        Me.lblUOM.TabIndex = 95
        Me.lblUOM.Text = "UOM"
        '
        'DtpCostDate
        '
        Me.DtpCostDate.AllowDrop = True
        Me.DtpCostDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpCostDate.Location = New System.Drawing.Point(175, 29)
        Me.DtpCostDate.Name = "DtpCostDate"
        Me.DtpCostDate.Size = New System.Drawing.Size(83, 20)
        Me.DtpCostDate.TabIndex = 3
        '
        'txtMerch
        '
        Me.txtMerch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMerch.Location = New System.Drawing.Point(615, 96)
        Me.txtMerch.Name = "txtMerch"
        Me.txtMerch.Size = New System.Drawing.Size(102, 20)
        Me.txtMerch.TabIndex = 11
        '
        'lblMerchandiser
        '
        Me.lblMerchandiser.AutoSize = True
        Me.lblMerchandiser.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMerchandiser.Location = New System.Drawing.Point(540, 100)
        Me.lblMerchandiser.Name = "lblMerchandiser"
        Me.lblMerchandiser.Size = New System.Drawing.Size(71, 13)
        Me.lblMerchandiser.TabIndex = 10
        Me.lblMerchandiser.Text = "Merchant."
        '
        'txtStyle
        '
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Location = New System.Drawing.Point(76, 50)
        Me.txtStyle.MaxLength = 60
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(97, 20)
        Me.txtStyle.TabIndex = 4
        '
        'lblStyle
        '
        Me.lblStyle.AutoSize = True
        Me.lblStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStyle.Location = New System.Drawing.Point(0, 54)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(65, 13)
        Me.lblStyle.TabIndex = 4
        Me.lblStyle.Text = "Style No."
        '
        'lblCostNo
        '
        Me.lblCostNo.AutoSize = True
        Me.lblCostNo.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCostNo.Location = New System.Drawing.Point(0, 33)
        Me.lblCostNo.Name = "lblCostNo"
        Me.lblCostNo.Size = New System.Drawing.Size(74, 13)
        Me.lblCostNo.TabIndex = 2
        Me.lblCostNo.Text = "CostNo/Dt"
        '
        'txtBuyer
        '
        Me.txtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyer.Location = New System.Drawing.Point(76, 8)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(182, 20)
        Me.txtBuyer.TabIndex = 1
        '
        'lblBuyer
        '
        Me.lblBuyer.AutoSize = True
        Me.lblBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.Location = New System.Drawing.Point(0, 8)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(45, 13)
        Me.lblBuyer.TabIndex = 0
        Me.lblBuyer.Text = "Buyer"
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeason.Location = New System.Drawing.Point(257, 30)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(54, 13)
        Me.lblSeason.TabIndex = 105
        Me.lblSeason.Text = "Season"
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Enabled = False
        Me.lblCompany.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(257, 8)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(67, 13)
        Me.lblCompany.TabIndex = 99
        Me.lblCompany.Text = "Company"
        '
        'lblTargetPrice
        '
        Me.lblTargetPrice.AutoSize = True
        Me.lblTargetPrice.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTargetPrice.ForeColor = System.Drawing.Color.Maroon
        Me.lblTargetPrice.Location = New System.Drawing.Point(536, 43)
        Me.lblTargetPrice.Name = "lblTargetPrice"
        Me.lblTargetPrice.Size = New System.Drawing.Size(87, 13)
        Me.lblTargetPrice.TabIndex = 112
        Me.lblTargetPrice.Text = "Target Price"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.tbPrint})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.ImageList = Me.imgIcon
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(931, 45)
        Me.tbrGeneral.TabIndex = 116
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Add New Records"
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
        Me.ToolBarButton3.ToolTipText = "Delete Users"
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
        Me.ToolBarButton8.Text = "Close"
        Me.ToolBarButton8.ToolTipText = "Exit"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search"
        Me.ToolBarButton9.Visible = False
        '
        'tbPrint
        '
        Me.tbPrint.ImageIndex = 9
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Tag = ""
        Me.tbPrint.Text = "Print"
        Me.tbPrint.Visible = False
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
        'FrmPreCosting
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(931, 578)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmPreCosting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PreCosting"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TabDetail.ResumeLayout(False)
        Me.Fabric.ResumeLayout(False)
        Me.Fabric.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GrdFabric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Trims.ResumeLayout(False)
        Me.Trims.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.GrdTrims, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.Process.ResumeLayout(False)
        Me.Process.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.GrdProcess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.Misc.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.GrdMisc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.Attachements.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        CType(Me.GrdAttach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.Approval.ResumeLayout(False)
        Me.pnlApproval.ResumeLayout(False)
        Me.pnlApproval.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Image.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.GroupBoxImage.ResumeLayout(False)
        CType(Me.pbxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OtherCharges.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        CType(Me.grdOtherCharges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GRPStatus.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
