Partial Public Class frmSample
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSample))
        Me.txtWarp = New System.Windows.Forms.TextBox
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.txtMulti = New System.Windows.Forms.TextBox
        Me.chkWeft = New System.Windows.Forms.CheckBox
        Me.chkMulti = New System.Windows.Forms.CheckBox
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton12 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton13 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton14 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton15 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton16 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton17 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton18 = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.fraenquiry = New System.Windows.Forms.GroupBox
        Me.tabmain = New System.Windows.Forms.TabControl
        Me.TabAssort = New System.Windows.Forms.TabPage
        Me.Label27 = New System.Windows.Forms.Label
        Me.BtnRef = New System.Windows.Forms.Button
        Me.txtTotAssort = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.GrpSize = New System.Windows.Forms.GroupBox
        Me.btnSizeSub = New System.Windows.Forms.Button
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSizeAdd = New System.Windows.Forms.Button
        Me.lblColor = New System.Windows.Forms.Label
        Me.grpColor = New System.Windows.Forms.GroupBox
        Me.btColorSub = New System.Windows.Forms.Button
        Me.btnColorAdd = New System.Windows.Forms.Button
        Me.lblSize = New System.Windows.Forms.Label
        Me.grdAssort = New AxFPSpread.AxvaSpread
        Me.Label42 = New System.Windows.Forms.Label
        Me.TabFab = New System.Windows.Forms.TabPage
        Me.Label43 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.blnFabSub = New System.Windows.Forms.Button
        Me.blnFabAdd = New System.Windows.Forms.Button
        Me.grdFabDetails = New AxFPSpread.AxvaSpread
        Me.TabTrim = New System.Windows.Forms.TabPage
        Me.TextBoxTemplateName = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.LblLoadAllBasicTrims = New System.Windows.Forms.LinkLabel
        Me.Label44 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.blnTrimSub = New System.Windows.Forms.Button
        Me.blnTrimAdd = New System.Windows.Forms.Button
        Me.grdTrimDetails = New AxFPSpread.AxvaSpread
        Me.TabProdProc = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.btnProcessSub = New System.Windows.Forms.Button
        Me.btnProcessAdd = New System.Windows.Forms.Button
        Me.grdProcessDetails = New AxFPSpread.AxvaSpread
        Me.TabApprove = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.grdAppDetails = New AxFPSpread.AxvaSpread
        Me.TabInst = New System.Windows.Forms.TabPage
        Me.Label54 = New System.Windows.Forms.Label
        Me.TextBoxPrintDesc = New System.Windows.Forms.TextBox
        Me.PanelCalenter = New System.Windows.Forms.Panel
        Me.MonthCalendar = New System.Windows.Forms.MonthCalendar
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnSampleSendingDate = New System.Windows.Forms.Button
        Me.btnFabricRcdDate = New System.Windows.Forms.Button
        Me.btnFabricRcdTargetDate = New System.Windows.Forms.Button
        Me.BtnOriginalSampleReceiptDate = New System.Windows.Forms.Button
        Me.DateTimePickerCadRcdDate = New System.Windows.Forms.DateTimePicker
        Me.txtSampleSendingDate = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtFabricRcdDate = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtFabricRcdTargetDate = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtOriginalSampleReceiptDate = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtReqTime = New System.Windows.Forms.DateTimePicker
        Me.txtEmbroideryDesc = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtDelReqOn = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSpecialInst = New System.Windows.Forms.RichTextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.OptOthers = New System.Windows.Forms.RadioButton
        Me.OptBoth = New System.Windows.Forms.RadioButton
        Me.OptFabric = New System.Windows.Forms.RadioButton
        Me.OptGarment = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPurpose = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtPatternUse = New System.Windows.Forms.TextBox
        Me.txtWashDesc = New System.Windows.Forms.TextBox
        Me.TabAmend = New System.Windows.Forms.TabPage
        Me.txtAmend = New System.Windows.Forms.RichTextBox
        Me.SamplePic = New System.Windows.Forms.TabPage
        Me.pnlPhotofront = New System.Windows.Forms.Panel
        Me.lblFile = New System.Windows.Forms.Label
        Me.lblFileName = New System.Windows.Forms.Label
        Me.BtnClearImg = New System.Windows.Forms.Button
        Me.lblPath = New System.Windows.Forms.Label
        Me.lblFilePath = New System.Windows.Forms.Label
        Me.BtnOpen = New System.Windows.Forms.Button
        Me.pbxPhoto = New System.Windows.Forms.PictureBox
        Me.lblnotfound = New System.Windows.Forms.LinkLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkEntryFinished = New System.Windows.Forms.CheckBox
        Me.LabelDivision = New System.Windows.Forms.Label
        Me.TextBoxDivision = New System.Windows.Forms.TextBox
        Me.ComboBoxOrgSampleRef = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.TxtSampleSize = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.TxtFabricOrigin = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.TextBoxSampleRef = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.grpType = New System.Windows.Forms.GroupBox
        Me.lblIpoNo = New System.Windows.Forms.Label
        Me.txtIpoNo = New System.Windows.Forms.TextBox
        Me.ChkRepeat = New System.Windows.Forms.CheckBox
        Me.OptCosting = New System.Windows.Forms.RadioButton
        Me.txtRepSampNo = New System.Windows.Forms.TextBox
        Me.OptRepSamp = New System.Windows.Forms.RadioButton
        Me.lblDate = New System.Windows.Forms.Label
        Me.txtOrderDT = New System.Windows.Forms.DateTimePicker
        Me.chkWithGSP = New System.Windows.Forms.CheckBox
        Me.OptEnquiry = New System.Windows.Forms.RadioButton
        Me.OptRegular = New System.Windows.Forms.RadioButton
        Me.lblRep = New System.Windows.Forms.Label
        Me.OptGeneral = New System.Windows.Forms.RadioButton
        Me.txtPacking = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtFabric = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblFabrictype = New System.Windows.Forms.Label
        Me.txtUOM = New System.Windows.Forms.TextBox
        Me.lblcountry = New System.Windows.Forms.Label
        Me.lblUOM = New System.Windows.Forms.Label
        Me.txtGarDesc = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.txtModelNo = New System.Windows.Forms.TextBox
        Me.txtMerchand = New System.Windows.Forms.TextBox
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblMerchand = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.cboSampleType = New System.Windows.Forms.ComboBox
        Me.txtSupplier = New System.Windows.Forms.TextBox
        Me.lblSupplier = New System.Windows.Forms.Label
        Me.txtReference = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtArtNo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSampDt = New System.Windows.Forms.DateTimePicker
        Me.txtSampNo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TxtEnqNo = New System.Windows.Forms.TextBox
        Me.txtCostNo = New System.Windows.Forms.TextBox
        Me.lblCostNo = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtEnqDt = New System.Windows.Forms.DateTimePicker
        Me.txtCostDt = New System.Windows.Forms.DateTimePicker
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblEnqNo = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtImporter = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.lblUser = New System.Windows.Forms.Label
        Me.txtLabel = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtAgent = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.OptWoven = New System.Windows.Forms.RadioButton
        Me.OptKnitted = New System.Windows.Forms.RadioButton
        Me.txtJobNo = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtSampTime = New System.Windows.Forms.DateTimePicker
        Me.KnittedFrame = New System.Windows.Forms.GroupBox
        Me.txtWgt = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtGSM = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtFabType = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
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
        Me.LabCaption = New System.Windows.Forms.Label
        Me.OFDImage = New System.Windows.Forms.OpenFileDialog
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.fraenquiry.SuspendLayout()
        Me.tabmain.SuspendLayout()
        Me.TabAssort.SuspendLayout()
        Me.GrpSize.SuspendLayout()
        Me.grpColor.SuspendLayout()
        CType(Me.grdAssort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFab.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.grdFabDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTrim.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.grdTrimDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabProdProc.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.grdProcessDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabApprove.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.grdAppDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInst.SuspendLayout()
        Me.PanelCalenter.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabAmend.SuspendLayout()
        Me.SamplePic.SuspendLayout()
        Me.pnlPhotofront.SuspendLayout()
        CType(Me.pbxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.grpType.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.KnittedFrame.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtWarp
        '
        Me.txtWarp.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtWarp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWarp.Location = New System.Drawing.Point(6, -52)
        Me.txtWarp.Name = "txtWarp"
        Me.txtWarp.Size = New System.Drawing.Size(69, 20)
        Me.txtWarp.TabIndex = 122
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(ColFABSupplier, ColFABSupplier)
        Me.ImgLst.TransparentColor = System.Drawing.Color.Transparent
        '
        'txtMulti
        '
        Me.txtMulti.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtMulti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMulti.Location = New System.Drawing.Point(135, -51)
        Me.txtMulti.Name = "txtMulti"
        Me.txtMulti.Size = New System.Drawing.Size(69, 20)
        Me.txtMulti.TabIndex = 125
        '
        'chkWeft
        '
        Me.chkWeft.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkWeft.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkWeft.Location = New System.Drawing.Point(-49, -30)
        Me.chkWeft.Name = "chkWeft"
        Me.chkWeft.Size = New System.Drawing.Size(52, 30)
        Me.chkWeft.TabIndex = 123
        Me.chkWeft.Text = "Weft"
        '
        'chkMulti
        '
        Me.chkMulti.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkMulti.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkMulti.Location = New System.Drawing.Point(83, -51)
        Me.chkMulti.Name = "chkMulti"
        Me.chkMulti.Size = New System.Drawing.Size(52, 51)
        Me.chkMulti.TabIndex = 124
        Me.chkMulti.Text = "Multi"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 2
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Delete"
        Me.ToolBarButton10.Text = "&Delete"
        Me.ToolBarButton10.ToolTipText = "Delete An Existing Record"
        '
        'ToolBarButton11
        '
        Me.ToolBarButton11.ImageIndex = 0
        Me.ToolBarButton11.Name = "ToolBarButton11"
        Me.ToolBarButton11.Tag = "Add"
        Me.ToolBarButton11.Text = "&New"
        Me.ToolBarButton11.ToolTipText = "Insert a  New Record"
        '
        'ToolBarButton12
        '
        Me.ToolBarButton12.ImageIndex = 1
        Me.ToolBarButton12.Name = "ToolBarButton12"
        Me.ToolBarButton12.Tag = "Edit"
        Me.ToolBarButton12.Text = "&Edit"
        Me.ToolBarButton12.ToolTipText = "Edit An Existing Record"
        '
        'ToolBarButton13
        '
        Me.ToolBarButton13.Enabled = False
        Me.ToolBarButton13.Name = "ToolBarButton13"
        Me.ToolBarButton13.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton14
        '
        Me.ToolBarButton14.ImageIndex = 3
        Me.ToolBarButton14.Name = "ToolBarButton14"
        Me.ToolBarButton14.Tag = "Save"
        Me.ToolBarButton14.Text = "&Save"
        Me.ToolBarButton14.ToolTipText = "Save Record"
        '
        'ToolBarButton15
        '
        Me.ToolBarButton15.ImageIndex = 4
        Me.ToolBarButton15.Name = "ToolBarButton15"
        Me.ToolBarButton15.Tag = "Mode"
        Me.ToolBarButton15.Text = "&Cancel"
        Me.ToolBarButton15.ToolTipText = "Cancel The Current Action"
        '
        'ToolBarButton16
        '
        Me.ToolBarButton16.Name = "ToolBarButton16"
        Me.ToolBarButton16.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton17
        '
        Me.ToolBarButton17.ImageIndex = 5
        Me.ToolBarButton17.Name = "ToolBarButton17"
        Me.ToolBarButton17.Tag = "Exit"
        Me.ToolBarButton17.Text = "Exit"
        Me.ToolBarButton17.ToolTipText = "Close Current Working Form"
        '
        'ToolBarButton18
        '
        Me.ToolBarButton18.ImageIndex = 6
        Me.ToolBarButton18.Name = "ToolBarButton18"
        Me.ToolBarButton18.Tag = "Help"
        Me.ToolBarButton18.Text = "Search"
        Me.ToolBarButton18.ToolTipText = "Search A Record"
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
        Me.ImageList1.Images.SetKeyName(6, "")
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "")
        Me.ImageList2.Images.SetKeyName(2, "")
        Me.ImageList2.Images.SetKeyName(3, "")
        Me.ImageList2.Images.SetKeyName(4, "")
        Me.ImageList2.Images.SetKeyName(5, "")
        Me.ImageList2.Images.SetKeyName(6, "")
        '
        'fraenquiry
        '
        Me.fraenquiry.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fraenquiry.Controls.Add(Me.tabmain)
        Me.fraenquiry.Controls.Add(Me.GroupBox1)
        Me.fraenquiry.Controls.Add(Me.Panel1)
        Me.fraenquiry.Location = New System.Drawing.Point(4, 66)
        Me.fraenquiry.Name = "fraenquiry"
        Me.fraenquiry.Size = New System.Drawing.Size(964, 497)
        Me.fraenquiry.TabIndex = 127
        Me.fraenquiry.TabStop = False
        '
        'tabmain
        '
        Me.tabmain.Controls.Add(Me.TabAssort)
        Me.tabmain.Controls.Add(Me.TabFab)
        Me.tabmain.Controls.Add(Me.TabTrim)
        Me.tabmain.Controls.Add(Me.TabProdProc)
        Me.tabmain.Controls.Add(Me.TabApprove)
        Me.tabmain.Controls.Add(Me.TabInst)
        Me.tabmain.Controls.Add(Me.TabAmend)
        Me.tabmain.Controls.Add(Me.SamplePic)
        Me.tabmain.HotTrack = True
        Me.tabmain.Location = New System.Drawing.Point(4, 228)
        Me.tabmain.Name = "tabmain"
        Me.tabmain.SelectedIndex = 0
        Me.tabmain.Size = New System.Drawing.Size(954, 256)
        Me.tabmain.TabIndex = 23
        '
        'TabAssort
        '
        Me.TabAssort.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabAssort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabAssort.Controls.Add(Me.Label27)
        Me.TabAssort.Controls.Add(Me.BtnRef)
        Me.TabAssort.Controls.Add(Me.txtTotAssort)
        Me.TabAssort.Controls.Add(Me.Label10)
        Me.TabAssort.Controls.Add(Me.GrpSize)
        Me.TabAssort.Controls.Add(Me.lblColor)
        Me.TabAssort.Controls.Add(Me.grpColor)
        Me.TabAssort.Controls.Add(Me.lblSize)
        Me.TabAssort.Controls.Add(Me.grdAssort)
        Me.TabAssort.Controls.Add(Me.Label42)
        Me.TabAssort.Location = New System.Drawing.Point(4, 22)
        Me.TabAssort.Name = "TabAssort"
        Me.TabAssort.Size = New System.Drawing.Size(946, 230)
        Me.TabAssort.TabIndex = 0
        Me.TabAssort.Text = "Break-Up"
        Me.TabAssort.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(19, 205)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(217, 13)
        Me.Label27.TabIndex = 134
        Me.Label27.Text = "Press-F2 Key Select Color From Color Master"
        '
        'BtnRef
        '
        Me.BtnRef.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.BtnRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRef.ForeColor = System.Drawing.Color.White
        Me.BtnRef.Location = New System.Drawing.Point(240, 28)
        Me.BtnRef.Name = "BtnRef"
        Me.BtnRef.Size = New System.Drawing.Size(276, 28)
        Me.BtnRef.TabIndex = 133
        Me.BtnRef.Text = "Refresh (Assortment Update to Fab,Trims)"
        Me.BtnRef.UseVisualStyleBackColor = False
        '
        'txtTotAssort
        '
        Me.txtTotAssort.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtTotAssort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAssort.Location = New System.Drawing.Point(620, 24)
        Me.txtTotAssort.Name = "txtTotAssort"
        Me.txtTotAssort.ReadOnly = True
        Me.txtTotAssort.Size = New System.Drawing.Size(80, 20)
        Me.txtTotAssort.TabIndex = 132
        Me.txtTotAssort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(532, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 13)
        Me.Label10.TabIndex = 131
        Me.Label10.Text = "Total Pieces"
        '
        'GrpSize
        '
        Me.GrpSize.Controls.Add(Me.btnSizeSub)
        Me.GrpSize.Controls.Add(Me.btnSizeAdd)
        Me.GrpSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrpSize.Location = New System.Drawing.Point(140, 21)
        Me.GrpSize.Name = "GrpSize"
        Me.GrpSize.Size = New System.Drawing.Size(60, 34)
        Me.GrpSize.TabIndex = 129
        Me.GrpSize.TabStop = False
        '
        'btnSizeSub
        '
        Me.btnSizeSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSizeSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSizeSub.ImageIndex = 1
        Me.btnSizeSub.ImageList = Me.ImageList3
        Me.btnSizeSub.Location = New System.Drawing.Point(32, 8)
        Me.btnSizeSub.Name = "btnSizeSub"
        Me.btnSizeSub.Size = New System.Drawing.Size(26, 23)
        Me.btnSizeSub.TabIndex = 1
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "")
        Me.ImageList3.Images.SetKeyName(1, "")
        Me.ImageList3.Images.SetKeyName(2, "")
        Me.ImageList3.Images.SetKeyName(3, "")
        Me.ImageList3.Images.SetKeyName(4, "")
        '
        'btnSizeAdd
        '
        Me.btnSizeAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSizeAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSizeAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSizeAdd.Image = CType(resources.GetObject("btnSizeAdd.Image"), System.Drawing.Image)
        Me.btnSizeAdd.Location = New System.Drawing.Point(2, 8)
        Me.btnSizeAdd.Name = "btnSizeAdd"
        Me.btnSizeAdd.Size = New System.Drawing.Size(24, 20)
        Me.btnSizeAdd.TabIndex = 0
        Me.btnSizeAdd.UseVisualStyleBackColor = False
        '
        'lblColor
        '
        Me.lblColor.AutoSize = True
        Me.lblColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor.ForeColor = System.Drawing.Color.Green
        Me.lblColor.Location = New System.Drawing.Point(48, 5)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(42, 13)
        Me.lblColor.TabIndex = 128
        Me.lblColor.Text = "Colors"
        '
        'grpColor
        '
        Me.grpColor.Controls.Add(Me.btColorSub)
        Me.grpColor.Controls.Add(Me.btnColorAdd)
        Me.grpColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpColor.Location = New System.Drawing.Point(32, 21)
        Me.grpColor.Name = "grpColor"
        Me.grpColor.Size = New System.Drawing.Size(64, 32)
        Me.grpColor.TabIndex = 127
        Me.grpColor.TabStop = False
        '
        'btColorSub
        '
        Me.btColorSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btColorSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btColorSub.ImageIndex = 1
        Me.btColorSub.ImageList = Me.ImageList3
        Me.btColorSub.Location = New System.Drawing.Point(36, 7)
        Me.btColorSub.Name = "btColorSub"
        Me.btColorSub.Size = New System.Drawing.Size(26, 23)
        Me.btColorSub.TabIndex = 1
        '
        'btnColorAdd
        '
        Me.btnColorAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnColorAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColorAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnColorAdd.Image = CType(resources.GetObject("btnColorAdd.Image"), System.Drawing.Image)
        Me.btnColorAdd.Location = New System.Drawing.Point(6, 9)
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.Size = New System.Drawing.Size(24, 20)
        Me.btnColorAdd.TabIndex = 0
        Me.btnColorAdd.UseVisualStyleBackColor = False
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSize.ForeColor = System.Drawing.Color.Green
        Me.lblSize.Location = New System.Drawing.Point(156, 5)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(37, 13)
        Me.lblSize.TabIndex = 130
        Me.lblSize.Text = "Sizes"
        '
        'grdAssort
        '
        Me.grdAssort.Location = New System.Drawing.Point(COLFABMainFabric, 63)
        Me.grdAssort.Name = "grdAssort"
        Me.grdAssort.OcxState = CType(resources.GetObject("grdAssort.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdAssort.Size = New System.Drawing.Size(913, 134)
        Me.grdAssort.TabIndex = 20
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Red
        Me.Label42.Location = New System.Drawing.Point(3, 81)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(COLFABMainFabric, 13)
        Me.Label42.TabIndex = 135
        Me.Label42.Text = "*"
        '
        'TabFab
        '
        Me.TabFab.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabFab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabFab.Controls.Add(Me.Label43)
        Me.TabFab.Controls.Add(Me.GroupBox8)
        Me.TabFab.Controls.Add(Me.grdFabDetails)
        Me.TabFab.Location = New System.Drawing.Point(4, 22)
        Me.TabFab.Name = "TabFab"
        Me.TabFab.Size = New System.Drawing.Size(946, 230)
        Me.TabFab.TabIndex = 2
        Me.TabFab.Text = "Fabric Details"
        Me.TabFab.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label43.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(28, 49)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(COLFABMainFabric, 13)
        Me.Label43.TabIndex = 131
        Me.Label43.Text = "*"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.blnFabSub)
        Me.GroupBox8.Controls.Add(Me.blnFabAdd)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(8, 188)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(64, 32)
        Me.GroupBox8.TabIndex = 130
        Me.GroupBox8.TabStop = False
        '
        'blnFabSub
        '
        Me.blnFabSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.blnFabSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.blnFabSub.ImageIndex = 1
        Me.blnFabSub.ImageList = Me.ImageList3
        Me.blnFabSub.Location = New System.Drawing.Point(36, 7)
        Me.blnFabSub.Name = "blnFabSub"
        Me.blnFabSub.Size = New System.Drawing.Size(26, 23)
        Me.blnFabSub.TabIndex = 1
        '
        'blnFabAdd
        '
        Me.blnFabAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.blnFabAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.blnFabAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.blnFabAdd.Image = CType(resources.GetObject("blnFabAdd.Image"), System.Drawing.Image)
        Me.blnFabAdd.Location = New System.Drawing.Point(6, 9)
        Me.blnFabAdd.Name = "blnFabAdd"
        Me.blnFabAdd.Size = New System.Drawing.Size(24, 20)
        Me.blnFabAdd.TabIndex = 0
        Me.blnFabAdd.UseVisualStyleBackColor = False
        '
        'grdFabDetails
        '
        Me.grdFabDetails.Location = New System.Drawing.Point(9, 10)
        Me.grdFabDetails.Name = "grdFabDetails"
        Me.grdFabDetails.OcxState = CType(resources.GetObject("grdFabDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdFabDetails.Size = New System.Drawing.Size(932, 178)
        Me.grdFabDetails.TabIndex = 22
        '
        'TabTrim
        '
        Me.TabTrim.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabTrim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabTrim.Controls.Add(Me.TextBoxTemplateName)
        Me.TabTrim.Controls.Add(Me.Label56)
        Me.TabTrim.Controls.Add(Me.LblLoadAllBasicTrims)
        Me.TabTrim.Controls.Add(Me.Label44)
        Me.TabTrim.Controls.Add(Me.GroupBox6)
        Me.TabTrim.Controls.Add(Me.grdTrimDetails)
        Me.TabTrim.Location = New System.Drawing.Point(4, 22)
        Me.TabTrim.Name = "TabTrim"
        Me.TabTrim.Size = New System.Drawing.Size(946, 230)
        Me.TabTrim.TabIndex = 3
        Me.TabTrim.Text = "Trim Details"
        Me.TabTrim.UseVisualStyleBackColor = True
        '
        'TextBoxTemplateName
        '
        Me.TextBoxTemplateName.BackColor = System.Drawing.Color.White
        Me.TextBoxTemplateName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTemplateName.Location = New System.Drawing.Point(432, 192)
        Me.TextBoxTemplateName.Name = "TextBoxTemplateName"
        Me.TextBoxTemplateName.Size = New System.Drawing.Size(294, 21)
        Me.TextBoxTemplateName.TabIndex = 186
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(169, 196)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(141, 13)
        Me.Label56.TabIndex = 185
        Me.Label56.Text = "Trims Item Selection Options"
        '
        'LblLoadAllBasicTrims
        '
        Me.LblLoadAllBasicTrims.AutoSize = True
        Me.LblLoadAllBasicTrims.Location = New System.Drawing.Point(318, 196)
        Me.LblLoadAllBasicTrims.Name = "LblLoadAllBasicTrims"
        Me.LblLoadAllBasicTrims.Size = New System.Drawing.Size(108, 13)
        Me.LblLoadAllBasicTrims.TabIndex = 184
        Me.LblLoadAllBasicTrims.TabStop = True
        Me.LblLoadAllBasicTrims.Text = "Basic Trims Template"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label44.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(32, 42)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(COLFABMainFabric, 13)
        Me.Label44.TabIndex = 129
        Me.Label44.Text = "*"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.blnTrimSub)
        Me.GroupBox6.Controls.Add(Me.blnTrimAdd)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 189)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(64, 32)
        Me.GroupBox6.TabIndex = 128
        Me.GroupBox6.TabStop = False
        '
        'blnTrimSub
        '
        Me.blnTrimSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.blnTrimSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.blnTrimSub.ImageIndex = 1
        Me.blnTrimSub.ImageList = Me.ImageList3
        Me.blnTrimSub.Location = New System.Drawing.Point(36, 7)
        Me.blnTrimSub.Name = "blnTrimSub"
        Me.blnTrimSub.Size = New System.Drawing.Size(26, 23)
        Me.blnTrimSub.TabIndex = 1
        '
        'blnTrimAdd
        '
        Me.blnTrimAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.blnTrimAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.blnTrimAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.blnTrimAdd.Image = CType(resources.GetObject("blnTrimAdd.Image"), System.Drawing.Image)
        Me.blnTrimAdd.Location = New System.Drawing.Point(6, 9)
        Me.blnTrimAdd.Name = "blnTrimAdd"
        Me.blnTrimAdd.Size = New System.Drawing.Size(24, 20)
        Me.blnTrimAdd.TabIndex = 0
        Me.blnTrimAdd.UseVisualStyleBackColor = False
        '
        'grdTrimDetails
        '
        Me.grdTrimDetails.Location = New System.Drawing.Point(14, 7)
        Me.grdTrimDetails.Name = "grdTrimDetails"
        Me.grdTrimDetails.OcxState = CType(resources.GetObject("grdTrimDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdTrimDetails.Size = New System.Drawing.Size(928, 178)
        Me.grdTrimDetails.TabIndex = 20
        '
        'TabProdProc
        '
        Me.TabProdProc.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabProdProc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabProdProc.Controls.Add(Me.GroupBox9)
        Me.TabProdProc.Controls.Add(Me.grdProcessDetails)
        Me.TabProdProc.Location = New System.Drawing.Point(4, 22)
        Me.TabProdProc.Name = "TabProdProc"
        Me.TabProdProc.Size = New System.Drawing.Size(946, 230)
        Me.TabProdProc.TabIndex = 6
        Me.TabProdProc.Text = "Process"
        Me.TabProdProc.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.btnProcessSub)
        Me.GroupBox9.Controls.Add(Me.btnProcessAdd)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(196, 184)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(64, 32)
        Me.GroupBox9.TabIndex = 135
        Me.GroupBox9.TabStop = False
        '
        'btnProcessSub
        '
        Me.btnProcessSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcessSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnProcessSub.ImageIndex = 1
        Me.btnProcessSub.ImageList = Me.ImageList3
        Me.btnProcessSub.Location = New System.Drawing.Point(36, 7)
        Me.btnProcessSub.Name = "btnProcessSub"
        Me.btnProcessSub.Size = New System.Drawing.Size(26, 23)
        Me.btnProcessSub.TabIndex = 1
        '
        'btnProcessAdd
        '
        Me.btnProcessAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnProcessAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcessAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnProcessAdd.Image = CType(resources.GetObject("btnProcessAdd.Image"), System.Drawing.Image)
        Me.btnProcessAdd.Location = New System.Drawing.Point(6, 9)
        Me.btnProcessAdd.Name = "btnProcessAdd"
        Me.btnProcessAdd.Size = New System.Drawing.Size(24, 20)
        Me.btnProcessAdd.TabIndex = 0
        Me.btnProcessAdd.UseVisualStyleBackColor = False
        '
        'grdProcessDetails
        '
        Me.grdProcessDetails.Location = New System.Drawing.Point(197, 6)
        Me.grdProcessDetails.Name = "grdProcessDetails"
        Me.grdProcessDetails.OcxState = CType(resources.GetObject("grdProcessDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdProcessDetails.Size = New System.Drawing.Size(344, 176)
        Me.grdProcessDetails.TabIndex = 134
        '
        'TabApprove
        '
        Me.TabApprove.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabApprove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabApprove.Controls.Add(Me.GroupBox10)
        Me.TabApprove.Controls.Add(Me.grdAppDetails)
        Me.TabApprove.Location = New System.Drawing.Point(4, 22)
        Me.TabApprove.Name = "TabApprove"
        Me.TabApprove.Size = New System.Drawing.Size(946, 230)
        Me.TabApprove.TabIndex = 7
        Me.TabApprove.Text = "Approval Required"
        Me.TabApprove.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Button1)
        Me.GroupBox10.Controls.Add(Me.Button2)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(92, 188)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(64, 32)
        Me.GroupBox10.TabIndex = 136
        Me.GroupBox10.TabStop = False
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.ImageIndex = 1
        Me.Button1.ImageList = Me.ImageList3
        Me.Button1.Location = New System.Drawing.Point(36, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 23)
        Me.Button1.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(6, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 20)
        Me.Button2.TabIndex = 0
        Me.Button2.UseVisualStyleBackColor = False
        '
        'grdAppDetails
        '
        Me.grdAppDetails.Location = New System.Drawing.Point(156, 8)
        Me.grdAppDetails.Name = "grdAppDetails"
        Me.grdAppDetails.OcxState = CType(resources.GetObject("grdAppDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdAppDetails.Size = New System.Drawing.Size(456, 192)
        Me.grdAppDetails.TabIndex = 135
        '
        'TabInst
        '
        Me.TabInst.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabInst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabInst.Controls.Add(Me.Label54)
        Me.TabInst.Controls.Add(Me.TextBoxPrintDesc)
        Me.TabInst.Controls.Add(Me.PanelCalenter)
        Me.TabInst.Controls.Add(Me.GroupBox4)
        Me.TabInst.Controls.Add(Me.Label12)
        Me.TabInst.Controls.Add(Me.txtReqTime)
        Me.TabInst.Controls.Add(Me.txtEmbroideryDesc)
        Me.TabInst.Controls.Add(Me.Label33)
        Me.TabInst.Controls.Add(Me.Label51)
        Me.TabInst.Controls.Add(Me.txtDelReqOn)
        Me.TabInst.Controls.Add(Me.Label9)
        Me.TabInst.Controls.Add(Me.txtSpecialInst)
        Me.TabInst.Controls.Add(Me.GroupBox2)
        Me.TabInst.Controls.Add(Me.Label13)
        Me.TabInst.Controls.Add(Me.txtPurpose)
        Me.TabInst.Controls.Add(Me.Label15)
        Me.TabInst.Controls.Add(Me.Label24)
        Me.TabInst.Controls.Add(Me.txtPatternUse)
        Me.TabInst.Controls.Add(Me.txtWashDesc)
        Me.TabInst.Location = New System.Drawing.Point(4, 22)
        Me.TabInst.Name = "TabInst"
        Me.TabInst.Size = New System.Drawing.Size(946, 230)
        Me.TabInst.TabIndex = 4
        Me.TabInst.Text = "Instructions"
        Me.TabInst.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label54.Location = New System.Drawing.Point(6, 172)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(124, 13)
        Me.Label54.TabIndex = 54
        Me.Label54.Text = "print Description :"
        '
        'TextBoxPrintDesc
        '
        Me.TextBoxPrintDesc.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxPrintDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPrintDesc.Location = New System.Drawing.Point(165, 165)
        Me.TextBoxPrintDesc.MaxLength = 100
        Me.TextBoxPrintDesc.Name = "TextBoxPrintDesc"
        Me.TextBoxPrintDesc.Size = New System.Drawing.Size(478, 20)
        Me.TextBoxPrintDesc.TabIndex = 55
        '
        'PanelCalenter
        '
        Me.PanelCalenter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCalenter.Controls.Add(Me.MonthCalendar)
        Me.PanelCalenter.Location = New System.Drawing.Point(656, 9)
        Me.PanelCalenter.Name = "PanelCalenter"
        Me.PanelCalenter.Size = New System.Drawing.Size(182, 159)
        Me.PanelCalenter.TabIndex = 53
        '
        'MonthCalendar
        '
        Me.MonthCalendar.Location = New System.Drawing.Point(2, 0)
        Me.MonthCalendar.Name = "MonthCalendar"
        Me.MonthCalendar.TabIndex = 54
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnSampleSendingDate)
        Me.GroupBox4.Controls.Add(Me.btnFabricRcdDate)
        Me.GroupBox4.Controls.Add(Me.btnFabricRcdTargetDate)
        Me.GroupBox4.Controls.Add(Me.BtnOriginalSampleReceiptDate)
        Me.GroupBox4.Controls.Add(Me.DateTimePickerCadRcdDate)
        Me.GroupBox4.Controls.Add(Me.txtSampleSendingDate)
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.GroupBox4.Controls.Add(Me.txtFabricRcdDate)
        Me.GroupBox4.Controls.Add(Me.Label49)
        Me.GroupBox4.Controls.Add(Me.txtFabricRcdTargetDate)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.txtOriginalSampleReceiptDate)
        Me.GroupBox4.Controls.Add(Me.Label47)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Location = New System.Drawing.Point(648, 36)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(292, 152)
        Me.GroupBox4.TabIndex = 52
        Me.GroupBox4.TabStop = False
        '
        'btnSampleSendingDate
        '
        Me.btnSampleSendingDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSampleSendingDate.Location = New System.Drawing.Point(260, 106)
        Me.btnSampleSendingDate.Name = "btnSampleSendingDate"
        Me.btnSampleSendingDate.Size = New System.Drawing.Size(27, 19)
        Me.btnSampleSendingDate.TabIndex = 52
        Me.btnSampleSendingDate.Text = "..."
        Me.btnSampleSendingDate.UseVisualStyleBackColor = True
        '
        'btnFabricRcdDate
        '
        Me.btnFabricRcdDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFabricRcdDate.Location = New System.Drawing.Point(260, 83)
        Me.btnFabricRcdDate.Name = "btnFabricRcdDate"
        Me.btnFabricRcdDate.Size = New System.Drawing.Size(27, 19)
        Me.btnFabricRcdDate.TabIndex = 51
        Me.btnFabricRcdDate.Text = "..."
        Me.btnFabricRcdDate.UseVisualStyleBackColor = True
        '
        'btnFabricRcdTargetDate
        '
        Me.btnFabricRcdTargetDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFabricRcdTargetDate.Location = New System.Drawing.Point(260, 60)
        Me.btnFabricRcdTargetDate.Name = "btnFabricRcdTargetDate"
        Me.btnFabricRcdTargetDate.Size = New System.Drawing.Size(27, 19)
        Me.btnFabricRcdTargetDate.TabIndex = 50
        Me.btnFabricRcdTargetDate.Text = "..."
        Me.btnFabricRcdTargetDate.UseVisualStyleBackColor = True
        '
        'BtnOriginalSampleReceiptDate
        '
        Me.BtnOriginalSampleReceiptDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOriginalSampleReceiptDate.Location = New System.Drawing.Point(261, 37)
        Me.BtnOriginalSampleReceiptDate.Name = "BtnOriginalSampleReceiptDate"
        Me.BtnOriginalSampleReceiptDate.Size = New System.Drawing.Size(27, 19)
        Me.BtnOriginalSampleReceiptDate.TabIndex = 49
        Me.BtnOriginalSampleReceiptDate.Text = "..."
        Me.BtnOriginalSampleReceiptDate.UseVisualStyleBackColor = True
        '
        'DateTimePickerCadRcdDate
        '
        Me.DateTimePickerCadRcdDate.AllowDrop = True
        Me.DateTimePickerCadRcdDate.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerCadRcdDate.Checked = False
        Me.DateTimePickerCadRcdDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerCadRcdDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerCadRcdDate.Location = New System.Drawing.Point(134, 13)
        Me.DateTimePickerCadRcdDate.Name = "DateTimePickerCadRcdDate"
        Me.DateTimePickerCadRcdDate.ShowCheckBox = True
        Me.DateTimePickerCadRcdDate.Size = New System.Drawing.Size(117, 20)
        Me.DateTimePickerCadRcdDate.TabIndex = 37
        '
        'txtSampleSendingDate
        '
        Me.txtSampleSendingDate.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSampleSendingDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSampleSendingDate.Location = New System.Drawing.Point(134, 105)
        Me.txtSampleSendingDate.MaxLength = 20
        Me.txtSampleSendingDate.Name = "txtSampleSendingDate"
        Me.txtSampleSendingDate.Size = New System.Drawing.Size(125, 20)
        Me.txtSampleSendingDate.TabIndex = 41
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label50.Location = New System.Drawing.Point(6, 109)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(129, 13)
        Me.Label50.TabIndex = 46
        Me.Label50.Text = "Sample Sending Dt"
        '
        'txtFabricRcdDate
        '
        Me.txtFabricRcdDate.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtFabricRcdDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFabricRcdDate.Location = New System.Drawing.Point(134, 82)
        Me.txtFabricRcdDate.MaxLength = 10
        Me.txtFabricRcdDate.Name = "txtFabricRcdDate"
        Me.txtFabricRcdDate.Size = New System.Drawing.Size(125, 20)
        Me.txtFabricRcdDate.TabIndex = 40
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label49.Location = New System.Drawing.Point(6, 86)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(93, 13)
        Me.Label49.TabIndex = 44
        Me.Label49.Text = "Fabric Rcd Dt"
        '
        'txtFabricRcdTargetDate
        '
        Me.txtFabricRcdTargetDate.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtFabricRcdTargetDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFabricRcdTargetDate.Location = New System.Drawing.Point(134, 59)
        Me.txtFabricRcdTargetDate.MaxLength = 10
        Me.txtFabricRcdTargetDate.Name = "txtFabricRcdTargetDate"
        Me.txtFabricRcdTargetDate.Size = New System.Drawing.Size(125, 20)
        Me.txtFabricRcdTargetDate.TabIndex = 39
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label48.Location = New System.Drawing.Point(6, 63)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(123, 13)
        Me.Label48.TabIndex = 42
        Me.Label48.Text = "Fab Rcd Target Dt"
        '
        'txtOriginalSampleReceiptDate
        '
        Me.txtOriginalSampleReceiptDate.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtOriginalSampleReceiptDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOriginalSampleReceiptDate.Location = New System.Drawing.Point(134, 36)
        Me.txtOriginalSampleReceiptDate.MaxLength = 10
        Me.txtOriginalSampleReceiptDate.Name = "txtOriginalSampleReceiptDate"
        Me.txtOriginalSampleReceiptDate.Size = New System.Drawing.Size(125, 20)
        Me.txtOriginalSampleReceiptDate.TabIndex = 38
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label47.Location = New System.Drawing.Point(6, 40)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(121, 13)
        Me.Label47.TabIndex = 40
        Me.Label47.Text = "Samp. Receipt Dt "
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label22.Location = New System.Drawing.Point(6, ColFABSupplier)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 13)
        Me.Label22.TabIndex = 38
        Me.Label22.Text = "CadRcdDate "
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label12.Location = New System.Drawing.Point(269, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 13)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "Req. Time"
        '
        'txtReqTime
        '
        Me.txtReqTime.AllowDrop = True
        Me.txtReqTime.CustomFormat = "HH:mm"
        Me.txtReqTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtReqTime.Location = New System.Drawing.Point(341, 96)
        Me.txtReqTime.Name = "txtReqTime"
        Me.txtReqTime.ShowUpDown = True
        Me.txtReqTime.Size = New System.Drawing.Size(60, 20)
        Me.txtReqTime.TabIndex = 50
        '
        'txtEmbroideryDesc
        '
        Me.txtEmbroideryDesc.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtEmbroideryDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmbroideryDesc.Location = New System.Drawing.Point(165, 8)
        Me.txtEmbroideryDesc.MaxLength = 100
        Me.txtEmbroideryDesc.Name = "txtEmbroideryDesc"
        Me.txtEmbroideryDesc.Size = New System.Drawing.Size(482, 20)
        Me.txtEmbroideryDesc.TabIndex = 42
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label33.Location = New System.Drawing.Point(6, 100)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(119, 13)
        Me.Label33.TabIndex = 43
        Me.Label33.Text = "Delivery Req. On."
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label51.Location = New System.Drawing.Point(6, 12)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(122, 13)
        Me.Label51.TabIndex = 48
        Me.Label51.Text = "Embroidery Desc."
        '
        'txtDelReqOn
        '
        Me.txtDelReqOn.AllowDrop = True
        Me.txtDelReqOn.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDelReqOn.Location = New System.Drawing.Point(165, 96)
        Me.txtDelReqOn.Name = "txtDelReqOn"
        Me.txtDelReqOn.Size = New System.Drawing.Size(97, 20)
        Me.txtDelReqOn.TabIndex = 42
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Location = New System.Drawing.Point(6, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(138, 13)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Special Instruction :"
        '
        'txtSpecialInst
        '
        Me.txtSpecialInst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSpecialInst.Location = New System.Drawing.Point(165, 33)
        Me.txtSpecialInst.MaxLength = 500
        Me.txtSpecialInst.Name = "txtSpecialInst"
        Me.txtSpecialInst.Size = New System.Drawing.Size(480, 60)
        Me.txtSpecialInst.TabIndex = 40
        Me.txtSpecialInst.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.OptOthers)
        Me.GroupBox2.Controls.Add(Me.OptBoth)
        Me.GroupBox2.Controls.Add(Me.OptFabric)
        Me.GroupBox2.Controls.Add(Me.OptGarment)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(168, 186)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(376, 40)
        Me.GroupBox2.TabIndex = 43
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Wash Type"
        '
        'OptOthers
        '
        Me.OptOthers.ForeColor = System.Drawing.Color.Purple
        Me.OptOthers.Location = New System.Drawing.Point(255, 16)
        Me.OptOthers.Name = "OptOthers"
        Me.OptOthers.Size = New System.Drawing.Size(112, 16)
        Me.OptOthers.TabIndex = 4
        Me.OptOthers.Text = "Others"
        '
        'OptBoth
        '
        Me.OptBoth.ForeColor = System.Drawing.Color.Purple
        Me.OptBoth.Location = New System.Drawing.Point(188, 16)
        Me.OptBoth.Name = "OptBoth"
        Me.OptBoth.Size = New System.Drawing.Size(112, 16)
        Me.OptBoth.TabIndex = 3
        Me.OptBoth.Text = "Both"
        '
        'OptFabric
        '
        Me.OptFabric.ForeColor = System.Drawing.Color.Purple
        Me.OptFabric.Location = New System.Drawing.Point(104, 16)
        Me.OptFabric.Name = "OptFabric"
        Me.OptFabric.Size = New System.Drawing.Size(112, 16)
        Me.OptFabric.TabIndex = 2
        Me.OptFabric.Text = "Fabric"
        '
        'OptGarment
        '
        Me.OptGarment.ForeColor = System.Drawing.Color.Purple
        Me.OptGarment.Location = New System.Drawing.Point(12, 16)
        Me.OptGarment.Name = "OptGarment"
        Me.OptGarment.Size = New System.Drawing.Size(112, 16)
        Me.OptGarment.TabIndex = 1
        Me.OptGarment.Text = "Garment"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.Location = New System.Drawing.Point(6, 146)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(148, 13)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "Washing Description :"
        '
        'txtPurpose
        '
        Me.txtPurpose.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPurpose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPurpose.Location = New System.Drawing.Point(156, 197)
        Me.txtPurpose.MaxLength = 50
        Me.txtPurpose.Name = "txtPurpose"
        Me.txtPurpose.Size = New System.Drawing.Size(478, 20)
        Me.txtPurpose.TabIndex = 38
        Me.txtPurpose.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label15.Location = New System.Drawing.Point(6, 202)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 13)
        Me.Label15.TabIndex = 37
        Me.Label15.Text = "Purpose :"
        Me.Label15.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label24.Location = New System.Drawing.Point(6, 123)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(132, 13)
        Me.Label24.TabIndex = 33
        Me.Label24.Text = "Pattern to be Used:"
        '
        'txtPatternUse
        '
        Me.txtPatternUse.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPatternUse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPatternUse.Location = New System.Drawing.Point(165, 119)
        Me.txtPatternUse.MaxLength = 50
        Me.txtPatternUse.Name = "txtPatternUse"
        Me.txtPatternUse.Size = New System.Drawing.Size(478, 20)
        Me.txtPatternUse.TabIndex = 34
        '
        'txtWashDesc
        '
        Me.txtWashDesc.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtWashDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWashDesc.Location = New System.Drawing.Point(165, 142)
        Me.txtWashDesc.MaxLength = 100
        Me.txtWashDesc.Name = "txtWashDesc"
        Me.txtWashDesc.Size = New System.Drawing.Size(478, 20)
        Me.txtWashDesc.TabIndex = 36
        '
        'TabAmend
        '
        Me.TabAmend.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabAmend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabAmend.Controls.Add(Me.txtAmend)
        Me.TabAmend.Location = New System.Drawing.Point(4, 22)
        Me.TabAmend.Name = "TabAmend"
        Me.TabAmend.Size = New System.Drawing.Size(946, 230)
        Me.TabAmend.TabIndex = 8
        Me.TabAmend.Text = "Amendment History"
        Me.TabAmend.UseVisualStyleBackColor = True
        '
        'txtAmend
        '
        Me.txtAmend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmend.Location = New System.Drawing.Point(-2, -2)
        Me.txtAmend.MaxLength = 3000
        Me.txtAmend.Name = "txtAmend"
        Me.txtAmend.Size = New System.Drawing.Size(726, 194)
        Me.txtAmend.TabIndex = 0
        Me.txtAmend.Text = ""
        '
        'SamplePic
        '
        Me.SamplePic.Controls.Add(Me.pnlPhotofront)
        Me.SamplePic.Location = New System.Drawing.Point(4, 22)
        Me.SamplePic.Name = "SamplePic"
        Me.SamplePic.Size = New System.Drawing.Size(946, 230)
        Me.SamplePic.TabIndex = 9
        Me.SamplePic.Text = "Sample Pict"
        Me.SamplePic.UseVisualStyleBackColor = True
        '
        'pnlPhotofront
        '
        Me.pnlPhotofront.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlPhotofront.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPhotofront.Controls.Add(Me.lblFile)
        Me.pnlPhotofront.Controls.Add(Me.lblFileName)
        Me.pnlPhotofront.Controls.Add(Me.BtnClearImg)
        Me.pnlPhotofront.Controls.Add(Me.lblPath)
        Me.pnlPhotofront.Controls.Add(Me.lblFilePath)
        Me.pnlPhotofront.Controls.Add(Me.BtnOpen)
        Me.pnlPhotofront.Controls.Add(Me.pbxPhoto)
        Me.pnlPhotofront.Controls.Add(Me.lblnotfound)
        Me.pnlPhotofront.Location = New System.Drawing.Point(6, -12)
        Me.pnlPhotofront.Name = "pnlPhotofront"
        Me.pnlPhotofront.Size = New System.Drawing.Size(944, 244)
        Me.pnlPhotofront.TabIndex = 2
        '
        'lblFile
        '
        Me.lblFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile.ForeColor = System.Drawing.Color.Navy
        Me.lblFile.Location = New System.Drawing.Point(440, 40)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(128, 19)
        Me.lblFile.TabIndex = 11
        '
        'lblFileName
        '
        Me.lblFileName.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileName.ForeColor = System.Drawing.Color.Navy
        Me.lblFileName.Location = New System.Drawing.Point(352, 40)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(83, 19)
        Me.lblFileName.TabIndex = 10
        Me.lblFileName.Text = "File Name  : "
        '
        'BtnClearImg
        '
        Me.BtnClearImg.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.BtnClearImg.ForeColor = System.Drawing.Color.White
        Me.BtnClearImg.Location = New System.Drawing.Point(392, 152)
        Me.BtnClearImg.Name = "BtnClearImg"
        Me.BtnClearImg.Size = New System.Drawing.Size(97, 24)
        Me.BtnClearImg.TabIndex = 7
        Me.BtnClearImg.Text = "Clear Image"
        Me.BtnClearImg.UseVisualStyleBackColor = False
        '
        'lblPath
        '
        Me.lblPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPath.ForeColor = System.Drawing.Color.Navy
        Me.lblPath.Location = New System.Drawing.Point(440, 72)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(258, 24)
        Me.lblPath.TabIndex = 6
        '
        'lblFilePath
        '
        Me.lblFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilePath.ForeColor = System.Drawing.Color.Navy
        Me.lblFilePath.Location = New System.Drawing.Point(352, 72)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(83, 19)
        Me.lblFilePath.TabIndex = 5
        Me.lblFilePath.Text = "File Path  : "
        '
        'BtnOpen
        '
        Me.BtnOpen.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.BtnOpen.ForeColor = System.Drawing.Color.White
        Me.BtnOpen.Location = New System.Drawing.Point(392, 112)
        Me.BtnOpen.Name = "BtnOpen"
        Me.BtnOpen.Size = New System.Drawing.Size(96, 24)
        Me.BtnOpen.TabIndex = 1
        Me.BtnOpen.Text = "Load Image"
        Me.BtnOpen.UseVisualStyleBackColor = False
        '
        'pbxPhoto
        '
        Me.pbxPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxPhoto.Location = New System.Drawing.Point(6, 20)
        Me.pbxPhoto.Name = "pbxPhoto"
        Me.pbxPhoto.Size = New System.Drawing.Size(336, 213)
        Me.pbxPhoto.TabIndex = 0
        Me.pbxPhoto.TabStop = False
        '
        'lblnotfound
        '
        Me.lblnotfound.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnotfound.Location = New System.Drawing.Point(105, 116)
        Me.lblnotfound.Name = "lblnotfound"
        Me.lblnotfound.Size = New System.Drawing.Size(94, 23)
        Me.lblnotfound.TabIndex = 9
        Me.lblnotfound.TabStop = True
        Me.lblnotfound.Text = "Load Image"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkEntryFinished)
        Me.GroupBox1.Controls.Add(Me.LabelDivision)
        Me.GroupBox1.Controls.Add(Me.TextBoxDivision)
        Me.GroupBox1.Controls.Add(Me.ComboBoxOrgSampleRef)
        Me.GroupBox1.Controls.Add(Me.Label55)
        Me.GroupBox1.Controls.Add(Me.TxtSampleSize)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.TxtFabricOrigin)
        Me.GroupBox1.Controls.Add(Me.Label52)
        Me.GroupBox1.Controls.Add(Me.TextBoxSampleRef)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.grpType)
        Me.GroupBox1.Controls.Add(Me.txtPacking)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.txtFabric)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.txtCompany)
        Me.GroupBox1.Controls.Add(Me.lblFabrictype)
        Me.GroupBox1.Controls.Add(Me.txtUOM)
        Me.GroupBox1.Controls.Add(Me.lblcountry)
        Me.GroupBox1.Controls.Add(Me.lblUOM)
        Me.GroupBox1.Controls.Add(Me.txtGarDesc)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txtSeason)
        Me.GroupBox1.Controls.Add(Me.txtModelNo)
        Me.GroupBox1.Controls.Add(Me.txtMerchand)
        Me.GroupBox1.Controls.Add(Me.txtQty)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lblMerchand)
        Me.GroupBox1.Controls.Add(Me.txtOrderNo)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.cboSampleType)
        Me.GroupBox1.Controls.Add(Me.txtSupplier)
        Me.GroupBox1.Controls.Add(Me.lblSupplier)
        Me.GroupBox1.Controls.Add(Me.txtReference)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtArtNo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtStyle)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtSampDt)
        Me.GroupBox1.Controls.Add(Me.txtSampNo)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtBuyer)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(950, 206)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'chkEntryFinished
        '
        Me.chkEntryFinished.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkEntryFinished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEntryFinished.ForeColor = System.Drawing.Color.Purple
        Me.chkEntryFinished.Location = New System.Drawing.Point(675, 183)
        Me.chkEntryFinished.Name = "chkEntryFinished"
        Me.chkEntryFinished.Size = New System.Drawing.Size(104, ColFABRemarks)
        Me.chkEntryFinished.TabIndex = 158
        Me.chkEntryFinished.Text = "Approved"
        '
        'LabelDivision
        '
        Me.LabelDivision.AutoSize = True
        Me.LabelDivision.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDivision.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDivision.Location = New System.Drawing.Point(369, 65)
        Me.LabelDivision.Name = "LabelDivision"
        Me.LabelDivision.Size = New System.Drawing.Size(59, 13)
        Me.LabelDivision.TabIndex = 157
        Me.LabelDivision.Text = "Division"
        '
        'TextBoxDivision
        '
        Me.TextBoxDivision.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxDivision.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDivision.Location = New System.Drawing.Point(443, 61)
        Me.TextBoxDivision.Name = "TextBoxDivision"
        Me.TextBoxDivision.Size = New System.Drawing.Size(219, 20)
        Me.TextBoxDivision.TabIndex = 156
        '
        'ComboBoxOrgSampleRef
        '
        Me.ComboBoxOrgSampleRef.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOrgSampleRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxOrgSampleRef.Items.AddRange(New Object() {"Available", "Not Available"})
        Me.ComboBoxOrgSampleRef.Location = New System.Drawing.Point(99, 178)
        Me.ComboBoxOrgSampleRef.Name = "ComboBoxOrgSampleRef"
        Me.ComboBoxOrgSampleRef.Size = New System.Drawing.Size(122, 21)
        Me.ComboBoxOrgSampleRef.TabIndex = 11
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(1, 182)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(102, 13)
        Me.Label55.TabIndex = 155
        Me.Label55.Text = "Org Samp.Req."
        '
        'TxtSampleSize
        '
        Me.TxtSampleSize.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TxtSampleSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSampleSize.Location = New System.Drawing.Point(443, 157)
        Me.TxtSampleSize.MaxLength = 10
        Me.TxtSampleSize.Name = "TxtSampleSize"
        Me.TxtSampleSize.Size = New System.Drawing.Size(219, 20)
        Me.TxtSampleSize.TabIndex = 16
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(369, 161)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(78, 13)
        Me.Label53.TabIndex = 154
        Me.Label53.Text = "Samp. Size"
        '
        'TxtFabricOrigin
        '
        Me.TxtFabricOrigin.AcceptsTab = True
        Me.TxtFabricOrigin.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TxtFabricOrigin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFabricOrigin.Location = New System.Drawing.Point(443, 133)
        Me.TxtFabricOrigin.MaxLength = 20
        Me.TxtFabricOrigin.Name = "TxtFabricOrigin"
        Me.TxtFabricOrigin.Size = New System.Drawing.Size(219, 20)
        Me.TxtFabricOrigin.TabIndex = COLFABMainFabric
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(369, 137)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(74, 13)
        Me.Label52.TabIndex = 152
        Me.Label52.Text = "Fab. Orgn."
        '
        'TextBoxSampleRef
        '
        Me.TextBoxSampleRef.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxSampleRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSampleRef.Location = New System.Drawing.Point(100, 133)
        Me.TextBoxSampleRef.MaxLength = 250
        Me.TextBoxSampleRef.Name = "TextBoxSampleRef"
        Me.TextBoxSampleRef.Size = New System.Drawing.Size(264, 20)
        Me.TextBoxSampleRef.TabIndex = 8
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(1, 137)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(92, 13)
        Me.Label45.TabIndex = 149
        Me.Label45.Text = "Program Ref."
        '
        'grpType
        '
        Me.grpType.Controls.Add(Me.lblIpoNo)
        Me.grpType.Controls.Add(Me.txtIpoNo)
        Me.grpType.Controls.Add(Me.ChkRepeat)
        Me.grpType.Controls.Add(Me.OptCosting)
        Me.grpType.Controls.Add(Me.txtRepSampNo)
        Me.grpType.Controls.Add(Me.OptRepSamp)
        Me.grpType.Controls.Add(Me.lblDate)
        Me.grpType.Controls.Add(Me.txtOrderDT)
        Me.grpType.Controls.Add(Me.chkWithGSP)
        Me.grpType.Controls.Add(Me.OptEnquiry)
        Me.grpType.Controls.Add(Me.OptRegular)
        Me.grpType.Controls.Add(Me.lblRep)
        Me.grpType.Controls.Add(Me.OptGeneral)
        Me.grpType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpType.ForeColor = System.Drawing.Color.Maroon
        Me.grpType.Location = New System.Drawing.Point(672, 8)
        Me.grpType.Name = "grpType"
        Me.grpType.Size = New System.Drawing.Size(258, 97)
        Me.grpType.TabIndex = 44
        Me.grpType.TabStop = False
        Me.grpType.Text = "Sample From "
        '
        'lblIpoNo
        '
        Me.lblIpoNo.AutoSize = True
        Me.lblIpoNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIpoNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblIpoNo.Location = New System.Drawing.Point(90, 35)
        Me.lblIpoNo.Name = "lblIpoNo"
        Me.lblIpoNo.Size = New System.Drawing.Size(62, 13)
        Me.lblIpoNo.TabIndex = ColFABSupplier
        Me.lblIpoNo.Text = "Enquiry No."
        '
        'txtIpoNo
        '
        Me.txtIpoNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtIpoNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIpoNo.Location = New System.Drawing.Point(159, 30)
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.Size = New System.Drawing.Size(88, 20)
        Me.txtIpoNo.TabIndex = ColFABRemarks
        Me.txtIpoNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkRepeat
        '
        Me.ChkRepeat.AutoSize = True
        Me.ChkRepeat.Location = New System.Drawing.Point(14, 14)
        Me.ChkRepeat.Name = "ChkRepeat"
        Me.ChkRepeat.Size = New System.Drawing.Size(67, ColFABSupplier)
        Me.ChkRepeat.TabIndex = 93
        Me.ChkRepeat.Text = "Repeat"
        Me.ChkRepeat.UseVisualStyleBackColor = True
        '
        'OptCosting
        '
        Me.OptCosting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptCosting.ForeColor = System.Drawing.Color.Purple
        Me.OptCosting.Location = New System.Drawing.Point(14, 48)
        Me.OptCosting.Name = "OptCosting"
        Me.OptCosting.Size = New System.Drawing.Size(68, 20)
        Me.OptCosting.TabIndex = 69
        Me.OptCosting.Text = "Costing"
        '
        'txtRepSampNo
        '
        Me.txtRepSampNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtRepSampNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRepSampNo.Location = New System.Drawing.Point(202, 9)
        Me.txtRepSampNo.Name = "txtRepSampNo"
        Me.txtRepSampNo.Size = New System.Drawing.Size(27, 20)
        Me.txtRepSampNo.TabIndex = 68
        Me.txtRepSampNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRepSampNo.Visible = False
        '
        'OptRepSamp
        '
        Me.OptRepSamp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptRepSamp.ForeColor = System.Drawing.Color.Purple
        Me.OptRepSamp.Location = New System.Drawing.Point(133, 9)
        Me.OptRepSamp.Name = "OptRepSamp"
        Me.OptRepSamp.Size = New System.Drawing.Size(54, 26)
        Me.OptRepSamp.TabIndex = 21
        Me.OptRepSamp.Text = "Rep. Sample"
        Me.OptRepSamp.Visible = False
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(90, 57)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(30, 13)
        Me.lblDate.TabIndex = 20
        Me.lblDate.Text = "Date"
        '
        'txtOrderDT
        '
        Me.txtOrderDT.AllowDrop = True
        Me.txtOrderDT.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderDT.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtOrderDT.Location = New System.Drawing.Point(158, 53)
        Me.txtOrderDT.Name = "txtOrderDT"
        Me.txtOrderDT.Size = New System.Drawing.Size(88, 20)
        Me.txtOrderDT.TabIndex = 19
        '
        'chkWithGSP
        '
        Me.chkWithGSP.AutoSize = True
        Me.chkWithGSP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWithGSP.Location = New System.Drawing.Point(94, 73)
        Me.chkWithGSP.Name = "chkWithGSP"
        Me.chkWithGSP.Size = New System.Drawing.Size(90, ColFABSupplier)
        Me.chkWithGSP.TabIndex = ColFABSupplier
        Me.chkWithGSP.Text = "WITH GSP"
        Me.chkWithGSP.UseVisualStyleBackColor = True
        '
        'OptEnquiry
        '
        Me.OptEnquiry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptEnquiry.ForeColor = System.Drawing.Color.Purple
        Me.OptEnquiry.Location = New System.Drawing.Point(14, 66)
        Me.OptEnquiry.Name = "OptEnquiry"
        Me.OptEnquiry.Size = New System.Drawing.Size(68, ColFABRemarks)
        Me.OptEnquiry.TabIndex = 1
        Me.OptEnquiry.Text = "Enquiry"
        '
        'OptRegular
        '
        Me.OptRegular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptRegular.ForeColor = System.Drawing.Color.Purple
        Me.OptRegular.Location = New System.Drawing.Point(14, 33)
        Me.OptRegular.Name = "OptRegular"
        Me.OptRegular.Size = New System.Drawing.Size(68, COLFABMainFabric)
        Me.OptRegular.TabIndex = 0
        Me.OptRegular.Text = "Regular"
        '
        'lblRep
        '
        Me.lblRep.AutoSize = True
        Me.lblRep.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblRep.Location = New System.Drawing.Point(130, 31)
        Me.lblRep.Name = "lblRep"
        Me.lblRep.Size = New System.Drawing.Size(66, 13)
        Me.lblRep.TabIndex = 40
        Me.lblRep.Text = "Rep Samp"
        Me.lblRep.Visible = False
        '
        'OptGeneral
        '
        Me.OptGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptGeneral.ForeColor = System.Drawing.Color.Purple
        Me.OptGeneral.Location = New System.Drawing.Point(229, 70)
        Me.OptGeneral.Name = "OptGeneral"
        Me.OptGeneral.Size = New System.Drawing.Size(ColFABSupplier, 26)
        Me.OptGeneral.TabIndex = 2
        Me.OptGeneral.Text = "General"
        Me.OptGeneral.Visible = False
        '
        'txtPacking
        '
        Me.txtPacking.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPacking.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPacking.Location = New System.Drawing.Point(443, 182)
        Me.txtPacking.MaxLength = 50
        Me.txtPacking.Name = "txtPacking"
        Me.txtPacking.Size = New System.Drawing.Size(219, 20)
        Me.txtPacking.TabIndex = ColFABSupplier
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(369, 186)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(58, 13)
        Me.Label34.TabIndex = 92
        Me.Label34.Text = "Packing"
        '
        'txtFabric
        '
        Me.txtFabric.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtFabric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFabric.Location = New System.Drawing.Point(443, 109)
        Me.txtFabric.MaxLength = 50
        Me.txtFabric.Name = "txtFabric"
        Me.txtFabric.Size = New System.Drawing.Size(219, 20)
        Me.txtFabric.TabIndex = 14
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(369, 113)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 13)
        Me.Label28.TabIndex = 86
        Me.Label28.Text = "Fabric"
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(443, 13)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(219, 20)
        Me.txtCompany.TabIndex = 11
        '
        'lblFabrictype
        '
        Me.lblFabrictype.AutoSize = True
        Me.lblFabrictype.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFabrictype.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFabrictype.Location = New System.Drawing.Point(369, 14)
        Me.lblFabrictype.Name = "lblFabrictype"
        Me.lblFabrictype.Size = New System.Drawing.Size(67, 13)
        Me.lblFabrictype.TabIndex = 28
        Me.lblFabrictype.Text = "Company"
        '
        'txtUOM
        '
        Me.txtUOM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtUOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUOM.Location = New System.Drawing.Point(267, 157)
        Me.txtUOM.Name = "txtUOM"
        Me.txtUOM.Size = New System.Drawing.Size(97, 20)
        Me.txtUOM.TabIndex = 10
        '
        'lblcountry
        '
        Me.lblcountry.AutoSize = True
        Me.lblcountry.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblcountry.Location = New System.Drawing.Point(369, 89)
        Me.lblcountry.Name = "lblcountry"
        Me.lblcountry.Size = New System.Drawing.Size(63, 13)
        Me.lblcountry.TabIndex = 34
        Me.lblcountry.Text = "Garment"
        '
        'lblUOM
        '
        Me.lblUOM.AutoSize = True
        Me.lblUOM.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUOM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblUOM.Location = New System.Drawing.Point(225, 161)
        Me.lblUOM.Name = "lblUOM"
        Me.lblUOM.Size = New System.Drawing.Size(35, 13)
        Me.lblUOM.TabIndex = 79
        Me.lblUOM.Text = "UOM"
        '
        'txtGarDesc
        '
        Me.txtGarDesc.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGarDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarDesc.Location = New System.Drawing.Point(443, 85)
        Me.txtGarDesc.Name = "txtGarDesc"
        Me.txtGarDesc.Size = New System.Drawing.Size(219, 20)
        Me.txtGarDesc.TabIndex = 13
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(203, 89)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 13)
        Me.Label29.TabIndex = 78
        Me.Label29.Text = "Model No."
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(369, 41)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(54, 13)
        Me.Label23.TabIndex = 67
        Me.Label23.Text = "Season"
        '
        'txtSeason
        '
        Me.txtSeason.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSeason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeason.Location = New System.Drawing.Point(443, 37)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(219, 20)
        Me.txtSeason.TabIndex = 12
        '
        'txtModelNo
        '
        Me.txtModelNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtModelNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModelNo.Location = New System.Drawing.Point(277, 85)
        Me.txtModelNo.Name = "txtModelNo"
        Me.txtModelNo.Size = New System.Drawing.Size(86, 20)
        Me.txtModelNo.TabIndex = 6
        '
        'txtMerchand
        '
        Me.txtMerchand.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtMerchand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMerchand.Location = New System.Drawing.Point(768, 133)
        Me.txtMerchand.Name = "txtMerchand"
        Me.txtMerchand.Size = New System.Drawing.Size(178, 20)
        Me.txtMerchand.TabIndex = 19
        '
        'txtQty
        '
        Me.txtQty.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQty.Location = New System.Drawing.Point(100, 155)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(121, 20)
        Me.txtQty.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(203, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Order No."
        '
        'lblMerchand
        '
        Me.lblMerchand.AutoSize = True
        Me.lblMerchand.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMerchand.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblMerchand.Location = New System.Drawing.Point(672, 137)
        Me.lblMerchand.Name = "lblMerchand"
        Me.lblMerchand.Size = New System.Drawing.Size(95, 13)
        Me.lblMerchand.TabIndex = 72
        Me.lblMerchand.Text = "Merchandiser"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderNo.Location = New System.Drawing.Point(277, 61)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(86, 20)
        Me.txtOrderNo.TabIndex = 4
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(1, 159)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 13)
        Me.Label26.TabIndex = 71
        Me.Label26.Text = "Qty"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(1, 113)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(91, 13)
        Me.Label25.TabIndex = 70
        Me.Label25.Text = "Sample Type"
        '
        'cboSampleType
        '
        Me.cboSampleType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSampleType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSampleType.Location = New System.Drawing.Point(100, 109)
        Me.cboSampleType.Name = "cboSampleType"
        Me.cboSampleType.Size = New System.Drawing.Size(264, 21)
        Me.cboSampleType.TabIndex = 7
        '
        'txtSupplier
        '
        Me.txtSupplier.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSupplier.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplier.Location = New System.Drawing.Point(768, 109)
        Me.txtSupplier.MaxLength = 50
        Me.txtSupplier.Name = "txtSupplier"
        Me.txtSupplier.Size = New System.Drawing.Size(178, 20)
        Me.txtSupplier.TabIndex = ColFABRemarks
        '
        'lblSupplier
        '
        Me.lblSupplier.AutoSize = True
        Me.lblSupplier.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplier.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSupplier.Location = New System.Drawing.Point(672, 113)
        Me.lblSupplier.Name = "lblSupplier"
        Me.lblSupplier.Size = New System.Drawing.Size(61, 13)
        Me.lblSupplier.TabIndex = 68
        Me.lblSupplier.Text = "Supplier"
        '
        'txtReference
        '
        Me.txtReference.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtReference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReference.Location = New System.Drawing.Point(768, 157)
        Me.txtReference.MaxLength = 50
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(178, 20)
        Me.txtReference.TabIndex = 20
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(672, 161)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 13)
        Me.Label19.TabIndex = 56
        Me.Label19.Text = "Remarks"
        '
        'txtArtNo
        '
        Me.txtArtNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtArtNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArtNo.Location = New System.Drawing.Point(100, 85)
        Me.txtArtNo.MaxLength = 50
        Me.txtArtNo.Name = "txtArtNo"
        Me.txtArtNo.Size = New System.Drawing.Size(96, 20)
        Me.txtArtNo.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(1, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Art No."
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Location = New System.Drawing.Point(100, 61)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(96, 20)
        Me.txtStyle.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(1, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Style"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(203, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "SampleDt."
        '
        'txtSampDt
        '
        Me.txtSampDt.AllowDrop = True
        Me.txtSampDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtSampDt.Location = New System.Drawing.Point(276, 37)
        Me.txtSampDt.Name = "txtSampDt"
        Me.txtSampDt.Size = New System.Drawing.Size(87, 20)
        Me.txtSampDt.TabIndex = 2
        '
        'txtSampNo
        '
        Me.txtSampNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSampNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSampNo.Location = New System.Drawing.Point(100, 37)
        Me.txtSampNo.Name = "txtSampNo"
        Me.txtSampNo.Size = New System.Drawing.Size(95, 20)
        Me.txtSampNo.TabIndex = 1
        Me.txtSampNo.TabStop = False
        Me.txtSampNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(1, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Samp No"
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyer.Location = New System.Drawing.Point(100, 11)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(263, 20)
        Me.txtBuyer.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(1, COLFABMainFabric)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Buyer"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TxtEnqNo)
        Me.Panel3.Controls.Add(Me.txtCostNo)
        Me.Panel3.Controls.Add(Me.lblCostNo)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.txtEnqDt)
        Me.Panel3.Controls.Add(Me.txtCostDt)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Controls.Add(Me.lblEnqNo)
        Me.Panel3.Location = New System.Drawing.Point(669, 43)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(286, 55)
        Me.Panel3.TabIndex = 93
        Me.Panel3.Visible = False
        '
        'TxtEnqNo
        '
        Me.TxtEnqNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TxtEnqNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEnqNo.Location = New System.Drawing.Point(58, 6)
        Me.TxtEnqNo.Name = "TxtEnqNo"
        Me.TxtEnqNo.Size = New System.Drawing.Size(85, 20)
        Me.TxtEnqNo.TabIndex = 14
        '
        'txtCostNo
        '
        Me.txtCostNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCostNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostNo.Location = New System.Drawing.Point(60, 28)
        Me.txtCostNo.Name = "txtCostNo"
        Me.txtCostNo.Size = New System.Drawing.Size(85, 20)
        Me.txtCostNo.TabIndex = COLFABMainFabric
        '
        'lblCostNo
        '
        Me.lblCostNo.AutoSize = True
        Me.lblCostNo.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCostNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCostNo.Location = New System.Drawing.Point(3, 30)
        Me.lblCostNo.Name = "lblCostNo"
        Me.lblCostNo.Size = New System.Drawing.Size(60, 13)
        Me.lblCostNo.TabIndex = 85
        Me.lblCostNo.Text = "Cost No."
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(149, 32)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(49, 13)
        Me.Label32.TabIndex = 91
        Me.Label32.Text = "CostDt"
        '
        'txtEnqDt
        '
        Me.txtEnqDt.AllowDrop = True
        Me.txtEnqDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtEnqDt.Location = New System.Drawing.Point(191, 6)
        Me.txtEnqDt.Name = "txtEnqDt"
        Me.txtEnqDt.Size = New System.Drawing.Size(86, 20)
        Me.txtEnqDt.TabIndex = 88
        '
        'txtCostDt
        '
        Me.txtCostDt.AllowDrop = True
        Me.txtCostDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtCostDt.Location = New System.Drawing.Point(192, 30)
        Me.txtCostDt.Name = "txtCostDt"
        Me.txtCostDt.Size = New System.Drawing.Size(84, 20)
        Me.txtCostDt.TabIndex = 90
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(145, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(45, 13)
        Me.Label31.TabIndex = 89
        Me.Label31.Text = "EnqDt"
        '
        'lblEnqNo
        '
        Me.lblEnqNo.AutoSize = True
        Me.lblEnqNo.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblEnqNo.Location = New System.Drawing.Point(3, 6)
        Me.lblEnqNo.Name = "lblEnqNo"
        Me.lblEnqNo.Size = New System.Drawing.Size(56, 13)
        Me.lblEnqNo.TabIndex = 83
        Me.lblEnqNo.Text = "Enq No."
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Red
        Me.Label36.Location = New System.Drawing.Point(88, 113)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(COLFABMainFabric, 13)
        Me.Label36.TabIndex = 144
        Me.Label36.Text = "*"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Red
        Me.Label37.Location = New System.Drawing.Point(431, 39)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(COLFABMainFabric, 13)
        Me.Label37.TabIndex = 144
        Me.Label37.Text = "*"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Red
        Me.Label38.Location = New System.Drawing.Point(431, 89)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(COLFABMainFabric, 13)
        Me.Label38.TabIndex = 144
        Me.Label38.Text = "*"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Red
        Me.Label39.Location = New System.Drawing.Point(431, 113)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(COLFABMainFabric, 13)
        Me.Label39.TabIndex = 145
        Me.Label39.Text = "*"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Red
        Me.Label40.Location = New System.Drawing.Point(751, 113)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(COLFABMainFabric, 13)
        Me.Label40.TabIndex = 146
        Me.Label40.Text = "*"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Red
        Me.Label41.Location = New System.Drawing.Point(255, 158)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(COLFABMainFabric, 13)
        Me.Label41.TabIndex = 147
        Me.Label41.Text = "*"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Red
        Me.Label35.Location = New System.Drawing.Point(88, 63)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(COLFABMainFabric, 13)
        Me.Label35.TabIndex = 95
        Me.Label35.Text = "*"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(88, COLFABMainFabric)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(COLFABMainFabric, 13)
        Me.Label30.TabIndex = 94
        Me.Label30.Text = "*"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtImporter)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtCountry)
        Me.Panel1.Controls.Add(Me.lblUser)
        Me.Panel1.Controls.Add(Me.txtLabel)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtAgent)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.txtJobNo)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtSampTime)
        Me.Panel1.Controls.Add(Me.KnittedFrame)
        Me.Panel1.Location = New System.Drawing.Point(77, 461)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(68, 16)
        Me.Panel1.TabIndex = 134
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(1, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 13)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = "Importer"
        '
        'txtImporter
        '
        Me.txtImporter.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtImporter.Location = New System.Drawing.Point(67, 6)
        Me.txtImporter.Name = "txtImporter"
        Me.txtImporter.Size = New System.Drawing.Size(49, 20)
        Me.txtImporter.TabIndex = 60
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(1, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Country"
        '
        'txtCountry
        '
        Me.txtCountry.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCountry.Location = New System.Drawing.Point(67, 30)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(49, 20)
        Me.txtCountry.TabIndex = 3
        '
        'lblUser
        '
        Me.lblUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.ForeColor = System.Drawing.Color.DarkRed
        Me.lblUser.Location = New System.Drawing.Point(228, 6)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(62, 20)
        Me.lblUser.TabIndex = 62
        '
        'txtLabel
        '
        Me.txtLabel.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtLabel.Location = New System.Drawing.Point(67, 77)
        Me.txtLabel.MaxLength = 50
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(51, 20)
        Me.txtLabel.TabIndex = 64
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(3, 80)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(42, 13)
        Me.Label21.TabIndex = 65
        Me.Label21.Text = "Label"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(4, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 13)
        Me.Label14.TabIndex = 63
        Me.Label14.Text = "Agent"
        '
        'txtAgent
        '
        Me.txtAgent.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtAgent.Enabled = False
        Me.txtAgent.Location = New System.Drawing.Point(67, 53)
        Me.txtAgent.Name = "txtAgent"
        Me.txtAgent.Size = New System.Drawing.Size(51, 20)
        Me.txtAgent.TabIndex = 59
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.OptWoven)
        Me.GroupBox3.Controls.Add(Me.OptKnitted)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(228, 29)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(145, 44)
        Me.GroupBox3.TabIndex = 51
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(44, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(99, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Garment Type"
        '
        'OptWoven
        '
        Me.OptWoven.ForeColor = System.Drawing.Color.Purple
        Me.OptWoven.Location = New System.Drawing.Point(72, 21)
        Me.OptWoven.Name = "OptWoven"
        Me.OptWoven.Size = New System.Drawing.Size(71, 16)
        Me.OptWoven.TabIndex = 1
        Me.OptWoven.Text = "Woven"
        '
        'OptKnitted
        '
        Me.OptKnitted.ForeColor = System.Drawing.Color.Purple
        Me.OptKnitted.Location = New System.Drawing.Point(5, 20)
        Me.OptKnitted.Name = "OptKnitted"
        Me.OptKnitted.Size = New System.Drawing.Size(72, ColFABSupplier)
        Me.OptKnitted.TabIndex = 0
        Me.OptKnitted.Text = "Knitted"
        '
        'txtJobNo
        '
        Me.txtJobNo.Location = New System.Drawing.Point(221, 72)
        Me.txtJobNo.Name = "txtJobNo"
        Me.txtJobNo.Size = New System.Drawing.Size(40, 20)
        Me.txtJobNo.TabIndex = 58
        Me.txtJobNo.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox5.Location = New System.Drawing.Point(296, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(87, 33)
        Me.GroupBox5.TabIndex = 53
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Sample Type"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(259, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Time"
        Me.Label6.Visible = False
        '
        'txtSampTime
        '
        Me.txtSampTime.AllowDrop = True
        Me.txtSampTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.txtSampTime.Location = New System.Drawing.Point(300, 73)
        Me.txtSampTime.Name = "txtSampTime"
        Me.txtSampTime.Size = New System.Drawing.Size(84, 20)
        Me.txtSampTime.TabIndex = 42
        Me.txtSampTime.Visible = False
        '
        'KnittedFrame
        '
        Me.KnittedFrame.Controls.Add(Me.txtWgt)
        Me.KnittedFrame.Controls.Add(Me.Label18)
        Me.KnittedFrame.Controls.Add(Me.txtGSM)
        Me.KnittedFrame.Controls.Add(Me.Label17)
        Me.KnittedFrame.Controls.Add(Me.txtFabType)
        Me.KnittedFrame.Controls.Add(Me.Label16)
        Me.KnittedFrame.Location = New System.Drawing.Point(114, 19)
        Me.KnittedFrame.Name = "KnittedFrame"
        Me.KnittedFrame.Size = New System.Drawing.Size(108, 27)
        Me.KnittedFrame.TabIndex = 52
        Me.KnittedFrame.TabStop = False
        Me.KnittedFrame.Visible = False
        '
        'txtWgt
        '
        Me.txtWgt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtWgt.Location = New System.Drawing.Point(213, 39)
        Me.txtWgt.Name = "txtWgt"
        Me.txtWgt.Size = New System.Drawing.Size(55, 20)
        Me.txtWgt.TabIndex = 34
        Me.txtWgt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(140, 41)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 13)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Wgt/Piece"
        '
        'txtGSM
        '
        Me.txtGSM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGSM.Location = New System.Drawing.Point(90, 39)
        Me.txtGSM.Name = "txtGSM"
        Me.txtGSM.Size = New System.Drawing.Size(52, 20)
        Me.txtGSM.TabIndex = 32
        Me.txtGSM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(7, 41)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 13)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "Pcs/GSM"
        '
        'txtFabType
        '
        Me.txtFabType.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtFabType.Location = New System.Drawing.Point(89, 14)
        Me.txtFabType.Name = "txtFabType"
        Me.txtFabType.Size = New System.Drawing.Size(179, 20)
        Me.txtFabType.TabIndex = 24
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(4, 14)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 13)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "Fabric Type"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(980, 41)
        Me.tbrGeneral.TabIndex = 128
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
        Me.ToolBarButton3.ToolTipText = "Delete Users"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Tag = ""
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
        'lblCaption
        '
        Me.lblCaption.AutoSize = True
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.Navy
        Me.lblCaption.Location = New System.Drawing.Point(675, 9)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(164, 20)
        Me.lblCaption.TabIndex = 129
        Me.lblCaption.Text = "Sample Requisition"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabCaption)
        Me.Panel2.Location = New System.Drawing.Point(5, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(963, 20)
        Me.Panel2.TabIndex = 143
        '
        'LabCaption
        '
        Me.LabCaption.AutoSize = True
        Me.LabCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabCaption.ForeColor = System.Drawing.Color.White
        Me.LabCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabCaption.Location = New System.Drawing.Point(3, 1)
        Me.LabCaption.Name = "LabCaption"
        Me.LabCaption.Size = New System.Drawing.Size(177, COLFABMainFabric)
        Me.LabCaption.TabIndex = 0
        Me.LabCaption.Text = "           Sample Requisition"
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(865, 27)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'frmSample
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(980, 575)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.txtWarp)
        Me.Controls.Add(Me.txtMulti)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.chkWeft)
        Me.Controls.Add(Me.chkMulti)
        Me.Controls.Add(Me.fraenquiry)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frmSample"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sample Requisition"
        Me.fraenquiry.ResumeLayout(False)
        Me.tabmain.ResumeLayout(False)
        Me.TabAssort.ResumeLayout(False)
        Me.TabAssort.PerformLayout()
        Me.GrpSize.ResumeLayout(False)
        Me.grpColor.ResumeLayout(False)
        CType(Me.grdAssort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFab.ResumeLayout(False)
        Me.TabFab.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.grdFabDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTrim.ResumeLayout(False)
        Me.TabTrim.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.grdTrimDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabProdProc.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.grdProcessDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabApprove.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.grdAppDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInst.ResumeLayout(False)
        Me.TabInst.PerformLayout()
        Me.PanelCalenter.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabAmend.ResumeLayout(False)
        Me.SamplePic.ResumeLayout(False)
        Me.pnlPhotofront.ResumeLayout(False)
        CType(Me.pbxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpType.ResumeLayout(False)
        Me.grpType.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.KnittedFrame.ResumeLayout(False)
        Me.KnittedFrame.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
