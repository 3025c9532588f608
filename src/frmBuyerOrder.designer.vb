Partial Public Class frmBuyerOrder
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents lblMerchant As System.Windows.Forms.Label
    Friend WithEvents lblTotalQty As System.Windows.Forms.Label
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Public WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents ImgLst As System.Windows.Forms.ImageList
    Friend WithEvents grpColor As System.Windows.Forms.GroupBox
    Friend WithEvents btColorSub As System.Windows.Forms.Button
    Friend WithEvents btnColorAdd As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdAdd As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents PanCountry As System.Windows.Forms.Panel
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents grddest As AxFPSpreadADO.AxfpSpread
    Friend WithEvents txtTotQty As System.Windows.Forms.TextBox
    Friend WithEvents CmdDestSub As System.Windows.Forms.Button
    Friend WithEvents cmdDestAdd As System.Windows.Forms.Button
    Friend WithEvents txtUser1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAmendReason As System.Windows.Forms.TextBox
    Friend WithEvents PanInst As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents grdInst As AxFPSpreadADO.AxfpSpread
    Friend WithEvents cmdIClose As System.Windows.Forms.Button
    Friend WithEvents cmdPackInst As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLabel As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblnotfound As System.Windows.Forms.LinkLabel
    Friend WithEvents OFDImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtstyle As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtGarment As System.Windows.Forms.TextBox
    Friend WithEvents lblGarment As System.Windows.Forms.Label
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.lblMerchant = New System.Windows.Forms.Label
        Me.lblTotalQty = New System.Windows.Forms.Label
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
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.grpColor = New System.Windows.Forms.GroupBox
        Me.btColorSub = New System.Windows.Forms.Button
        Me.btnColorAdd = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CmdAdd = New System.Windows.Forms.Button
        Me.CmdClose = New System.Windows.Forms.Button
        Me.PanCountry = New System.Windows.Forms.Panel
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.grddest = New AxFPSpreadADO.AxfpSpread
        Me.txtTotQty = New System.Windows.Forms.TextBox
        Me.CmdDestSub = New System.Windows.Forms.Button
        Me.cmdDestAdd = New System.Windows.Forms.Button
        Me.txtUser1 = New System.Windows.Forms.TextBox
        Me.txtAmendReason = New System.Windows.Forms.TextBox
        Me.PanInst = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.grdInst = New AxFPSpreadADO.AxfpSpread
        Me.cmdIClose = New System.Windows.Forms.Button
        Me.cmdPackInst = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtLabel = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblnotfound = New System.Windows.Forms.LinkLabel
        Me.OFDImage = New System.Windows.Forms.OpenFileDialog
        Me.txtstyle = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtGarment = New System.Windows.Forms.TextBox
        Me.lblGarment = New System.Windows.Forms.Label
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.lblSeason = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCostRate = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.TxtFabric = New System.Windows.Forms.ComboBox
        Me.LabelComposition = New System.Windows.Forms.Label
        Me.TextBoxComposition = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ComboBoxDivision = New System.Windows.Forms.ComboBox
        Me.LabelDivision = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtSalesCountry = New System.Windows.Forms.TextBox
        Me.lblsalesCountry = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.pnlDown = New System.Windows.Forms.Panel
        Me.fpDetail = New AxFPSpreadADO.AxfpSpread
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.ChkAuto = New System.Windows.Forms.CheckBox
        Me.ChkStyle = New System.Windows.Forms.CheckBox
        Me.cboSampType = New System.Windows.Forms.ComboBox
        Me.chkAmend = New System.Windows.Forms.CheckBox
        Me.lblLnkBet = New System.Windows.Forms.LinkLabel
        Me.cboOrderType = New System.Windows.Forms.ComboBox
        Me.lblOrderType = New System.Windows.Forms.Label
        Me.cboFType = New System.Windows.Forms.ComboBox
        Me.DtPckDate = New System.Windows.Forms.DateTimePicker
        Me.lblRepeat = New System.Windows.Forms.Label
        Me.grpExpo = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboTerm2 = New System.Windows.Forms.ComboBox
        Me.CboTerm1 = New System.Windows.Forms.ComboBox
        Me.chkLc = New System.Windows.Forms.CheckBox
        Me.lblPckDt = New System.Windows.Forms.Label
        Me.DtIPODate = New System.Windows.Forms.DateTimePicker
        Me.lblEntryDt = New System.Windows.Forms.Label
        Me.txtRepeatIPONO = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.txtIPONo = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblIPO = New System.Windows.Forms.Label
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.txtCostNo = New System.Windows.Forms.TextBox
        Me.lblCostNo = New System.Windows.Forms.Label
        Me.txtSampleNo = New System.Windows.Forms.TextBox
        Me.lblSampleNo = New System.Windows.Forms.Label
        Me.txtEnqNo = New System.Windows.Forms.TextBox
        Me.lblEnqNo = New System.Windows.Forms.Label
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.GroupBoxImage = New System.Windows.Forms.GroupBox
        Me.btnSample = New System.Windows.Forms.Button
        Me.btnCosting = New System.Windows.Forms.Button
        Me.BtnEnq = New System.Windows.Forms.Button
        Me.btnProcess = New System.Windows.Forms.Button
        Me.btnAttachment = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.pbxPhoto = New System.Windows.Forms.PictureBox
        Me.BtnClearImg = New System.Windows.Forms.Button
        Me.BtnOpen = New System.Windows.Forms.Button
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNetPerProc = New System.Windows.Forms.TextBox
        Me.txtNetProc = New System.Windows.Forms.TextBox
        Me.txtgrandProc = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnAdd_Proc = New System.Windows.Forms.Button
        Me.btnSub_Proc = New System.Windows.Forms.Button
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.BtnUpdate = New System.Windows.Forms.Button
        CType(Me.grddest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdInst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        Me.grpExpo.SuspendLayout()
        Me.GroupBoxImage.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpColor.SuspendLayout()
        Me.pnlDown.SuspendLayout()
        Me.PanCountry.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanInst.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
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
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Print"
        Me.ToolBarButton9.Text = "Print"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton10.Tag = ""
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(951, 42)
        Me.tbrGeneral.TabIndex = 0
        '
        'ImageList3
        '
        Me.ImageList3.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImgLst
        '
        Me.ImgLst.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgLst.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlTop
        '
        Me.pnlTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTop.Controls.Add(Me.lblCompany)
        Me.pnlTop.Controls.Add(Me.txtCompany)
        Me.pnlTop.Controls.Add(Me.lblBuyer)
        Me.pnlTop.Controls.Add(Me.txtBuyer)
        Me.pnlTop.Controls.Add(Me.lblIPO)
        Me.pnlTop.Controls.Add(Me.txtIPONo)
        Me.pnlTop.Controls.Add(Me.ChkStyle)
        Me.pnlTop.Controls.Add(Me.lblRepeat)
        Me.pnlTop.Controls.Add(Me.txtRepeatIPONO)
        Me.pnlTop.Controls.Add(Me.lblEntryDt)
        Me.pnlTop.Controls.Add(Me.DtIPODate)
        Me.pnlTop.Controls.Add(Me.lblPckDt)
        Me.pnlTop.Controls.Add(Me.DtPckDate)
        Me.pnlTop.Controls.Add(Me.Label6)
        Me.pnlTop.Controls.Add(Me.txtLabel)
        Me.pnlTop.Controls.Add(Me.Label8)
        Me.pnlTop.Controls.Add(Me.cboFType)
        Me.pnlTop.Controls.Add(Me.lblOrderType)
        Me.pnlTop.Controls.Add(Me.cboOrderType)
        Me.pnlTop.Controls.Add(Me.grpExpo)
        Me.pnlTop.Controls.Add(Me.Label7)
        Me.pnlTop.Controls.Add(Me.cboSampType)
        Me.pnlTop.Controls.Add(Me.lblTotalQty)
        Me.pnlTop.Controls.Add(Me.txtQty)
        Me.pnlTop.Controls.Add(Me.ChkAuto)
        Me.pnlTop.Controls.Add(Me.lblCostNo)
        Me.pnlTop.Controls.Add(Me.txtCostNo)
        Me.pnlTop.Controls.Add(Me.Label12)
        Me.pnlTop.Controls.Add(Me.txtCostRate)
        Me.pnlTop.Controls.Add(Me.lblSampleNo)
        Me.pnlTop.Controls.Add(Me.txtSampleNo)
        Me.pnlTop.Controls.Add(Me.lblEnqNo)
        Me.pnlTop.Controls.Add(Me.txtEnqNo)
        Me.pnlTop.Controls.Add(Me.Label4)
        Me.pnlTop.Controls.Add(Me.txtstyle)
        Me.pnlTop.Controls.Add(Me.lblGarment)
        Me.pnlTop.Controls.Add(Me.TxtGarment)
        Me.pnlTop.Controls.Add(Me.Label5)
        Me.pnlTop.Controls.Add(Me.TxtFabric)
        Me.pnlTop.Controls.Add(Me.LabelComposition)
        Me.pnlTop.Controls.Add(Me.TextBoxComposition)
        Me.pnlTop.Controls.Add(Me.lblMerchant)
        Me.pnlTop.Controls.Add(Me.txtUser1)
        Me.pnlTop.Controls.Add(Me.lblSeason)
        Me.pnlTop.Controls.Add(Me.txtSeason)
        Me.pnlTop.Controls.Add(Me.LabelDivision)
        Me.pnlTop.Controls.Add(Me.ComboBoxDivision)
        Me.pnlTop.Controls.Add(Me.lblsalesCountry)
        Me.pnlTop.Controls.Add(Me.txtSalesCountry)
        Me.pnlTop.Controls.Add(Me.chkAmend)
        Me.pnlTop.Controls.Add(Me.txtAmendReason)
        Me.pnlTop.Controls.Add(Me.Label13)
        Me.pnlTop.Controls.Add(Me.txtUser)
        Me.pnlTop.Controls.Add(Me.GroupBoxImage)
        Me.pnlTop.Controls.Add(Me.LabelTrackChanges)
        Me.pnlTop.Controls.Add(Me.Label17)
        Me.pnlTop.Controls.Add(Me.Label25)
        Me.pnlTop.Controls.Add(Me.Label26)
        Me.pnlTop.Controls.Add(Me.Label27)
        Me.pnlTop.Controls.Add(Me.Label28)
        Me.pnlTop.Controls.Add(Me.Label29)
        Me.pnlTop.Controls.Add(Me.Label30)
        Me.pnlTop.Controls.Add(Me.Label31)
        Me.pnlTop.Controls.Add(Me.Label32)
        Me.pnlTop.Controls.Add(Me.Label33)
        Me.pnlTop.Location = New System.Drawing.Point(0, 44)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(951, 272)
        Me.pnlTop.TabIndex = 1
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(6, 11)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(80, 16)
        Me.lblCompany.TabIndex = 0
        Me.lblCompany.Text = "Company"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(87, 8)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(146, 20)
        Me.txtCompany.TabIndex = 1
        '
        'lblBuyer
        '
        Me.lblBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.Location = New System.Drawing.Point(241, 11)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(80, 16)
        Me.lblBuyer.TabIndex = 2
        Me.lblBuyer.Text = "Buyer"
        '
        'txtBuyer
        '
        Me.txtBuyer.Location = New System.Drawing.Point(322, 8)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(146, 20)
        Me.txtBuyer.TabIndex = 3
        '
        'lblIPO
        '
        Me.lblIPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPO.Location = New System.Drawing.Point(475, 11)
        Me.lblIPO.Name = "lblIPO"
        Me.lblIPO.Size = New System.Drawing.Size(80, 16)
        Me.lblIPO.TabIndex = 4
        Me.lblIPO.Text = "IPO No"
        '
        'txtIPONo
        '
        Me.txtIPONo.Location = New System.Drawing.Point(557, 8)
        Me.txtIPONo.Name = "txtIPONo"
        Me.txtIPONo.Size = New System.Drawing.Size(78, 20)
        Me.txtIPONo.TabIndex = 5
        '
        'ChkStyle
        '
        Me.ChkStyle.Location = New System.Drawing.Point(640, 8)
        Me.ChkStyle.Name = "ChkStyle"
        Me.ChkStyle.Size = New System.Drawing.Size(66, 20)
        Me.ChkStyle.TabIndex = 6
        Me.ChkStyle.Text = "By Style"
        '
        'lblRepeat
        '
        Me.lblRepeat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepeat.Location = New System.Drawing.Point(6, 37)
        Me.lblRepeat.Name = "lblRepeat"
        Me.lblRepeat.Size = New System.Drawing.Size(80, 16)
        Me.lblRepeat.TabIndex = 7
        Me.lblRepeat.Text = "Repeat IPO"
        '
        'txtRepeatIPONO
        '
        Me.txtRepeatIPONO.Location = New System.Drawing.Point(87, 34)
        Me.txtRepeatIPONO.Name = "txtRepeatIPONO"
        Me.txtRepeatIPONO.Size = New System.Drawing.Size(146, 20)
        Me.txtRepeatIPONO.TabIndex = 8
        '
        'lblEntryDt
        '
        Me.lblEntryDt.Location = New System.Drawing.Point(241, 37)
        Me.lblEntryDt.Name = "lblEntryDt"
        Me.lblEntryDt.Size = New System.Drawing.Size(80, 16)
        Me.lblEntryDt.TabIndex = 9
        Me.lblEntryDt.Text = "IPO Date"
        '
        'DtIPODate
        '
        Me.DtIPODate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtIPODate.Location = New System.Drawing.Point(322, 34)
        Me.DtIPODate.Name = "DtIPODate"
        Me.DtIPODate.Size = New System.Drawing.Size(146, 20)
        Me.DtIPODate.TabIndex = 10
        '
        'lblPckDt
        '
        Me.lblPckDt.Location = New System.Drawing.Point(475, 37)
        Me.lblPckDt.Name = "lblPckDt"
        Me.lblPckDt.Size = New System.Drawing.Size(80, 16)
        Me.lblPckDt.TabIndex = 11
        Me.lblPckDt.Text = "Package Date"
        '
        'DtPckDate
        '
        Me.DtPckDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtPckDate.Location = New System.Drawing.Point(557, 34)
        Me.DtPckDate.Name = "DtPckDate"
        Me.DtPckDate.Size = New System.Drawing.Size(146, 20)
        Me.DtPckDate.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Packing"
        '
        'txtLabel
        '
        Me.txtLabel.Location = New System.Drawing.Point(87, 60)
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(146, 20)
        Me.txtLabel.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(241, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 16)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Garment Type"
        '
        'cboFType
        '
        Me.cboFType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFType.Items.AddRange(New Object() {"Woven", "Knits", "Leather", "Others"})
        Me.cboFType.Location = New System.Drawing.Point(322, 60)
        Me.cboFType.Name = "cboFType"
        Me.cboFType.Size = New System.Drawing.Size(146, 21)
        Me.cboFType.TabIndex = 16
        '
        'lblOrderType
        '
        Me.lblOrderType.Location = New System.Drawing.Point(475, 63)
        Me.lblOrderType.Name = "lblOrderType"
        Me.lblOrderType.Size = New System.Drawing.Size(80, 16)
        Me.lblOrderType.TabIndex = 17
        Me.lblOrderType.Text = "Order Type"
        '
        'cboOrderType
        '
        Me.cboOrderType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrderType.Items.AddRange(New Object() {"Bulk", "Sample", "Job Order"})
        Me.cboOrderType.Location = New System.Drawing.Point(557, 60)
        Me.cboOrderType.Name = "cboOrderType"
        Me.cboOrderType.Size = New System.Drawing.Size(146, 21)
        Me.cboOrderType.TabIndex = 18
        '
        'grpExpo
        '
        Me.grpExpo.Controls.Add(Me.Label15)
        Me.grpExpo.Controls.Add(Me.chkLc)
        Me.grpExpo.Controls.Add(Me.Label1)
        Me.grpExpo.Controls.Add(Me.cboTerm2)
        Me.grpExpo.Controls.Add(Me.CboTerm1)
        Me.grpExpo.Location = New System.Drawing.Point(6, 84)
        Me.grpExpo.Name = "grpExpo"
        Me.grpExpo.Size = New System.Drawing.Size(462, 48)
        Me.grpExpo.TabIndex = 19
        Me.grpExpo.TabStop = False
        Me.grpExpo.Text = "Export"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 16)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "With LC"
        '
        'chkLc
        '
        Me.chkLc.Location = New System.Drawing.Point(58, 19)
        Me.chkLc.Name = "chkLc"
        Me.chkLc.Size = New System.Drawing.Size(54, 20)
        Me.chkLc.TabIndex = 1
        Me.chkLc.Text = "No"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(144, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Terms"
        '
        'cboTerm2
        '
        Me.cboTerm2.Location = New System.Drawing.Point(192, 19)
        Me.cboTerm2.Name = "cboTerm2"
        Me.cboTerm2.Size = New System.Drawing.Size(128, 21)
        Me.cboTerm2.TabIndex = 3
        '
        'CboTerm1
        '
        Me.CboTerm1.Location = New System.Drawing.Point(326, 19)
        Me.CboTerm1.Name = "CboTerm1"
        Me.CboTerm1.Size = New System.Drawing.Size(128, 21)
        Me.CboTerm1.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(475, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Sample Type"
        '
        'cboSampType
        '
        Me.cboSampType.Location = New System.Drawing.Point(557, 86)
        Me.cboSampType.Name = "cboSampType"
        Me.cboSampType.Size = New System.Drawing.Size(146, 21)
        Me.cboSampType.TabIndex = 21
        '
        'lblTotalQty
        '
        Me.lblTotalQty.Location = New System.Drawing.Point(475, 115)
        Me.lblTotalQty.Name = "lblTotalQty"
        Me.lblTotalQty.Size = New System.Drawing.Size(80, 16)
        Me.lblTotalQty.TabIndex = 22
        Me.lblTotalQty.Text = "Total Qty"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(557, 112)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(78, 20)
        Me.txtQty.TabIndex = 23
        Me.txtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkAuto
        '
        Me.ChkAuto.Location = New System.Drawing.Point(640, 112)
        Me.ChkAuto.Name = "ChkAuto"
        Me.ChkAuto.Size = New System.Drawing.Size(66, 20)
        Me.ChkAuto.TabIndex = 24
        Me.ChkAuto.Text = "Auto"
        '
        'lblCostNo
        '
        Me.lblCostNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCostNo.Location = New System.Drawing.Point(6, 141)
        Me.lblCostNo.Name = "lblCostNo"
        Me.lblCostNo.Size = New System.Drawing.Size(80, 16)
        Me.lblCostNo.TabIndex = 25
        Me.lblCostNo.Text = "Cost No"
        '
        'txtCostNo
        '
        Me.txtCostNo.Location = New System.Drawing.Point(87, 138)
        Me.txtCostNo.Name = "txtCostNo"
        Me.txtCostNo.Size = New System.Drawing.Size(146, 20)
        Me.txtCostNo.TabIndex = 26
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(241, 141)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 16)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Cost Rate"
        '
        'txtCostRate
        '
        Me.txtCostRate.Location = New System.Drawing.Point(322, 138)
        Me.txtCostRate.Name = "txtCostRate"
        Me.txtCostRate.Size = New System.Drawing.Size(146, 20)
        Me.txtCostRate.TabIndex = 28
        '
        'lblSampleNo
        '
        Me.lblSampleNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSampleNo.Location = New System.Drawing.Point(475, 141)
        Me.lblSampleNo.Name = "lblSampleNo"
        Me.lblSampleNo.Size = New System.Drawing.Size(80, 16)
        Me.lblSampleNo.TabIndex = 29
        Me.lblSampleNo.Text = "Sample No"
        '
        'txtSampleNo
        '
        Me.txtSampleNo.Location = New System.Drawing.Point(557, 138)
        Me.txtSampleNo.Name = "txtSampleNo"
        Me.txtSampleNo.Size = New System.Drawing.Size(146, 20)
        Me.txtSampleNo.TabIndex = 30
        '
        'lblEnqNo
        '
        Me.lblEnqNo.Location = New System.Drawing.Point(6, 167)
        Me.lblEnqNo.Name = "lblEnqNo"
        Me.lblEnqNo.Size = New System.Drawing.Size(80, 16)
        Me.lblEnqNo.TabIndex = 31
        Me.lblEnqNo.Text = "Enq No"
        '
        'txtEnqNo
        '
        Me.txtEnqNo.Location = New System.Drawing.Point(87, 164)
        Me.txtEnqNo.Name = "txtEnqNo"
        Me.txtEnqNo.Size = New System.Drawing.Size(146, 20)
        Me.txtEnqNo.TabIndex = 32
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(241, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Style No"
        '
        'txtstyle
        '
        Me.txtstyle.Location = New System.Drawing.Point(322, 164)
        Me.txtstyle.Name = "txtstyle"
        Me.txtstyle.Size = New System.Drawing.Size(146, 20)
        Me.txtstyle.TabIndex = 34
        '
        'lblGarment
        '
        Me.lblGarment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGarment.Location = New System.Drawing.Point(475, 167)
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.Size = New System.Drawing.Size(80, 16)
        Me.lblGarment.TabIndex = 35
        Me.lblGarment.Text = "Garment"
        '
        'TxtGarment
        '
        Me.TxtGarment.Location = New System.Drawing.Point(557, 164)
        Me.TxtGarment.Name = "TxtGarment"
        Me.TxtGarment.Size = New System.Drawing.Size(146, 20)
        Me.TxtGarment.TabIndex = 36
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 193)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Fabric"
        '
        'TxtFabric
        '
        Me.TxtFabric.Location = New System.Drawing.Point(87, 190)
        Me.TxtFabric.Name = "TxtFabric"
        Me.TxtFabric.Size = New System.Drawing.Size(146, 21)
        Me.TxtFabric.TabIndex = 38
        '
        'LabelComposition
        '
        Me.LabelComposition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelComposition.Location = New System.Drawing.Point(241, 193)
        Me.LabelComposition.Name = "LabelComposition"
        Me.LabelComposition.Size = New System.Drawing.Size(80, 16)
        Me.LabelComposition.TabIndex = 39
        Me.LabelComposition.Text = "Composition"
        '
        'TextBoxComposition
        '
        Me.TextBoxComposition.Location = New System.Drawing.Point(322, 190)
        Me.TextBoxComposition.Name = "TextBoxComposition"
        Me.TextBoxComposition.Size = New System.Drawing.Size(146, 20)
        Me.TextBoxComposition.TabIndex = 40
        '
        'lblMerchant
        '
        Me.lblMerchant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMerchant.Location = New System.Drawing.Point(475, 193)
        Me.lblMerchant.Name = "lblMerchant"
        Me.lblMerchant.Size = New System.Drawing.Size(80, 16)
        Me.lblMerchant.TabIndex = 41
        Me.lblMerchant.Text = "Merchandiser"
        '
        'txtUser1
        '
        Me.txtUser1.Location = New System.Drawing.Point(557, 190)
        Me.txtUser1.Name = "txtUser1"
        Me.txtUser1.Size = New System.Drawing.Size(146, 20)
        Me.txtUser1.TabIndex = 42
        '
        'lblSeason
        '
        Me.lblSeason.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeason.Location = New System.Drawing.Point(6, 219)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(80, 16)
        Me.lblSeason.TabIndex = 43
        Me.lblSeason.Text = "Season"
        '
        'txtSeason
        '
        Me.txtSeason.Location = New System.Drawing.Point(87, 216)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(146, 20)
        Me.txtSeason.TabIndex = 44
        '
        'LabelDivision
        '
        Me.LabelDivision.Location = New System.Drawing.Point(241, 219)
        Me.LabelDivision.Name = "LabelDivision"
        Me.LabelDivision.Size = New System.Drawing.Size(80, 16)
        Me.LabelDivision.TabIndex = 45
        Me.LabelDivision.Text = "Division"
        '
        'ComboBoxDivision
        '
        Me.ComboBoxDivision.Location = New System.Drawing.Point(322, 216)
        Me.ComboBoxDivision.Name = "ComboBoxDivision"
        Me.ComboBoxDivision.Size = New System.Drawing.Size(146, 21)
        Me.ComboBoxDivision.TabIndex = 46
        '
        'lblsalesCountry
        '
        Me.lblsalesCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsalesCountry.Location = New System.Drawing.Point(475, 219)
        Me.lblsalesCountry.Name = "lblsalesCountry"
        Me.lblsalesCountry.Size = New System.Drawing.Size(80, 16)
        Me.lblsalesCountry.TabIndex = 47
        Me.lblsalesCountry.Text = "Sales Country"
        '
        'txtSalesCountry
        '
        Me.txtSalesCountry.Location = New System.Drawing.Point(557, 216)
        Me.txtSalesCountry.Name = "txtSalesCountry"
        Me.txtSalesCountry.Size = New System.Drawing.Size(146, 20)
        Me.txtSalesCountry.TabIndex = 48
        '
        'chkAmend
        '
        Me.chkAmend.Location = New System.Drawing.Point(6, 242)
        Me.chkAmend.Name = "chkAmend"
        Me.chkAmend.Size = New System.Drawing.Size(146, 20)
        Me.chkAmend.TabIndex = 49
        Me.chkAmend.Text = "Reason For Amendment"
        '
        'txtAmendReason
        '
        Me.txtAmendReason.Location = New System.Drawing.Point(153, 242)
        Me.txtAmendReason.Name = "txtAmendReason"
        Me.txtAmendReason.Size = New System.Drawing.Size(314, 20)
        Me.txtAmendReason.TabIndex = 50
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(475, 245)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 16)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "User"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(557, 242)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(146, 20)
        Me.txtUser.TabIndex = 52
        '
        'GroupBoxImage
        '
        Me.GroupBoxImage.Controls.Add(Me.lblnotfound)
        Me.GroupBoxImage.Controls.Add(Me.pbxPhoto)
        Me.GroupBoxImage.Controls.Add(Me.BtnOpen)
        Me.GroupBoxImage.Controls.Add(Me.BtnUpdate)
        Me.GroupBoxImage.Controls.Add(Me.BtnClearImg)
        Me.GroupBoxImage.Location = New System.Drawing.Point(712, 2)
        Me.GroupBoxImage.Name = "GroupBoxImage"
        Me.GroupBoxImage.Size = New System.Drawing.Size(233, 236)
        Me.GroupBoxImage.TabIndex = 53
        Me.GroupBoxImage.TabStop = False
        Me.GroupBoxImage.Text = "Image"
        '
        'lblnotfound
        '
        Me.lblnotfound.AutoSize = True
        Me.lblnotfound.Location = New System.Drawing.Point(74, 100)
        Me.lblnotfound.Name = "lblnotfound"
        Me.lblnotfound.TabIndex = 0
        Me.lblnotfound.TabStop = True
        Me.lblnotfound.Text = "Image Not Found"
        '
        'pbxPhoto
        '
        Me.pbxPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxPhoto.Location = New System.Drawing.Point(8, 16)
        Me.pbxPhoto.Name = "pbxPhoto"
        Me.pbxPhoto.Size = New System.Drawing.Size(217, 182)
        Me.pbxPhoto.TabIndex = 1
        Me.pbxPhoto.TabStop = False
        '
        'BtnOpen
        '
        Me.BtnOpen.Location = New System.Drawing.Point(8, 204)
        Me.BtnOpen.Name = "BtnOpen"
        Me.BtnOpen.Size = New System.Drawing.Size(68, 24)
        Me.BtnOpen.TabIndex = 2
        Me.BtnOpen.Text = "Open"
        '
        'BtnUpdate
        '
        Me.BtnUpdate.Location = New System.Drawing.Point(82, 204)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(68, 24)
        Me.BtnUpdate.TabIndex = 3
        Me.BtnUpdate.Text = "Update"
        '
        'BtnClearImg
        '
        Me.BtnClearImg.Location = New System.Drawing.Point(157, 204)
        Me.BtnClearImg.Name = "BtnClearImg"
        Me.BtnClearImg.Size = New System.Drawing.Size(68, 24)
        Me.BtnClearImg.TabIndex = 4
        Me.BtnClearImg.Text = "Clear"
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.Location = New System.Drawing.Point(712, 242)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(233, 20)
        Me.LabelTrackChanges.TabIndex = 54
        Me.LabelTrackChanges.Text = "Track Changes"
        Me.LabelTrackChanges.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 55
        Me.Label17.Visible = False
        '
        'Label25
        '
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 56
        Me.Label25.Visible = False
        '
        'Label26
        '
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 57
        Me.Label26.Visible = False
        '
        'Label27
        '
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 58
        Me.Label27.Visible = False
        '
        'Label28
        '
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 59
        Me.Label28.Visible = False
        '
        'Label29
        '
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 60
        Me.Label29.Visible = False
        '
        'Label30
        '
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 61
        Me.Label30.Visible = False
        '
        'Label31
        '
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 62
        Me.Label31.Visible = False
        '
        'Label32
        '
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 63
        Me.Label32.Visible = False
        '
        'Label33
        '
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 64
        Me.Label33.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnSample)
        Me.Panel2.Controls.Add(Me.btnCosting)
        Me.Panel2.Controls.Add(Me.BtnEnq)
        Me.Panel2.Controls.Add(Me.btnProcess)
        Me.Panel2.Controls.Add(Me.btnAttachment)
        Me.Panel2.Controls.Add(Me.cmdPackInst)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.grpColor)
        Me.Panel2.Controls.Add(Me.LinkLabel1)
        Me.Panel2.Controls.Add(Me.LinkLabel2)
        Me.Panel2.Controls.Add(Me.LinkLabel3)
        Me.Panel2.Controls.Add(Me.lblLnkBet)
        Me.Panel2.Location = New System.Drawing.Point(0, 318)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(951, 42)
        Me.Panel2.TabIndex = 2
        '
        'btnSample
        '
        Me.btnSample.Location = New System.Drawing.Point(6, 9)
        Me.btnSample.Name = "btnSample"
        Me.btnSample.Size = New System.Drawing.Size(85, 24)
        Me.btnSample.TabIndex = 0
        Me.btnSample.Text = "Sample"
        '
        'btnCosting
        '
        Me.btnCosting.Location = New System.Drawing.Point(95, 9)
        Me.btnCosting.Name = "btnCosting"
        Me.btnCosting.Size = New System.Drawing.Size(85, 24)
        Me.btnCosting.TabIndex = 1
        Me.btnCosting.Text = "Costing"
        '
        'BtnEnq
        '
        Me.BtnEnq.Location = New System.Drawing.Point(184, 9)
        Me.BtnEnq.Name = "BtnEnq"
        Me.BtnEnq.Size = New System.Drawing.Size(85, 24)
        Me.BtnEnq.TabIndex = 2
        Me.BtnEnq.Text = "Enquiry"
        '
        'btnProcess
        '
        Me.btnProcess.Location = New System.Drawing.Point(274, 9)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(85, 24)
        Me.btnProcess.TabIndex = 3
        Me.btnProcess.Text = "Process"
        '
        'btnAttachment
        '
        Me.btnAttachment.Location = New System.Drawing.Point(363, 9)
        Me.btnAttachment.Name = "btnAttachment"
        Me.btnAttachment.Size = New System.Drawing.Size(85, 24)
        Me.btnAttachment.TabIndex = 4
        Me.btnAttachment.Text = "Attachment"
        '
        'cmdPackInst
        '
        Me.cmdPackInst.Location = New System.Drawing.Point(452, 9)
        Me.cmdPackInst.Name = "cmdPackInst"
        Me.cmdPackInst.Size = New System.Drawing.Size(85, 24)
        Me.cmdPackInst.TabIndex = 5
        Me.cmdPackInst.Text = "Instructions"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.LightGray
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Location = New System.Drawing.Point(549, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(68, 18)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Assorted"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.LightYellow
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(621, 12)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(91, 18)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "Cancelled / Closed"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpColor
        '
        Me.grpColor.Controls.Add(Me.btnColorAdd)
        Me.grpColor.Controls.Add(Me.btColorSub)
        Me.grpColor.Location = New System.Drawing.Point(718, 0)
        Me.grpColor.Name = "grpColor"
        Me.grpColor.Size = New System.Drawing.Size(227, 38)
        Me.grpColor.TabIndex = 8
        Me.grpColor.TabStop = False
        Me.grpColor.Text = "Order Line"
        '
        'btnColorAdd
        '
        Me.btnColorAdd.Location = New System.Drawing.Point(8, 12)
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.Size = New System.Drawing.Size(103, 22)
        Me.btnColorAdd.TabIndex = 0
        Me.btnColorAdd.Text = "Add Line"
        '
        'btColorSub
        '
        Me.btColorSub.Location = New System.Drawing.Point(116, 12)
        Me.btColorSub.Name = "btColorSub"
        Me.btColorSub.Size = New System.Drawing.Size(103, 22)
        Me.btColorSub.TabIndex = 1
        Me.btColorSub.Text = "Delete Line"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabIndex = 9
        Me.LinkLabel1.Visible = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabIndex = 10
        Me.LinkLabel2.Visible = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.TabIndex = 11
        Me.LinkLabel3.Visible = False
        '
        'lblLnkBet
        '
        Me.lblLnkBet.Name = "lblLnkBet"
        Me.lblLnkBet.TabIndex = 12
        Me.lblLnkBet.Visible = False
        '
        'pnlDown
        '
        Me.pnlDown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDown.Controls.Add(Me.Label11)
        Me.pnlDown.Controls.Add(Me.fpDetail)
        Me.pnlDown.Location = New System.Drawing.Point(0, 362)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Size = New System.Drawing.Size(951, 326)
        Me.pnlDown.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(4, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(941, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Order Details  (F2 on Stylish, Currency, Country: help;  F2 on Destination: split by country)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fpDetail
        '
        Me.fpDetail.Location = New System.Drawing.Point(4, 24)
        Me.fpDetail.Name = "fpDetail"
        Me.fpDetail.Size = New System.Drawing.Size(941, 296)
        Me.fpDetail.TabIndex = 1
        Me.fpDetail.MaxCols = 17
        Me.fpDetail.MaxRows = 12
        Me.fpDetail.SetText(1, 0, "Order No")
        Me.fpDetail.SetText(2, 0, "Order Date")
        Me.fpDetail.SetText(3, 0, "Model No")
        Me.fpDetail.SetText(4, 0, "Art No")
        Me.fpDetail.SetText(5, 0, "Stylish")
        Me.fpDetail.SetText(6, 0, "Qty")
        Me.fpDetail.SetText(7, 0, "Unit")
        Me.fpDetail.SetText(8, 0, "Rate")
        Me.fpDetail.SetText(9, 0, "Ex.Rate")
        Me.fpDetail.SetText(10, 0, "Currency")
        Me.fpDetail.SetText(11, 0, "Country")
        Me.fpDetail.SetText(12, 0, "Destination")
        Me.fpDetail.SetText(13, 0, "Ship Mode")
        Me.fpDetail.SetText(14, 0, "Ship Date")
        Me.fpDetail.SetText(15, 0, "Fac.Del.Date")
        Me.fpDetail.SetText(16, 0, "Cat Code")
        Me.fpDetail.SetText(17, 0, "Garment Desc")
        Me.fpDetail.ColWidth(0) = 4
        Me.fpDetail.ColWidth(1) = 10
        Me.fpDetail.ColWidth(2) = 10
        Me.fpDetail.ColWidth(3) = 8
        Me.fpDetail.ColWidth(4) = 8
        Me.fpDetail.ColWidth(5) = 8
        Me.fpDetail.ColWidth(6) = 7
        Me.fpDetail.ColWidth(7) = 6
        Me.fpDetail.ColWidth(8) = 7
        Me.fpDetail.ColWidth(9) = 7
        Me.fpDetail.ColWidth(10) = 8
        Me.fpDetail.ColWidth(11) = 13
        Me.fpDetail.ColWidth(12) = 11
        Me.fpDetail.ColWidth(13) = 9
        Me.fpDetail.ColWidth(14) = 10
        Me.fpDetail.ColWidth(15) = 10
        Me.fpDetail.ColWidth(16) = 8
        Me.fpDetail.ColWidth(17) = 12
        '
        'PanCountry
        '
        Me.PanCountry.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanCountry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanCountry.Controls.Add(Me.Label14)
        Me.PanCountry.Controls.Add(Me.Label2)
        Me.PanCountry.Controls.Add(Me.txtOrderNo)
        Me.PanCountry.Controls.Add(Me.Label3)
        Me.PanCountry.Controls.Add(Me.txtTotQty)
        Me.PanCountry.Controls.Add(Me.cmdDestAdd)
        Me.PanCountry.Controls.Add(Me.CmdDestSub)
        Me.PanCountry.Controls.Add(Me.grddest)
        Me.PanCountry.Controls.Add(Me.GroupBox1)
        Me.PanCountry.Location = New System.Drawing.Point(126, 374)
        Me.PanCountry.Name = "PanCountry"
        Me.PanCountry.Size = New System.Drawing.Size(698, 306)
        Me.PanCountry.TabIndex = 4
        Me.PanCountry.Visible = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(696, 22)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Country / Destination wise Quantity  (F2 on Country: help)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Order No"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Location = New System.Drawing.Point(68, 30)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.ReadOnly = True
        Me.txtOrderNo.Size = New System.Drawing.Size(146, 20)
        Me.txtOrderNo.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(229, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Total Qty"
        '
        'txtTotQty
        '
        Me.txtTotQty.Location = New System.Drawing.Point(289, 30)
        Me.txtTotQty.Name = "txtTotQty"
        Me.txtTotQty.ReadOnly = True
        Me.txtTotQty.Size = New System.Drawing.Size(87, 20)
        Me.txtTotQty.TabIndex = 4
        Me.txtTotQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdDestAdd
        '
        Me.cmdDestAdd.Location = New System.Drawing.Point(530, 28)
        Me.cmdDestAdd.Name = "cmdDestAdd"
        Me.cmdDestAdd.Size = New System.Drawing.Size(78, 24)
        Me.cmdDestAdd.TabIndex = 5
        Me.cmdDestAdd.Text = "Add Row"
        '
        'CmdDestSub
        '
        Me.CmdDestSub.Location = New System.Drawing.Point(611, 28)
        Me.CmdDestSub.Name = "CmdDestSub"
        Me.CmdDestSub.Size = New System.Drawing.Size(78, 24)
        Me.CmdDestSub.TabIndex = 6
        Me.CmdDestSub.Text = "Delete Row"
        '
        'grddest
        '
        Me.grddest.Location = New System.Drawing.Point(8, 58)
        Me.grddest.Name = "grddest"
        Me.grddest.Size = New System.Drawing.Size(681, 196)
        Me.grddest.TabIndex = 7
        Me.grddest.MaxCols = 7
        Me.grddest.MaxRows = 20
        Me.grddest.SetText(1, 0, "Sel")
        Me.grddest.SetText(2, 0, "Country")
        Me.grddest.SetText(3, 0, "Destination")
        Me.grddest.SetText(4, 0, "Rate")
        Me.grddest.SetText(5, 0, "Qty")
        Me.grddest.SetText(6, 0, "Del Date")
        Me.grddest.SetText(7, 0, "Remarks")
        Me.grddest.ColWidth(0) = 4
        Me.grddest.ColWidth(1) = 4
        Me.grddest.ColWidth(2) = 16
        Me.grddest.ColWidth(3) = 20
        Me.grddest.ColWidth(4) = 8
        Me.grddest.ColWidth(5) = 8
        Me.grddest.ColWidth(6) = 11
        Me.grddest.ColWidth(7) = 40
        Me.grddest.Col = 1
        Me.grddest.Row = -1
        Me.grddest.CellType = FPSpreadADO.CellTypeConstants.CellTypeCheckBox
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdAdd)
        Me.GroupBox1.Controls.Add(Me.CmdClose)
        Me.GroupBox1.Location = New System.Drawing.Point(454, 256)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(235, 44)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'CmdAdd
        '
        Me.CmdAdd.Location = New System.Drawing.Point(10, 13)
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.Size = New System.Drawing.Size(103, 24)
        Me.CmdAdd.TabIndex = 0
        Me.CmdAdd.Text = "OK"
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(122, 13)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(103, 24)
        Me.CmdClose.TabIndex = 1
        Me.CmdClose.Text = "Close"
        '
        'PanInst
        '
        Me.PanInst.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanInst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanInst.Controls.Add(Me.Label16)
        Me.PanInst.Controls.Add(Me.grdInst)
        Me.PanInst.Controls.Add(Me.GroupBox2)
        Me.PanInst.Controls.Add(Me.cmdIClose)
        Me.PanInst.Location = New System.Drawing.Point(184, 384)
        Me.PanInst.Name = "PanInst"
        Me.PanInst.Size = New System.Drawing.Size(582, 290)
        Me.PanInst.TabIndex = 5
        Me.PanInst.Visible = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(0, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(580, 22)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Packing / Special Instructions"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdInst
        '
        Me.grdInst.Location = New System.Drawing.Point(8, 28)
        Me.grdInst.Name = "grdInst"
        Me.grdInst.Size = New System.Drawing.Size(565, 210)
        Me.grdInst.TabIndex = 1
        Me.grdInst.MaxCols = 2
        Me.grdInst.MaxRows = 15
        Me.grdInst.SetText(1, 0, "Type")
        Me.grdInst.SetText(2, 0, "Instruction")
        Me.grdInst.ColWidth(0) = 4
        Me.grdInst.ColWidth(1) = 12
        Me.grdInst.ColWidth(2) = 76
        Me.grdInst.Col = 1
        Me.grdInst.Row = -1
        Me.grdInst.CellType = FPSpreadADO.CellTypeConstants.CellTypeComboBox
        Me.grdInst.TypeComboBoxList = "Packing" & vbTab & "Spl.Ins"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 240)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(194, 42)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 13)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(85, 24)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Add Row"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(101, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Delete Row"
        '
        'cmdIClose
        '
        Me.cmdIClose.Location = New System.Drawing.Point(485, 254)
        Me.cmdIClose.Name = "cmdIClose"
        Me.cmdIClose.Size = New System.Drawing.Size(87, 24)
        Me.cmdIClose.TabIndex = 3
        Me.cmdIClose.Text = "Close"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.GroupBox4)
        Me.Panel10.Controls.Add(Me.Label9)
        Me.Panel10.Controls.Add(Me.txtNetPerProc)
        Me.Panel10.Controls.Add(Me.txtNetProc)
        Me.Panel10.Controls.Add(Me.Label10)
        Me.Panel10.Controls.Add(Me.txtgrandProc)
        Me.Panel10.Location = New System.Drawing.Point(291, 420)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(349, 110)
        Me.Panel10.TabIndex = 6
        Me.Panel10.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnAdd_Proc)
        Me.GroupBox4.Controls.Add(Me.btnSub_Proc)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(165, 44)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Process"
        '
        'btnAdd_Proc
        '
        Me.btnAdd_Proc.Location = New System.Drawing.Point(8, 14)
        Me.btnAdd_Proc.Name = "btnAdd_Proc"
        Me.btnAdd_Proc.Size = New System.Drawing.Size(72, 24)
        Me.btnAdd_Proc.TabIndex = 0
        Me.btnAdd_Proc.Text = "Add"
        '
        'btnSub_Proc
        '
        Me.btnSub_Proc.Location = New System.Drawing.Point(85, 14)
        Me.btnSub_Proc.Name = "btnSub_Proc"
        Me.btnSub_Proc.Size = New System.Drawing.Size(72, 24)
        Me.btnSub_Proc.TabIndex = 1
        Me.btnSub_Proc.Text = "Delete"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 16)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Net"
        '
        'txtNetPerProc
        '
        Me.txtNetPerProc.Location = New System.Drawing.Point(87, 55)
        Me.txtNetPerProc.Name = "txtNetPerProc"
        Me.txtNetPerProc.Size = New System.Drawing.Size(78, 20)
        Me.txtNetPerProc.TabIndex = 2
        '
        'txtNetProc
        '
        Me.txtNetProc.Location = New System.Drawing.Point(171, 55)
        Me.txtNetProc.Name = "txtNetProc"
        Me.txtNetProc.Size = New System.Drawing.Size(78, 20)
        Me.txtNetProc.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 16)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Grand Total"
        '
        'txtgrandProc
        '
        Me.txtgrandProc.Location = New System.Drawing.Point(87, 81)
        Me.txtgrandProc.Name = "txtgrandProc"
        Me.txtgrandProc.Size = New System.Drawing.Size(78, 20)
        Me.txtgrandProc.TabIndex = 5
        '
        'frmBuyerOrder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(951, 690)
        Me.Controls.Add(Me.PanCountry)
        Me.Controls.Add(Me.PanInst)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.pnlDown)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "frmBuyerOrder"
        Me.Text = "Buyer Order"
        CType(Me.grddest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdInst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.PanInst.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.PanCountry.ResumeLayout(False)
        Me.PanCountry.PerformLayout()
        Me.pnlDown.ResumeLayout(False)
        Me.grpColor.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBoxImage.ResumeLayout(False)
        Me.grpExpo.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
