<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMaster))
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.imgTwo = New System.Windows.Forms.ImageList(Me.components)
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
        Me.txtFocus = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonAddrow = New System.Windows.Forms.Button
        Me.ButtonDeleteRow = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.pnlcountry = New System.Windows.Forms.Panel
        Me.CountryButton = New System.Windows.Forms.Button
        Me.BtnCountryClose = New System.Windows.Forms.Button
        Me.CountryListView = New System.Windows.Forms.ListView
        Me.PanelBankSelection = New System.Windows.Forms.Panel
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lstView = New System.Windows.Forms.ListView
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lblCompany = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtAccNo = New System.Windows.Forms.TextBox
        Me.txtUSDIBANCode = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblCompanyBank = New System.Windows.Forms.Label
        Me.txtCompanyBank = New System.Windows.Forms.TextBox
        Me.txtSWIFTCode = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtGBPIBANCode = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtEUROIBANCode = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblSwiftCode = New System.Windows.Forms.Label
        Me.txtVATNo = New System.Windows.Forms.TextBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbWeekDays = New System.Windows.Forms.ComboBox
        Me.lblSource = New System.Windows.Forms.Label
        Me.cbotype = New System.Windows.Forms.ComboBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtRegNo = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.txtFaxNo = New System.Windows.Forms.TextBox
        Me.lblTel = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblCell = New System.Windows.Forms.Label
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.txtCellNo = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtWebSite = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtAddr3 = New System.Windows.Forms.TextBox
        Me.txtAddr2 = New System.Windows.Forms.TextBox
        Me.txtAddr1 = New System.Windows.Forms.TextBox
        Me.lblAddr1 = New System.Windows.Forms.Label
        Me.txtArea = New System.Windows.Forms.TextBox
        Me.lblArea = New System.Windows.Forms.Label
        Me.lblState = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPin = New System.Windows.Forms.TextBox
        Me.lblCountry = New System.Windows.Forms.Label
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblShCode = New System.Windows.Forms.Label
        Me.lblShCodeC = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblCompanyC = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.txtShortCode = New System.Windows.Forms.TextBox
        Me.lblType = New System.Windows.Forms.Label
        Me.txtType = New System.Windows.Forms.TextBox
        Me.ChkBuyerGrp = New System.Windows.Forms.CheckBox
        Me.TxtBuyerGrp = New System.Windows.Forms.TextBox
        Me.LblBuyGrp = New System.Windows.Forms.Label
        Me.txtPanno = New System.Windows.Forms.TextBox
        Me.lblPan = New System.Windows.Forms.Label
        Me.TxtLeadDays = New System.Windows.Forms.TextBox
        Me.LblLeadDays = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabBank = New System.Windows.Forms.TabPage
        Me.Grbbank = New System.Windows.Forms.GroupBox
        Me.GridBankDetails = New AxFPSpreadADO.AxfpSpread
        Me.lblBankSelection = New System.Windows.Forms.Label
        Me.TabCountry = New System.Windows.Forms.TabPage
        Me.Label16 = New System.Windows.Forms.Label
        Me.GridDetails = New AxFPSpreadADO.AxfpSpread
        Me.TabCategory = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lnkCategory = New System.Windows.Forms.LinkLabel
        Me.GrdCategory = New AxFPUSpreadADO.AxfpSpread
        Me.TabRegandVAT = New System.Windows.Forms.TabPage
        Me.GrdRegAndVatDetails = New AxFPSpreadADO.AxfpSpread
        Me.PnlMailSetting = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.ChkSSL = New System.Windows.Forms.CheckBox
        Me.TextBoxSMTPPort = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBoxOutSMTP = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBoxPwd = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtMailId = New System.Windows.Forms.TextBox
        Me.LblTInno = New System.Windows.Forms.Label
        Me.TxtTinNo = New System.Windows.Forms.TextBox
        Me.lblPFCode = New System.Windows.Forms.Label
        Me.txtPFCode = New System.Windows.Forms.TextBox
        Me.lblESICode = New System.Windows.Forms.Label
        Me.txtESICode = New System.Windows.Forms.TextBox
        Me.lblCapacityC = New System.Windows.Forms.Label
        Me.lblCapacity = New System.Windows.Forms.Label
        Me.txtCapacity = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSBINo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtIACNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCentralTaxNo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAreaCode = New System.Windows.Forms.TextBox
        Me.txtSalesTaxNo = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.pnlCat = New System.Windows.Forms.Panel
        Me.btnCatLoad = New System.Windows.Forms.Button
        Me.btnCatClose = New System.Windows.Forms.Button
        Me.CatListView = New System.Windows.Forms.ListView
        Me.Panel1.SuspendLayout()
        Me.pnlcountry.SuspendLayout()
        Me.PanelBankSelection.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabBank.SuspendLayout()
        Me.Grbbank.SuspendLayout()
        CType(Me.GridBankDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCountry.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCategory.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.GrdCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabRegandVAT.SuspendLayout()
        CType(Me.GrdRegAndVatDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlMailSetting.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnlCat.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgLst
        '
        Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLst.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLst.Images.SetKeyName(0, "addorgicon.jpg")
        Me.ImgLst.Images.SetKeyName(1, "Copy of editorgicon.jpg")
        Me.ImgLst.Images.SetKeyName(2, "Copy of exitorgicon.jpg")
        Me.ImgLst.Images.SetKeyName(3, "Copy of exitorgicon.jpg")
        Me.ImgLst.Images.SetKeyName(4, "cancelorgicon.jpg")
        Me.ImgLst.Images.SetKeyName(5, "delorgbt.jpg")
        Me.ImgLst.Images.SetKeyName(6, "printorgicons.jpg")
        Me.ImgLst.Images.SetKeyName(7, "searchorgbt.jpg")
        Me.ImgLst.Images.SetKeyName(8, "saveorgicon.jpg")
        '
        'imgTwo
        '
        Me.imgTwo.ImageStream = CType(resources.GetObject("imgTwo.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTwo.TransparentColor = System.Drawing.Color.Transparent
        Me.imgTwo.Images.SetKeyName(0, "")
        Me.imgTwo.Images.SetKeyName(1, "")
        Me.imgTwo.Images.SetKeyName(2, "")
        Me.imgTwo.Images.SetKeyName(3, "")
        Me.imgTwo.Images.SetKeyName(4, "")
        Me.imgTwo.Images.SetKeyName(5, "")
        Me.imgTwo.Images.SetKeyName(6, "")
        Me.imgTwo.Images.SetKeyName(7, "add-bt.png")
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.ImageList = Me.ImgLst
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(705, 55)
        Me.tbrGeneral.TabIndex = 104
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record"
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
        Me.ToolBarButton4.ImageIndex = 6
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
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action"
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
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search A Record"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview"
        '
        'txtFocus
        '
        Me.txtFocus.Location = New System.Drawing.Point(1500, 144)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(64, 20)
        Me.txtFocus.TabIndex = 105
        Me.txtFocus.Text = "TextBox1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ButtonAddrow)
        Me.Panel1.Controls.Add(Me.ButtonDeleteRow)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.pnlcountry)
        Me.Panel1.Controls.Add(Me.PanelBankSelection)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.PnlMailSetting)
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(13, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 623)
        Me.Panel1.TabIndex = 106
        '
        'ButtonAddrow
        '
        Me.ButtonAddrow.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonAddrow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAddrow.ForeColor = System.Drawing.Color.Red
        Me.ButtonAddrow.Location = New System.Drawing.Point(15, 586)
        Me.ButtonAddrow.Name = "ButtonAddrow"
        Me.ButtonAddrow.Size = New System.Drawing.Size(29, 23)
        Me.ButtonAddrow.TabIndex = 150
        Me.ButtonAddrow.Text = "+"
        Me.ButtonAddrow.UseVisualStyleBackColor = False
        '
        'ButtonDeleteRow
        '
        Me.ButtonDeleteRow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDeleteRow.ForeColor = System.Drawing.Color.Red
        Me.ButtonDeleteRow.Location = New System.Drawing.Point(46, 586)
        Me.ButtonDeleteRow.Name = "ButtonDeleteRow"
        Me.ButtonDeleteRow.Size = New System.Drawing.Size(29, 23)
        Me.ButtonDeleteRow.TabIndex = 151
        Me.ButtonDeleteRow.Text = "-"
        Me.ButtonDeleteRow.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.RemoveRowButton2
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(146, 587)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 20)
        Me.Button1.TabIndex = 148
        Me.Button1.Text = "-"
        Me.Button1.Visible = False
        '
        'pnlcountry
        '
        Me.pnlcountry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlcountry.Controls.Add(Me.CountryButton)
        Me.pnlcountry.Controls.Add(Me.BtnCountryClose)
        Me.pnlcountry.Controls.Add(Me.CountryListView)
        Me.pnlcountry.Location = New System.Drawing.Point(174, 56)
        Me.pnlcountry.Name = "pnlcountry"
        Me.pnlcountry.Size = New System.Drawing.Size(318, 258)
        Me.pnlcountry.TabIndex = 147
        Me.pnlcountry.Visible = False
        '
        'CountryButton
        '
        Me.CountryButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CountryButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountryButton.ForeColor = System.Drawing.Color.White
        Me.CountryButton.Location = New System.Drawing.Point(84, 227)
        Me.CountryButton.Name = "CountryButton"
        Me.CountryButton.Size = New System.Drawing.Size(68, 25)
        Me.CountryButton.TabIndex = 96
        Me.CountryButton.Text = "OK"
        Me.CountryButton.UseVisualStyleBackColor = False
        '
        'BtnCountryClose
        '
        Me.BtnCountryClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.BtnCountryClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCountryClose.ForeColor = System.Drawing.Color.White
        Me.BtnCountryClose.Location = New System.Drawing.Point(158, 227)
        Me.BtnCountryClose.Name = "BtnCountryClose"
        Me.BtnCountryClose.Size = New System.Drawing.Size(68, 25)
        Me.BtnCountryClose.TabIndex = 94
        Me.BtnCountryClose.Text = "Close"
        Me.BtnCountryClose.UseVisualStyleBackColor = False
        '
        'CountryListView
        '
        Me.CountryListView.AllowColumnReorder = True
        Me.CountryListView.AllowDrop = True
        Me.CountryListView.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CountryListView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CountryListView.CheckBoxes = True
        Me.CountryListView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CountryListView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountryListView.FullRowSelect = True
        Me.CountryListView.GridLines = True
        Me.CountryListView.HideSelection = False
        Me.CountryListView.HoverSelection = True
        Me.CountryListView.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.CountryListView.Location = New System.Drawing.Point(3, 3)
        Me.CountryListView.Name = "CountryListView"
        Me.CountryListView.Size = New System.Drawing.Size(311, 220)
        Me.CountryListView.TabIndex = 82
        Me.CountryListView.UseCompatibleStateImageBehavior = False
        '
        'PanelBankSelection
        '
        Me.PanelBankSelection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBankSelection.Controls.Add(Me.ButtonOK)
        Me.PanelBankSelection.Controls.Add(Me.btnClose)
        Me.PanelBankSelection.Controls.Add(Me.lstView)
        Me.PanelBankSelection.Location = New System.Drawing.Point(150, 56)
        Me.PanelBankSelection.Name = "PanelBankSelection"
        Me.PanelBankSelection.Size = New System.Drawing.Size(318, 258)
        Me.PanelBankSelection.TabIndex = 144
        Me.PanelBankSelection.Visible = False
        '
        'ButtonOK
        '
        Me.ButtonOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ButtonOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOK.ForeColor = System.Drawing.Color.White
        Me.ButtonOK.Location = New System.Drawing.Point(84, 227)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(68, 25)
        Me.ButtonOK.TabIndex = 96
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(158, 227)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 25)
        Me.btnClose.TabIndex = 94
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lstView
        '
        Me.lstView.AllowColumnReorder = True
        Me.lstView.AllowDrop = True
        Me.lstView.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstView.CheckBoxes = True
        Me.lstView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lstView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstView.FullRowSelect = True
        Me.lstView.GridLines = True
        Me.lstView.HideSelection = False
        Me.lstView.HoverSelection = True
        Me.lstView.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lstView.Location = New System.Drawing.Point(3, 3)
        Me.lstView.Name = "lstView"
        Me.lstView.Size = New System.Drawing.Size(311, 220)
        Me.lstView.TabIndex = 82
        Me.lstView.UseCompatibleStateImageBehavior = False
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.lblCompany)
        Me.Panel7.Controls.Add(Me.txtCompany)
        Me.Panel7.Controls.Add(Me.Label26)
        Me.Panel7.Controls.Add(Me.txtAccNo)
        Me.Panel7.Controls.Add(Me.txtUSDIBANCode)
        Me.Panel7.Controls.Add(Me.Label25)
        Me.Panel7.Controls.Add(Me.lblCompanyBank)
        Me.Panel7.Controls.Add(Me.txtCompanyBank)
        Me.Panel7.Controls.Add(Me.txtSWIFTCode)
        Me.Panel7.Controls.Add(Me.Label24)
        Me.Panel7.Controls.Add(Me.txtGBPIBANCode)
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Controls.Add(Me.txtEUROIBANCode)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.lblSwiftCode)
        Me.Panel7.Controls.Add(Me.txtVATNo)
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Controls.Add(Me.lblSource)
        Me.Panel7.Controls.Add(Me.cbotype)
        Me.Panel7.Location = New System.Drawing.Point(19, 251)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(642, 76)
        Me.Panel7.TabIndex = 143
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCompany.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Navy
        Me.lblCompany.Location = New System.Drawing.Point(182, 7)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(67, 13)
        Me.lblCompany.TabIndex = 183
        Me.lblCompany.Text = "Company"
        '
        'txtCompany
        '
        Me.txtCompany.AcceptsReturn = True
        Me.txtCompany.BackColor = System.Drawing.Color.White
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.ForeColor = System.Drawing.Color.Black
        Me.txtCompany.Location = New System.Drawing.Point(250, 4)
        Me.txtCompany.MaxLength = 30
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(188, 21)
        Me.txtCompany.TabIndex = 182
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(438, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 13)
        Me.Label26.TabIndex = 181
        Me.Label26.Text = "Acc No"
        '
        'txtAccNo
        '
        Me.txtAccNo.BackColor = System.Drawing.Color.White
        Me.txtAccNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccNo.ForeColor = System.Drawing.Color.Black
        Me.txtAccNo.Location = New System.Drawing.Point(489, 53)
        Me.txtAccNo.MaxLength = 50
        Me.txtAccNo.Name = "txtAccNo"
        Me.txtAccNo.Size = New System.Drawing.Size(135, 21)
        Me.txtAccNo.TabIndex = 180
        '
        'txtUSDIBANCode
        '
        Me.txtUSDIBANCode.BackColor = System.Drawing.Color.White
        Me.txtUSDIBANCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUSDIBANCode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUSDIBANCode.ForeColor = System.Drawing.Color.Black
        Me.txtUSDIBANCode.Location = New System.Drawing.Point(372, 29)
        Me.txtUSDIBANCode.MaxLength = 50
        Me.txtUSDIBANCode.Name = "txtUSDIBANCode"
        Me.txtUSDIBANCode.Size = New System.Drawing.Size(251, 21)
        Me.txtUSDIBANCode.TabIndex = 178
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(299, 31)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(69, 13)
        Me.Label25.TabIndex = 179
        Me.Label25.Text = "USD IBAN"
        '
        'lblCompanyBank
        '
        Me.lblCompanyBank.AutoSize = True
        Me.lblCompanyBank.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCompanyBank.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyBank.ForeColor = System.Drawing.Color.Navy
        Me.lblCompanyBank.Location = New System.Drawing.Point(12, 32)
        Me.lblCompanyBank.Name = "lblCompanyBank"
        Me.lblCompanyBank.Size = New System.Drawing.Size(39, 13)
        Me.lblCompanyBank.TabIndex = 177
        Me.lblCompanyBank.Text = "Bank"
        Me.lblCompanyBank.Visible = False
        '
        'txtCompanyBank
        '
        Me.txtCompanyBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompanyBank.Location = New System.Drawing.Point(55, 29)
        Me.txtCompanyBank.Name = "txtCompanyBank"
        Me.txtCompanyBank.Size = New System.Drawing.Size(294, 20)
        Me.txtCompanyBank.TabIndex = 176
        Me.txtCompanyBank.Visible = False
        '
        'txtSWIFTCode
        '
        Me.txtSWIFTCode.BackColor = System.Drawing.Color.White
        Me.txtSWIFTCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSWIFTCode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWIFTCode.ForeColor = System.Drawing.Color.Black
        Me.txtSWIFTCode.Location = New System.Drawing.Point(331, 52)
        Me.txtSWIFTCode.MaxLength = 50
        Me.txtSWIFTCode.Name = "txtSWIFTCode"
        Me.txtSWIFTCode.Size = New System.Drawing.Size(107, 21)
        Me.txtSWIFTCode.TabIndex = 147
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(281, 56)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(49, 13)
        Me.Label24.TabIndex = 148
        Me.Label24.Text = "SWIFT"
        '
        'txtGBPIBANCode
        '
        Me.txtGBPIBANCode.BackColor = System.Drawing.Color.White
        Me.txtGBPIBANCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGBPIBANCode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGBPIBANCode.ForeColor = System.Drawing.Color.Black
        Me.txtGBPIBANCode.Location = New System.Drawing.Point(72, 52)
        Me.txtGBPIBANCode.MaxLength = 50
        Me.txtGBPIBANCode.Name = "txtGBPIBANCode"
        Me.txtGBPIBANCode.Size = New System.Drawing.Size(209, 21)
        Me.txtGBPIBANCode.TabIndex = 145
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(1, 53)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(68, 13)
        Me.Label23.TabIndex = 146
        Me.Label23.Text = "GBP IBAN"
        '
        'txtEUROIBANCode
        '
        Me.txtEUROIBANCode.BackColor = System.Drawing.Color.White
        Me.txtEUROIBANCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEUROIBANCode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEUROIBANCode.ForeColor = System.Drawing.Color.Black
        Me.txtEUROIBANCode.Location = New System.Drawing.Point(74, 28)
        Me.txtEUROIBANCode.MaxLength = 50
        Me.txtEUROIBANCode.Name = "txtEUROIBANCode"
        Me.txtEUROIBANCode.Size = New System.Drawing.Size(207, 21)
        Me.txtEUROIBANCode.TabIndex = 143
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(1, 30)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(77, 13)
        Me.Label22.TabIndex = 144
        Me.Label22.Text = "EURO IBAN"
        '
        'lblSwiftCode
        '
        Me.lblSwiftCode.AutoSize = True
        Me.lblSwiftCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSwiftCode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSwiftCode.ForeColor = System.Drawing.Color.Navy
        Me.lblSwiftCode.Location = New System.Drawing.Point(453, 7)
        Me.lblSwiftCode.Name = "lblSwiftCode"
        Me.lblSwiftCode.Size = New System.Drawing.Size(32, 13)
        Me.lblSwiftCode.TabIndex = 139
        Me.lblSwiftCode.Text = "VAT"
        '
        'txtVATNo
        '
        Me.txtVATNo.AcceptsReturn = True
        Me.txtVATNo.BackColor = System.Drawing.Color.White
        Me.txtVATNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVATNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVATNo.ForeColor = System.Drawing.Color.Black
        Me.txtVATNo.Location = New System.Drawing.Point(489, 4)
        Me.txtVATNo.MaxLength = 30
        Me.txtVATNo.Name = "txtVATNo"
        Me.txtVATNo.Size = New System.Drawing.Size(134, 21)
        Me.txtVATNo.TabIndex = 138
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label15)
        Me.Panel8.Controls.Add(Me.cmbWeekDays)
        Me.Panel8.Location = New System.Drawing.Point(3, 1)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(212, 25)
        Me.Panel8.TabIndex = 129
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(6, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 13)
        Me.Label15.TabIndex = 128
        Me.Label15.Text = "Weekly Off"
        '
        'cmbWeekDays
        '
        Me.cmbWeekDays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWeekDays.Items.AddRange(New Object() {"Sunday", "Monday", "TuesDay", "wednesday", "ThursDay", "Friday", "Saturday"})
        Me.cmbWeekDays.Location = New System.Drawing.Point(85, 3)
        Me.cmbWeekDays.Name = "cmbWeekDays"
        Me.cmbWeekDays.Size = New System.Drawing.Size(114, 21)
        Me.cmbWeekDays.TabIndex = 127
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSource.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSource.ForeColor = System.Drawing.Color.Navy
        Me.lblSource.Location = New System.Drawing.Point(0, 8)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(43, 13)
        Me.lblSource.TabIndex = 125
        Me.lblSource.Text = "Type "
        '
        'cbotype
        '
        Me.cbotype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotype.Items.AddRange(New Object() {"Local", "Import"})
        Me.cbotype.Location = New System.Drawing.Point(72, 5)
        Me.cbotype.Name = "cbotype"
        Me.cbotype.Size = New System.Drawing.Size(104, 21)
        Me.cbotype.TabIndex = 126
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.txtRegNo)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.TextBox1)
        Me.Panel5.Controls.Add(Me.txtTel)
        Me.Panel5.Controls.Add(Me.txtFaxNo)
        Me.Panel5.Controls.Add(Me.lblTel)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.lblCell)
        Me.Panel5.Controls.Add(Me.txtContact)
        Me.Panel5.Controls.Add(Me.txtCellNo)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.txtWebSite)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Location = New System.Drawing.Point(19, 192)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(642, 57)
        Me.Panel5.TabIndex = 142
        '
        'txtRegNo
        '
        Me.txtRegNo.BackColor = System.Drawing.Color.White
        Me.txtRegNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegNo.ForeColor = System.Drawing.Color.Black
        Me.txtRegNo.Location = New System.Drawing.Point(514, 4)
        Me.txtRegNo.MaxLength = 25
        Me.txtRegNo.Name = "txtRegNo"
        Me.txtRegNo.Size = New System.Drawing.Size(110, 21)
        Me.txtRegNo.TabIndex = 143
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(463, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 13)
        Me.Label21.TabIndex = 142
        Me.Label21.Text = "Reg No"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Navy
        Me.TextBox1.Location = New System.Drawing.Point(55, 28)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(121, 21)
        Me.TextBox1.TabIndex = 128
        '
        'txtTel
        '
        Me.txtTel.BackColor = System.Drawing.Color.White
        Me.txtTel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTel.ForeColor = System.Drawing.Color.Black
        Me.txtTel.Location = New System.Drawing.Point(55, 4)
        Me.txtTel.MaxLength = 30
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(95, 21)
        Me.txtTel.TabIndex = 10
        '
        'txtFaxNo
        '
        Me.txtFaxNo.BackColor = System.Drawing.Color.White
        Me.txtFaxNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFaxNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaxNo.ForeColor = System.Drawing.Color.Black
        Me.txtFaxNo.Location = New System.Drawing.Point(356, 4)
        Me.txtFaxNo.MaxLength = 30
        Me.txtFaxNo.Name = "txtFaxNo"
        Me.txtFaxNo.Size = New System.Drawing.Size(104, 21)
        Me.txtFaxNo.TabIndex = 11
        '
        'lblTel
        '
        Me.lblTel.AutoSize = True
        Me.lblTel.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTel.ForeColor = System.Drawing.Color.Navy
        Me.lblTel.Location = New System.Drawing.Point(3, 4)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(48, 13)
        Me.lblTel.TabIndex = 107
        Me.lblTel.Text = "Tel No"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(304, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 109
        Me.Label9.Text = "Fax No"
        '
        'lblCell
        '
        Me.lblCell.AutoSize = True
        Me.lblCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCell.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCell.ForeColor = System.Drawing.Color.Navy
        Me.lblCell.Location = New System.Drawing.Point(153, 7)
        Me.lblCell.Name = "lblCell"
        Me.lblCell.Size = New System.Drawing.Size(52, 13)
        Me.lblCell.TabIndex = 108
        Me.lblCell.Text = "Cell No"
        '
        'txtContact
        '
        Me.txtContact.BackColor = System.Drawing.Color.White
        Me.txtContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContact.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact.ForeColor = System.Drawing.Color.Black
        Me.txtContact.Location = New System.Drawing.Point(265, 29)
        Me.txtContact.MaxLength = 30
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(136, 21)
        Me.txtContact.TabIndex = 13
        '
        'txtCellNo
        '
        Me.txtCellNo.BackColor = System.Drawing.Color.White
        Me.txtCellNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCellNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCellNo.ForeColor = System.Drawing.Color.Black
        Me.txtCellNo.Location = New System.Drawing.Point(206, 4)
        Me.txtCellNo.MaxLength = 30
        Me.txtCellNo.Name = "txtCellNo"
        Me.txtCellNo.Size = New System.Drawing.Size(96, 21)
        Me.txtCellNo.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(177, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 13)
        Me.Label8.TabIndex = 110
        Me.Label8.Text = "Cont Person"
        '
        'txtWebSite
        '
        Me.txtWebSite.BackColor = System.Drawing.Color.White
        Me.txtWebSite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWebSite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebSite.ForeColor = System.Drawing.Color.Black
        Me.txtWebSite.Location = New System.Drawing.Point(472, 28)
        Me.txtWebSite.MaxLength = 30
        Me.txtWebSite.Name = "txtWebSite"
        Me.txtWebSite.Size = New System.Drawing.Size(152, 21)
        Me.txtWebSite.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(3, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "Mail ID"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(404, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 116
        Me.Label10.Text = "Web Site"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.Label30)
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.txtAddr3)
        Me.Panel4.Controls.Add(Me.txtAddr2)
        Me.Panel4.Controls.Add(Me.txtAddr1)
        Me.Panel4.Controls.Add(Me.lblAddr1)
        Me.Panel4.Controls.Add(Me.txtArea)
        Me.Panel4.Controls.Add(Me.lblArea)
        Me.Panel4.Controls.Add(Me.lblState)
        Me.Panel4.Controls.Add(Me.txtState)
        Me.Panel4.Controls.Add(Me.lblCity)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.txtPin)
        Me.Panel4.Controls.Add(Me.lblCountry)
        Me.Panel4.Controls.Add(Me.txtCountry)
        Me.Panel4.Controls.Add(Me.txtCity)
        Me.Panel4.Location = New System.Drawing.Point(19, 91)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(642, 100)
        Me.Panel4.TabIndex = 141
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Red
        Me.Label29.Location = New System.Drawing.Point(59, 50)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(12, 8)
        Me.Label29.TabIndex = 122
        Me.Label29.Text = "*"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label31.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(390, 45)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(15, 13)
        Me.Label31.TabIndex = 122
        Me.Label31.Text = "*"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(389, 3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(15, 13)
        Me.Label30.TabIndex = 122
        Me.Label30.Text = "*"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label28.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.Location = New System.Drawing.Point(59, 27)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(12, 8)
        Me.Label28.TabIndex = 122
        Me.Label28.Text = "*"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(59, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(12, 8)
        Me.Label27.TabIndex = 122
        Me.Label27.Text = "*"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(0, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 13)
        Me.Label14.TabIndex = 103
        Me.Label14.Text = "Address3"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(0, 34)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 13)
        Me.Label13.TabIndex = 102
        Me.Label13.Text = "Address2"
        '
        'txtAddr3
        '
        Me.txtAddr3.BackColor = System.Drawing.Color.White
        Me.txtAddr3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddr3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddr3.ForeColor = System.Drawing.Color.Black
        Me.txtAddr3.Location = New System.Drawing.Point(72, 51)
        Me.txtAddr3.MaxLength = 35
        Me.txtAddr3.Name = "txtAddr3"
        Me.txtAddr3.Size = New System.Drawing.Size(256, 21)
        Me.txtAddr3.TabIndex = 4
        '
        'txtAddr2
        '
        Me.txtAddr2.BackColor = System.Drawing.Color.White
        Me.txtAddr2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddr2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddr2.ForeColor = System.Drawing.Color.Black
        Me.txtAddr2.Location = New System.Drawing.Point(72, 27)
        Me.txtAddr2.MaxLength = 35
        Me.txtAddr2.Name = "txtAddr2"
        Me.txtAddr2.Size = New System.Drawing.Size(256, 21)
        Me.txtAddr2.TabIndex = 3
        '
        'txtAddr1
        '
        Me.txtAddr1.BackColor = System.Drawing.Color.White
        Me.txtAddr1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddr1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddr1.ForeColor = System.Drawing.Color.Black
        Me.txtAddr1.Location = New System.Drawing.Point(72, 3)
        Me.txtAddr1.MaxLength = 35
        Me.txtAddr1.Name = "txtAddr1"
        Me.txtAddr1.Size = New System.Drawing.Size(256, 21)
        Me.txtAddr1.TabIndex = 2
        '
        'lblAddr1
        '
        Me.lblAddr1.AutoSize = True
        Me.lblAddr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblAddr1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddr1.ForeColor = System.Drawing.Color.Navy
        Me.lblAddr1.Location = New System.Drawing.Point(0, 9)
        Me.lblAddr1.Name = "lblAddr1"
        Me.lblAddr1.Size = New System.Drawing.Size(68, 13)
        Me.lblAddr1.TabIndex = 101
        Me.lblAddr1.Text = "Address1"
        '
        'txtArea
        '
        Me.txtArea.BackColor = System.Drawing.Color.White
        Me.txtArea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArea.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArea.ForeColor = System.Drawing.Color.Black
        Me.txtArea.Location = New System.Drawing.Point(72, 75)
        Me.txtArea.MaxLength = 35
        Me.txtArea.Name = "txtArea"
        Me.txtArea.Size = New System.Drawing.Size(256, 21)
        Me.txtArea.TabIndex = 5
        '
        'lblArea
        '
        Me.lblArea.AutoSize = True
        Me.lblArea.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblArea.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArea.ForeColor = System.Drawing.Color.Navy
        Me.lblArea.Location = New System.Drawing.Point(0, 75)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Size = New System.Drawing.Size(38, 13)
        Me.lblArea.TabIndex = 102
        Me.lblArea.Text = "Area"
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblState.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.ForeColor = System.Drawing.Color.Navy
        Me.lblState.Location = New System.Drawing.Point(336, 26)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(41, 13)
        Me.lblState.TabIndex = 103
        Me.lblState.Text = "State"
        '
        'txtState
        '
        Me.txtState.BackColor = System.Drawing.Color.White
        Me.txtState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtState.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.ForeColor = System.Drawing.Color.Black
        Me.txtState.Location = New System.Drawing.Point(407, 26)
        Me.txtState.MaxLength = 35
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(217, 21)
        Me.txtState.TabIndex = 7
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCity.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.Color.Navy
        Me.lblCity.Location = New System.Drawing.Point(336, 2)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(32, 13)
        Me.lblCity.TabIndex = 104
        Me.lblCity.Text = "City"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(336, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = "Pin Code"
        '
        'txtPin
        '
        Me.txtPin.BackColor = System.Drawing.Color.White
        Me.txtPin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPin.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPin.ForeColor = System.Drawing.Color.Black
        Me.txtPin.Location = New System.Drawing.Point(407, 76)
        Me.txtPin.MaxLength = 15
        Me.txtPin.Name = "txtPin"
        Me.txtPin.Size = New System.Drawing.Size(217, 21)
        Me.txtPin.TabIndex = 9
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCountry.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.ForeColor = System.Drawing.Color.Navy
        Me.lblCountry.Location = New System.Drawing.Point(336, 52)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(58, 13)
        Me.lblCountry.TabIndex = 105
        Me.lblCountry.Text = "Country"
        '
        'txtCountry
        '
        Me.txtCountry.BackColor = System.Drawing.Color.White
        Me.txtCountry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCountry.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountry.ForeColor = System.Drawing.Color.Black
        Me.txtCountry.Location = New System.Drawing.Point(407, 52)
        Me.txtCountry.MaxLength = 35
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(217, 21)
        Me.txtCountry.TabIndex = 8
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.Color.White
        Me.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCity.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.ForeColor = System.Drawing.Color.Black
        Me.txtCity.Location = New System.Drawing.Point(407, 2)
        Me.txtCity.MaxLength = 35
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(217, 21)
        Me.txtCity.TabIndex = 6
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblShCode)
        Me.Panel3.Controls.Add(Me.lblShCodeC)
        Me.Panel3.Controls.Add(Me.txtName)
        Me.Panel3.Controls.Add(Me.lblCompanyC)
        Me.Panel3.Controls.Add(Me.lblName)
        Me.Panel3.Controls.Add(Me.txtShortCode)
        Me.Panel3.Controls.Add(Me.lblType)
        Me.Panel3.Controls.Add(Me.txtType)
        Me.Panel3.Controls.Add(Me.ChkBuyerGrp)
        Me.Panel3.Controls.Add(Me.TxtBuyerGrp)
        Me.Panel3.Controls.Add(Me.LblBuyGrp)
        Me.Panel3.Controls.Add(Me.txtPanno)
        Me.Panel3.Controls.Add(Me.lblPan)
        Me.Panel3.Controls.Add(Me.TxtLeadDays)
        Me.Panel3.Controls.Add(Me.LblLeadDays)
        Me.Panel3.Location = New System.Drawing.Point(19, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(642, 88)
        Me.Panel3.TabIndex = 140
        '
        'lblShCode
        '
        Me.lblShCode.AutoSize = True
        Me.lblShCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblShCode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShCode.ForeColor = System.Drawing.Color.Navy
        Me.lblShCode.Location = New System.Drawing.Point(370, 9)
        Me.lblShCode.Name = "lblShCode"
        Me.lblShCode.Size = New System.Drawing.Size(78, 13)
        Me.lblShCode.TabIndex = 100
        Me.lblShCode.Text = "Short Code"
        '
        'lblShCodeC
        '
        Me.lblShCodeC.AutoSize = True
        Me.lblShCodeC.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShCodeC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShCodeC.ForeColor = System.Drawing.Color.Red
        Me.lblShCodeC.Location = New System.Drawing.Point(442, 1)
        Me.lblShCodeC.Name = "lblShCodeC"
        Me.lblShCodeC.Size = New System.Drawing.Size(15, 13)
        Me.lblShCodeC.TabIndex = 122
        Me.lblShCodeC.Text = "*"
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(88, 5)
        Me.txtName.MaxLength = 35
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(280, 21)
        Me.txtName.TabIndex = 0
        '
        'lblCompanyC
        '
        Me.lblCompanyC.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCompanyC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyC.ForeColor = System.Drawing.Color.Red
        Me.lblCompanyC.Location = New System.Drawing.Point(65, 3)
        Me.lblCompanyC.Name = "lblCompanyC"
        Me.lblCompanyC.Size = New System.Drawing.Size(12, 8)
        Me.lblCompanyC.TabIndex = 121
        Me.lblCompanyC.Text = "*"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.Navy
        Me.lblName.Location = New System.Drawing.Point(1, 9)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(67, 13)
        Me.lblName.TabIndex = 96
        Me.lblName.Text = "Company"
        '
        'txtShortCode
        '
        Me.txtShortCode.BackColor = System.Drawing.Color.White
        Me.txtShortCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShortCode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShortCode.ForeColor = System.Drawing.Color.Black
        Me.txtShortCode.Location = New System.Drawing.Point(456, 5)
        Me.txtShortCode.MaxLength = 10
        Me.txtShortCode.Name = "txtShortCode"
        Me.txtShortCode.Size = New System.Drawing.Size(168, 21)
        Me.txtShortCode.TabIndex = 1
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblType.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.Color.Navy
        Me.lblType.Location = New System.Drawing.Point(0, 32)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(87, 13)
        Me.lblType.TabIndex = 119
        Me.lblType.Text = "Master Type"
        '
        'txtType
        '
        Me.txtType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtType.ForeColor = System.Drawing.Color.Black
        Me.txtType.Location = New System.Drawing.Point(88, 32)
        Me.txtType.MaxLength = 30
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(168, 21)
        Me.txtType.TabIndex = 16
        '
        'ChkBuyerGrp
        '
        Me.ChkBuyerGrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBuyerGrp.ForeColor = System.Drawing.Color.Navy
        Me.ChkBuyerGrp.Location = New System.Drawing.Point(192, 52)
        Me.ChkBuyerGrp.Name = "ChkBuyerGrp"
        Me.ChkBuyerGrp.Size = New System.Drawing.Size(64, 32)
        Me.ChkBuyerGrp.TabIndex = 139
        Me.ChkBuyerGrp.Text = "Same as Buyer"
        '
        'TxtBuyerGrp
        '
        Me.TxtBuyerGrp.BackColor = System.Drawing.Color.White
        Me.TxtBuyerGrp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBuyerGrp.ForeColor = System.Drawing.Color.Black
        Me.TxtBuyerGrp.Location = New System.Drawing.Point(456, 60)
        Me.TxtBuyerGrp.MaxLength = 30
        Me.TxtBuyerGrp.Name = "TxtBuyerGrp"
        Me.TxtBuyerGrp.Size = New System.Drawing.Size(168, 21)
        Me.TxtBuyerGrp.TabIndex = 19
        '
        'LblBuyGrp
        '
        Me.LblBuyGrp.AutoSize = True
        Me.LblBuyGrp.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblBuyGrp.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBuyGrp.ForeColor = System.Drawing.Color.Navy
        Me.LblBuyGrp.Location = New System.Drawing.Point(369, 60)
        Me.LblBuyGrp.Name = "LblBuyGrp"
        Me.LblBuyGrp.Size = New System.Drawing.Size(88, 13)
        Me.LblBuyGrp.TabIndex = 136
        Me.LblBuyGrp.Text = "Buyer Group"
        '
        'txtPanno
        '
        Me.txtPanno.BackColor = System.Drawing.Color.White
        Me.txtPanno.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPanno.ForeColor = System.Drawing.Color.Black
        Me.txtPanno.Location = New System.Drawing.Point(456, 32)
        Me.txtPanno.MaxLength = 30
        Me.txtPanno.Name = "txtPanno"
        Me.txtPanno.Size = New System.Drawing.Size(168, 21)
        Me.txtPanno.TabIndex = 18
        '
        'lblPan
        '
        Me.lblPan.AutoSize = True
        Me.lblPan.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPan.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPan.ForeColor = System.Drawing.Color.Navy
        Me.lblPan.Location = New System.Drawing.Point(370, 32)
        Me.lblPan.Name = "lblPan"
        Me.lblPan.Size = New System.Drawing.Size(52, 13)
        Me.lblPan.TabIndex = 132
        Me.lblPan.Text = "Pan No"
        '
        'TxtLeadDays
        '
        Me.TxtLeadDays.BackColor = System.Drawing.Color.White
        Me.TxtLeadDays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLeadDays.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLeadDays.ForeColor = System.Drawing.Color.Black
        Me.TxtLeadDays.Location = New System.Drawing.Point(88, 60)
        Me.TxtLeadDays.MaxLength = 30
        Me.TxtLeadDays.Name = "TxtLeadDays"
        Me.TxtLeadDays.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtLeadDays.Size = New System.Drawing.Size(96, 21)
        Me.TxtLeadDays.TabIndex = 17
        '
        'LblLeadDays
        '
        Me.LblLeadDays.AutoSize = True
        Me.LblLeadDays.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblLeadDays.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLeadDays.ForeColor = System.Drawing.Color.Navy
        Me.LblLeadDays.Location = New System.Drawing.Point(0, 60)
        Me.LblLeadDays.Name = "LblLeadDays"
        Me.LblLeadDays.Size = New System.Drawing.Size(83, 13)
        Me.LblLeadDays.TabIndex = 138
        Me.LblLeadDays.Text = "Buffer Days"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabBank)
        Me.TabControl1.Controls.Add(Me.TabCountry)
        Me.TabControl1.Controls.Add(Me.TabCategory)
        Me.TabControl1.Controls.Add(Me.TabRegandVAT)
        Me.TabControl1.Location = New System.Drawing.Point(20, 414)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(634, 173)
        Me.TabControl1.TabIndex = 146
        '
        'TabBank
        '
        Me.TabBank.Controls.Add(Me.Grbbank)
        Me.TabBank.Location = New System.Drawing.Point(4, 22)
        Me.TabBank.Name = "TabBank"
        Me.TabBank.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBank.Size = New System.Drawing.Size(626, 147)
        Me.TabBank.TabIndex = 0
        Me.TabBank.Text = "Bank"
        Me.TabBank.UseVisualStyleBackColor = True
        '
        'Grbbank
        '
        Me.Grbbank.Controls.Add(Me.GridBankDetails)
        Me.Grbbank.Controls.Add(Me.lblBankSelection)
        Me.Grbbank.ForeColor = System.Drawing.Color.Black
        Me.Grbbank.Location = New System.Drawing.Point(4, 1)
        Me.Grbbank.Name = "Grbbank"
        Me.Grbbank.Size = New System.Drawing.Size(620, 150)
        Me.Grbbank.TabIndex = 145
        Me.Grbbank.TabStop = False
        Me.Grbbank.Text = "Bank"
        '
        'GridBankDetails
        '
        Me.GridBankDetails.DataSource = Nothing
        Me.GridBankDetails.Location = New System.Drawing.Point(2, 31)
        Me.GridBankDetails.Name = "GridBankDetails"
        Me.GridBankDetails.OcxState = CType(resources.GetObject("GridBankDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridBankDetails.Size = New System.Drawing.Size(616, 111)
        Me.GridBankDetails.TabIndex = 0
        '
        'lblBankSelection
        '
        Me.lblBankSelection.AutoSize = True
        Me.lblBankSelection.BackColor = System.Drawing.Color.White
        Me.lblBankSelection.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankSelection.ForeColor = System.Drawing.Color.Navy
        Me.lblBankSelection.Location = New System.Drawing.Point(240, 11)
        Me.lblBankSelection.Name = "lblBankSelection"
        Me.lblBankSelection.Size = New System.Drawing.Size(103, 13)
        Me.lblBankSelection.TabIndex = 137
        Me.lblBankSelection.Text = "Bank Selection"
        '
        'TabCountry
        '
        Me.TabCountry.Controls.Add(Me.Label16)
        Me.TabCountry.Controls.Add(Me.GridDetails)
        Me.TabCountry.Location = New System.Drawing.Point(4, 22)
        Me.TabCountry.Name = "TabCountry"
        Me.TabCountry.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCountry.Size = New System.Drawing.Size(626, 147)
        Me.TabCountry.TabIndex = 1
        Me.TabCountry.Text = "Country"
        Me.TabCountry.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(250, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(122, 13)
        Me.Label16.TabIndex = 138
        Me.Label16.Text = "Country Selection"
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(6, 29)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(614, 127)
        Me.GridDetails.TabIndex = 0
        '
        'TabCategory
        '
        Me.TabCategory.AutoScroll = True
        Me.TabCategory.Controls.Add(Me.Panel2)
        Me.TabCategory.Location = New System.Drawing.Point(4, 22)
        Me.TabCategory.Name = "TabCategory"
        Me.TabCategory.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCategory.Size = New System.Drawing.Size(626, 147)
        Me.TabCategory.TabIndex = 2
        Me.TabCategory.Text = "Category"
        Me.TabCategory.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lnkCategory)
        Me.Panel2.Controls.Add(Me.GrdCategory)
        Me.Panel2.Location = New System.Drawing.Point(6, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(610, 141)
        Me.Panel2.TabIndex = 0
        '
        'lnkCategory
        '
        Me.lnkCategory.AutoSize = True
        Me.lnkCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCategory.Location = New System.Drawing.Point(273, 4)
        Me.lnkCategory.Name = "lnkCategory"
        Me.lnkCategory.Size = New System.Drawing.Size(114, 13)
        Me.lnkCategory.TabIndex = 1
        Me.lnkCategory.TabStop = True
        Me.lnkCategory.Text = "Category Selection"
        '
        'GrdCategory
        '
        Me.GrdCategory.DataSource = Nothing
        Me.GrdCategory.Location = New System.Drawing.Point(13, 21)
        Me.GrdCategory.Name = "GrdCategory"
        Me.GrdCategory.OcxState = CType(resources.GetObject("GrdCategory.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdCategory.Size = New System.Drawing.Size(582, 116)
        Me.GrdCategory.TabIndex = 0
        '
        'TabRegandVAT
        '
        Me.TabRegandVAT.Controls.Add(Me.GrdRegAndVatDetails)
        Me.TabRegandVAT.Location = New System.Drawing.Point(4, 22)
        Me.TabRegandVAT.Name = "TabRegandVAT"
        Me.TabRegandVAT.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRegandVAT.Size = New System.Drawing.Size(626, 147)
        Me.TabRegandVAT.TabIndex = 3
        Me.TabRegandVAT.Text = "Registration and VAT"
        Me.TabRegandVAT.UseVisualStyleBackColor = True
        '
        'GrdRegAndVatDetails
        '
        Me.GrdRegAndVatDetails.DataSource = Nothing
        Me.GrdRegAndVatDetails.Location = New System.Drawing.Point(2, 4)
        Me.GrdRegAndVatDetails.Name = "GrdRegAndVatDetails"
        Me.GrdRegAndVatDetails.OcxState = CType(resources.GetObject("GrdRegAndVatDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdRegAndVatDetails.Size = New System.Drawing.Size(623, 140)
        Me.GrdRegAndVatDetails.TabIndex = 0
        '
        'PnlMailSetting
        '
        Me.PnlMailSetting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlMailSetting.Controls.Add(Me.GroupBox1)
        Me.PnlMailSetting.Location = New System.Drawing.Point(20, 328)
        Me.PnlMailSetting.Name = "PnlMailSetting"
        Me.PnlMailSetting.Size = New System.Drawing.Size(641, 85)
        Me.PnlMailSetting.TabIndex = 149
        Me.PnlMailSetting.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.ChkSSL)
        Me.GroupBox1.Controls.Add(Me.TextBoxSMTPPort)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.TextBoxOutSMTP)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.TextBoxPwd)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtMailId)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(5, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(612, 61)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mail Setting"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(10, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 13)
        Me.Label17.TabIndex = 129
        Me.Label17.Text = "From Mail"
        '
        'ChkSSL
        '
        Me.ChkSSL.AutoSize = True
        Me.ChkSSL.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSSL.ForeColor = System.Drawing.Color.Navy
        Me.ChkSSL.Location = New System.Drawing.Point(476, 39)
        Me.ChkSSL.Name = "ChkSSL"
        Me.ChkSSL.Size = New System.Drawing.Size(111, 17)
        Me.ChkSSL.TabIndex = 127
        Me.ChkSSL.Text = "SSL Required"
        Me.ChkSSL.UseVisualStyleBackColor = True
        '
        'TextBoxSMTPPort
        '
        Me.TextBoxSMTPPort.BackColor = System.Drawing.Color.White
        Me.TextBoxSMTPPort.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSMTPPort.ForeColor = System.Drawing.Color.Navy
        Me.TextBoxSMTPPort.Location = New System.Drawing.Point(389, 36)
        Me.TextBoxSMTPPort.MaxLength = 7
        Me.TextBoxSMTPPort.Name = "TextBoxSMTPPort"
        Me.TextBoxSMTPPort.Size = New System.Drawing.Size(81, 21)
        Me.TextBoxSMTPPort.TabIndex = 125
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(283, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 13)
        Me.Label18.TabIndex = 126
        Me.Label18.Text = "SMTP Port"
        '
        'TextBoxOutSMTP
        '
        Me.TextBoxOutSMTP.BackColor = System.Drawing.Color.White
        Me.TextBoxOutSMTP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxOutSMTP.ForeColor = System.Drawing.Color.Navy
        Me.TextBoxOutSMTP.Location = New System.Drawing.Point(389, 12)
        Me.TextBoxOutSMTP.MaxLength = 50
        Me.TextBoxOutSMTP.Name = "TextBoxOutSMTP"
        Me.TextBoxOutSMTP.Size = New System.Drawing.Size(176, 21)
        Me.TextBoxOutSMTP.TabIndex = COLHELPVALUE
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(283, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 13)
        Me.Label19.TabIndex = 124
        Me.Label19.Text = "Outgoing SMTP"
        '
        'TextBoxPwd
        '
        Me.TextBoxPwd.BackColor = System.Drawing.Color.White
        Me.TextBoxPwd.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPwd.ForeColor = System.Drawing.Color.Navy
        Me.TextBoxPwd.Location = New System.Drawing.Point(86, 38)
        Me.TextBoxPwd.MaxLength = 15
        Me.TextBoxPwd.Name = "TextBoxPwd"
        Me.TextBoxPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxPwd.Size = New System.Drawing.Size(188, 21)
        Me.TextBoxPwd.TabIndex = 121
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(8, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(69, 13)
        Me.Label20.TabIndex = 122
        Me.Label20.Text = "Password"
        '
        'txtMailId
        '
        Me.txtMailId.BackColor = System.Drawing.Color.White
        Me.txtMailId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMailId.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailId.ForeColor = System.Drawing.Color.Black
        Me.txtMailId.Location = New System.Drawing.Point(86, 15)
        Me.txtMailId.MaxLength = 50
        Me.txtMailId.Name = "txtMailId"
        Me.txtMailId.Size = New System.Drawing.Size(188, 21)
        Me.txtMailId.TabIndex = 14
        '
        'LblTInno
        '
        Me.LblTInno.AutoSize = True
        Me.LblTInno.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblTInno.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTInno.ForeColor = System.Drawing.Color.Navy
        Me.LblTInno.Location = New System.Drawing.Point(24, 16)
        Me.LblTInno.Name = "LblTInno"
        Me.LblTInno.Size = New System.Drawing.Size(45, 13)
        Me.LblTInno.TabIndex = 134
        Me.LblTInno.Text = "TinNO"
        '
        'TxtTinNo
        '
        Me.TxtTinNo.BackColor = System.Drawing.Color.White
        Me.TxtTinNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTinNo.ForeColor = System.Drawing.Color.Black
        Me.TxtTinNo.Location = New System.Drawing.Point(144, 16)
        Me.TxtTinNo.MaxLength = 25
        Me.TxtTinNo.Name = "TxtTinNo"
        Me.TxtTinNo.Size = New System.Drawing.Size(168, 21)
        Me.TxtTinNo.TabIndex = 133
        '
        'lblPFCode
        '
        Me.lblPFCode.AutoSize = True
        Me.lblPFCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPFCode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPFCode.ForeColor = System.Drawing.Color.Navy
        Me.lblPFCode.Location = New System.Drawing.Point(24, 208)
        Me.lblPFCode.Name = "lblPFCode"
        Me.lblPFCode.Size = New System.Drawing.Size(59, 13)
        Me.lblPFCode.TabIndex = 130
        Me.lblPFCode.Text = "PF Code"
        Me.lblPFCode.Visible = False
        '
        'txtPFCode
        '
        Me.txtPFCode.BackColor = System.Drawing.Color.White
        Me.txtPFCode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPFCode.ForeColor = System.Drawing.Color.Black
        Me.txtPFCode.Location = New System.Drawing.Point(144, 208)
        Me.txtPFCode.MaxLength = 30
        Me.txtPFCode.Name = "txtPFCode"
        Me.txtPFCode.Size = New System.Drawing.Size(168, 21)
        Me.txtPFCode.TabIndex = 129
        Me.txtPFCode.Visible = False
        '
        'lblESICode
        '
        Me.lblESICode.AutoSize = True
        Me.lblESICode.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblESICode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblESICode.ForeColor = System.Drawing.Color.Navy
        Me.lblESICode.Location = New System.Drawing.Point(24, 240)
        Me.lblESICode.Name = "lblESICode"
        Me.lblESICode.Size = New System.Drawing.Size(65, 13)
        Me.lblESICode.TabIndex = 128
        Me.lblESICode.Text = "ESI Code"
        Me.lblESICode.Visible = False
        '
        'txtESICode
        '
        Me.txtESICode.BackColor = System.Drawing.Color.White
        Me.txtESICode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtESICode.ForeColor = System.Drawing.Color.Black
        Me.txtESICode.Location = New System.Drawing.Point(144, 240)
        Me.txtESICode.MaxLength = 30
        Me.txtESICode.Name = "txtESICode"
        Me.txtESICode.Size = New System.Drawing.Size(168, 21)
        Me.txtESICode.TabIndex = 127
        Me.txtESICode.Visible = False
        '
        'lblCapacityC
        '
        Me.lblCapacityC.AutoSize = True
        Me.lblCapacityC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCapacityC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapacityC.ForeColor = System.Drawing.Color.Red
        Me.lblCapacityC.Location = New System.Drawing.Point(88, 176)
        Me.lblCapacityC.Name = "lblCapacityC"
        Me.lblCapacityC.Size = New System.Drawing.Size(15, 13)
        Me.lblCapacityC.TabIndex = 124
        Me.lblCapacityC.Text = "*"
        '
        'lblCapacity
        '
        Me.lblCapacity.AutoSize = True
        Me.lblCapacity.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCapacity.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapacity.ForeColor = System.Drawing.Color.Navy
        Me.lblCapacity.Location = New System.Drawing.Point(24, 208)
        Me.lblCapacity.Name = "lblCapacity"
        Me.lblCapacity.Size = New System.Drawing.Size(63, 13)
        Me.lblCapacity.TabIndex = 120
        Me.lblCapacity.Text = "Capacity"
        '
        'txtCapacity
        '
        Me.txtCapacity.BackColor = System.Drawing.Color.White
        Me.txtCapacity.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapacity.ForeColor = System.Drawing.Color.Black
        Me.txtCapacity.Location = New System.Drawing.Point(144, 208)
        Me.txtCapacity.MaxLength = 25
        Me.txtCapacity.Name = "txtCapacity"
        Me.txtCapacity.Size = New System.Drawing.Size(168, 21)
        Me.txtCapacity.TabIndex = 99
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(24, 152)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 118
        Me.Label12.Text = "SBI No"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(24, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 13)
        Me.Label11.TabIndex = 117
        Me.Label11.Text = "Sales Tax No"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(24, 176)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 115
        Me.Label2.Text = "Reg. No"
        '
        'txtSBINo
        '
        Me.txtSBINo.BackColor = System.Drawing.Color.White
        Me.txtSBINo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSBINo.ForeColor = System.Drawing.Color.Black
        Me.txtSBINo.Location = New System.Drawing.Point(144, 152)
        Me.txtSBINo.MaxLength = 25
        Me.txtSBINo.Name = "txtSBINo"
        Me.txtSBINo.Size = New System.Drawing.Size(168, 21)
        Me.txtSBINo.TabIndex = 95
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(24, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 114
        Me.Label4.Text = "IAC No"
        '
        'txtIACNo
        '
        Me.txtIACNo.BackColor = System.Drawing.Color.White
        Me.txtIACNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIACNo.ForeColor = System.Drawing.Color.Black
        Me.txtIACNo.Location = New System.Drawing.Point(144, 120)
        Me.txtIACNo.MaxLength = 25
        Me.txtIACNo.Name = "txtIACNo"
        Me.txtIACNo.Size = New System.Drawing.Size(168, 21)
        Me.txtIACNo.TabIndex = 94
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(24, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "Central Tax No"
        '
        'txtCentralTaxNo
        '
        Me.txtCentralTaxNo.BackColor = System.Drawing.Color.White
        Me.txtCentralTaxNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCentralTaxNo.ForeColor = System.Drawing.Color.Black
        Me.txtCentralTaxNo.Location = New System.Drawing.Point(144, 72)
        Me.txtCentralTaxNo.MaxLength = 25
        Me.txtCentralTaxNo.Name = "txtCentralTaxNo"
        Me.txtCentralTaxNo.Size = New System.Drawing.Size(168, 21)
        Me.txtCentralTaxNo.TabIndex = 92
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(24, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 112
        Me.Label6.Text = "Area Code"
        '
        'txtAreaCode
        '
        Me.txtAreaCode.BackColor = System.Drawing.Color.White
        Me.txtAreaCode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAreaCode.ForeColor = System.Drawing.Color.Black
        Me.txtAreaCode.Location = New System.Drawing.Point(144, 96)
        Me.txtAreaCode.MaxLength = 20
        Me.txtAreaCode.Name = "txtAreaCode"
        Me.txtAreaCode.Size = New System.Drawing.Size(168, 21)
        Me.txtAreaCode.TabIndex = 93
        '
        'txtSalesTaxNo
        '
        Me.txtSalesTaxNo.BackColor = System.Drawing.Color.White
        Me.txtSalesTaxNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalesTaxNo.ForeColor = System.Drawing.Color.Black
        Me.txtSalesTaxNo.Location = New System.Drawing.Point(144, 40)
        Me.txtSalesTaxNo.MaxLength = 25
        Me.txtSalesTaxNo.Name = "txtSalesTaxNo"
        Me.txtSalesTaxNo.Size = New System.Drawing.Size(168, 21)
        Me.txtSalesTaxNo.TabIndex = 91
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.txtPFCode)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.txtSBINo)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.txtIACNo)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.lblCapacityC)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.txtCentralTaxNo)
        Me.Panel6.Controls.Add(Me.txtAreaCode)
        Me.Panel6.Controls.Add(Me.lblCapacity)
        Me.Panel6.Controls.Add(Me.LblTInno)
        Me.Panel6.Controls.Add(Me.TxtTinNo)
        Me.Panel6.Controls.Add(Me.txtCapacity)
        Me.Panel6.Controls.Add(Me.txtSalesTaxNo)
        Me.Panel6.Controls.Add(Me.Label12)
        Me.Panel6.Controls.Add(Me.lblPFCode)
        Me.Panel6.Controls.Add(Me.lblESICode)
        Me.Panel6.Controls.Add(Me.txtESICode)
        Me.Panel6.Location = New System.Drawing.Point(31, 387)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(44, 19)
        Me.Panel6.TabIndex = 142
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(572, 18)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 143
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'pnlCat
        '
        Me.pnlCat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCat.Controls.Add(Me.btnCatLoad)
        Me.pnlCat.Controls.Add(Me.btnCatClose)
        Me.pnlCat.Controls.Add(Me.CatListView)
        Me.pnlCat.Location = New System.Drawing.Point(212, 105)
        Me.pnlCat.Name = "pnlCat"
        Me.pnlCat.Size = New System.Drawing.Size(318, 258)
        Me.pnlCat.TabIndex = 145
        Me.pnlCat.Visible = False
        '
        'btnCatLoad
        '
        Me.btnCatLoad.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnCatLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCatLoad.ForeColor = System.Drawing.Color.White
        Me.btnCatLoad.Location = New System.Drawing.Point(84, 233)
        Me.btnCatLoad.Name = "btnCatLoad"
        Me.btnCatLoad.Size = New System.Drawing.Size(68, 25)
        Me.btnCatLoad.TabIndex = 96
        Me.btnCatLoad.Text = "OK"
        Me.btnCatLoad.UseVisualStyleBackColor = False
        '
        'btnCatClose
        '
        Me.btnCatClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnCatClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCatClose.ForeColor = System.Drawing.Color.White
        Me.btnCatClose.Location = New System.Drawing.Point(158, 232)
        Me.btnCatClose.Name = "btnCatClose"
        Me.btnCatClose.Size = New System.Drawing.Size(68, 25)
        Me.btnCatClose.TabIndex = 94
        Me.btnCatClose.Text = "Close"
        Me.btnCatClose.UseVisualStyleBackColor = False
        '
        'CatListView
        '
        Me.CatListView.AllowColumnReorder = True
        Me.CatListView.AllowDrop = True
        Me.CatListView.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CatListView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CatListView.CheckBoxes = True
        Me.CatListView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CatListView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CatListView.FullRowSelect = True
        Me.CatListView.GridLines = True
        Me.CatListView.HideSelection = False
        Me.CatListView.HoverSelection = True
        Me.CatListView.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.CatListView.Location = New System.Drawing.Point(3, 12)
        Me.CatListView.Name = "CatListView"
        Me.CatListView.Size = New System.Drawing.Size(311, 220)
        Me.CatListView.TabIndex = 82
        Me.CatListView.UseCompatibleStateImageBehavior = False
        '
        'frmMaster
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(705, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlCat)
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtFocus)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.Panel6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company Master"
        Me.Panel1.ResumeLayout(False)
        Me.pnlcountry.ResumeLayout(False)
        Me.PanelBankSelection.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabBank.ResumeLayout(False)
        Me.Grbbank.ResumeLayout(False)
        Me.Grbbank.PerformLayout()
        CType(Me.GridBankDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCountry.ResumeLayout(False)
        Me.TabCountry.PerformLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCategory.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.GrdCategory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabRegandVAT.ResumeLayout(False)
        CType(Me.GrdRegAndVatDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlMailSetting.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnlCat.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
