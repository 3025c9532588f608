Partial Public Class frmShedTA
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnColorAdd As System.Windows.Forms.Button
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents txtref As System.Windows.Forms.TextBox
    Friend WithEvents txtrefid As System.Windows.Forms.TextBox
    Friend WithEvents lvUsers As System.Windows.Forms.ListView
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCLose As System.Windows.Forms.Button
    Friend WithEvents UserName As System.Windows.Forms.ColumnHeader
    Friend WithEvents UserCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents Dept As System.Windows.Forms.ColumnHeader
    Friend WithEvents eid As System.Windows.Forms.ColumnHeader
    Friend WithEvents ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents pnlUser As System.Windows.Forms.Panel
    Friend WithEvents grdUser As AxFPSpread.AxvaSpread
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents errp1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblref As System.Windows.Forms.Label
    Friend WithEvents lbltrackno As System.Windows.Forms.Label
    Friend WithEvents lblseason As System.Windows.Forms.Label
    Friend WithEvents lblgarment As System.Windows.Forms.Label
    Friend WithEvents lblcountry As System.Windows.Forms.Label
    Friend WithEvents lblbuyer As System.Windows.Forms.Label
    Friend WithEvents lblcompany As System.Windows.Forms.Label
    Friend WithEvents cbClosed As System.Windows.Forms.CheckBox
    Friend WithEvents cbexcludesun As System.Windows.Forms.CheckBox
    Friend WithEvents lbexsun As System.Windows.Forms.ListBox
    Friend WithEvents Days As System.Windows.Forms.ColumnHeader
    Friend WithEvents PnlnewUser As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Grddetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chkdontshow As System.Windows.Forms.CheckBox
    Friend WithEvents chksnooze As System.Windows.Forms.CheckBox
    Friend WithEvents Chkcompleted As System.Windows.Forms.CheckBox
    Friend WithEvents optTemplate As System.Windows.Forms.RadioButton
    Friend WithEvents lblTemplate As System.Windows.Forms.Label
    Friend WithEvents txtTemplate As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RBtnOrderDt As System.Windows.Forms.RadioButton
    Friend WithEvents LblOrderDt As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RBtnShipDt As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DTPShift As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPPackage As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnImage As System.Windows.Forms.Button
    Friend WithEvents pnlPhotofront As System.Windows.Forms.Panel
    Friend WithEvents BtnClearImg As System.Windows.Forms.Button
    Friend WithEvents pbxPhoto As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnColorAdd = New System.Windows.Forms.Button
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.txtref = New System.Windows.Forms.TextBox
        Me.txtrefid = New System.Windows.Forms.TextBox
        Me.lvUsers = New System.Windows.Forms.ListView
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCLose = New System.Windows.Forms.Button
        Me.UserName = New System.Windows.Forms.ColumnHeader
        Me.UserCode = New System.Windows.Forms.ColumnHeader
        Me.Dept = New System.Windows.Forms.ColumnHeader
        Me.eid = New System.Windows.Forms.ColumnHeader
        Me.ID = New System.Windows.Forms.ColumnHeader
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.pnlUser = New System.Windows.Forms.Panel
        Me.grdUser = New AxFPSpread.AxvaSpread
        Me.Label12 = New System.Windows.Forms.Label
        Me.errp1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblref = New System.Windows.Forms.Label
        Me.lbltrackno = New System.Windows.Forms.Label
        Me.lblseason = New System.Windows.Forms.Label
        Me.lblgarment = New System.Windows.Forms.Label
        Me.lblcountry = New System.Windows.Forms.Label
        Me.lblbuyer = New System.Windows.Forms.Label
        Me.lblcompany = New System.Windows.Forms.Label
        Me.cbClosed = New System.Windows.Forms.CheckBox
        Me.cbexcludesun = New System.Windows.Forms.CheckBox
        Me.lbexsun = New System.Windows.Forms.ListBox
        Me.Days = New System.Windows.Forms.ColumnHeader
        Me.PnlnewUser = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Grddetails = New AxFPSpreadADO.AxfpSpread
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.chkdontshow = New System.Windows.Forms.CheckBox
        Me.chksnooze = New System.Windows.Forms.CheckBox
        Me.Chkcompleted = New System.Windows.Forms.CheckBox
        Me.optTemplate = New System.Windows.Forms.RadioButton
        Me.lblTemplate = New System.Windows.Forms.Label
        Me.txtTemplate = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RBtnOrderDt = New System.Windows.Forms.RadioButton
        Me.LblOrderDt = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.RBtnShipDt = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.DTPShift = New System.Windows.Forms.DateTimePicker
        Me.DTPPackage = New System.Windows.Forms.DateTimePicker
        Me.BtnImage = New System.Windows.Forms.Button
        Me.pnlPhotofront = New System.Windows.Forms.Panel
        Me.BtnClearImg = New System.Windows.Forms.Button
        Me.pbxPhoto = New System.Windows.Forms.PictureBox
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
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCaption = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtGarDesc = New System.Windows.Forms.TextBox
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.OptRegular = New System.Windows.Forms.RadioButton
        Me.optEnquiry = New System.Windows.Forms.RadioButton
        Me.optSample = New System.Windows.Forms.RadioButton
        Me.OptOthers = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSampDt = New System.Windows.Forms.DateTimePicker
        Me.txtSampNo = New System.Windows.Forms.TextBox
        Me.grpColor = New System.Windows.Forms.GroupBox
        Me.btColorSub = New System.Windows.Forms.Button
        CType(Me.grdUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grddetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.ImageIndex = 2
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
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.ImageIndex = 4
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
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Close"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Tag = ""
        Me.ToolBarButton9.Text = "Print"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(1000, 42)
        '
        'btnColorAdd
        '
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.TabIndex = 0
        Me.btnColorAdd.Location = New System.Drawing.Point(8, 46)
        Me.btnColorAdd.Size = New System.Drawing.Size(235, 22)
        Me.btnColorAdd.Text = "Color Add"
        '
        'txtSeason
        '
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.TabIndex = 1
        Me.txtSeason.Location = New System.Drawing.Point(253, 46)
        Me.txtSeason.Size = New System.Drawing.Size(235, 22)
        '
        'txtref
        '
        Me.txtref.Name = "txtref"
        Me.txtref.TabIndex = 2
        Me.txtref.Location = New System.Drawing.Point(498, 46)
        Me.txtref.Size = New System.Drawing.Size(235, 22)
        '
        'txtrefid
        '
        Me.txtrefid.Name = "txtrefid"
        Me.txtrefid.TabIndex = 3
        Me.txtrefid.Location = New System.Drawing.Point(743, 46)
        Me.txtrefid.Size = New System.Drawing.Size(235, 22)
        '
        'btnOk
        '
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 4
        Me.btnOk.Location = New System.Drawing.Point(8, 74)
        Me.btnOk.Size = New System.Drawing.Size(235, 22)
        Me.btnOk.Text = "Ok"
        '
        'btnCLose
        '
        Me.btnCLose.Name = "btnCLose"
        Me.btnCLose.TabIndex = 5
        Me.btnCLose.Location = New System.Drawing.Point(253, 74)
        Me.btnCLose.Size = New System.Drawing.Size(235, 22)
        Me.btnCLose.Text = "CLose"
        '
        'Panel4
        '
        Me.Panel4.Name = "Panel4"
        Me.Panel4.TabIndex = 6
        Me.Panel4.Location = New System.Drawing.Point(498, 74)
        Me.Panel4.Size = New System.Drawing.Size(235, 22)
        '
        'Label13
        '
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 7
        Me.Label13.Location = New System.Drawing.Point(743, 77)
        Me.Label13.Size = New System.Drawing.Size(98, 20)
        Me.Label13.Text = ""
        '
        'pnlUser
        '
        Me.pnlUser.Name = "pnlUser"
        Me.pnlUser.TabIndex = 8
        Me.pnlUser.Location = New System.Drawing.Point(8, 102)
        Me.pnlUser.Size = New System.Drawing.Size(235, 22)
        '
        'Label12
        '
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 9
        Me.Label12.Location = New System.Drawing.Point(253, 105)
        Me.Label12.Size = New System.Drawing.Size(98, 20)
        Me.Label12.Text = ""
        '
        'lblref
        '
        Me.lblref.Name = "lblref"
        Me.lblref.TabIndex = 10
        Me.lblref.Location = New System.Drawing.Point(498, 105)
        Me.lblref.Size = New System.Drawing.Size(98, 20)
        Me.lblref.Text = "lblref"
        '
        'lbltrackno
        '
        Me.lbltrackno.Name = "lbltrackno"
        Me.lbltrackno.TabIndex = 11
        Me.lbltrackno.Location = New System.Drawing.Point(743, 105)
        Me.lbltrackno.Size = New System.Drawing.Size(98, 20)
        Me.lbltrackno.Text = "lbltrackno"
        '
        'lblseason
        '
        Me.lblseason.Name = "lblseason"
        Me.lblseason.TabIndex = 12
        Me.lblseason.Location = New System.Drawing.Point(8, 133)
        Me.lblseason.Size = New System.Drawing.Size(98, 20)
        Me.lblseason.Text = "lblseason"
        '
        'lblgarment
        '
        Me.lblgarment.Name = "lblgarment"
        Me.lblgarment.TabIndex = 13
        Me.lblgarment.Location = New System.Drawing.Point(253, 133)
        Me.lblgarment.Size = New System.Drawing.Size(98, 20)
        Me.lblgarment.Text = "lblgarment"
        '
        'lblcountry
        '
        Me.lblcountry.Name = "lblcountry"
        Me.lblcountry.TabIndex = 14
        Me.lblcountry.Location = New System.Drawing.Point(498, 133)
        Me.lblcountry.Size = New System.Drawing.Size(98, 20)
        Me.lblcountry.Text = "lblcountry"
        '
        'lblbuyer
        '
        Me.lblbuyer.Name = "lblbuyer"
        Me.lblbuyer.TabIndex = 15
        Me.lblbuyer.Location = New System.Drawing.Point(743, 133)
        Me.lblbuyer.Size = New System.Drawing.Size(98, 20)
        Me.lblbuyer.Text = "lblbuyer"
        '
        'lblcompany
        '
        Me.lblcompany.Name = "lblcompany"
        Me.lblcompany.TabIndex = 16
        Me.lblcompany.Location = New System.Drawing.Point(8, 161)
        Me.lblcompany.Size = New System.Drawing.Size(98, 20)
        Me.lblcompany.Text = "lblcompany"
        '
        'cbClosed
        '
        Me.cbClosed.Name = "cbClosed"
        Me.cbClosed.TabIndex = 17
        Me.cbClosed.Location = New System.Drawing.Point(108, 158)
        Me.cbClosed.Size = New System.Drawing.Size(135, 22)
        Me.cbClosed.Text = "cb Closed"
        '
        'cbexcludesun
        '
        Me.cbexcludesun.Name = "cbexcludesun"
        Me.cbexcludesun.TabIndex = 18
        Me.cbexcludesun.Location = New System.Drawing.Point(253, 158)
        Me.cbexcludesun.Size = New System.Drawing.Size(235, 22)
        Me.cbexcludesun.Text = "cbexcludesun"
        '
        'lbexsun
        '
        Me.lbexsun.Name = "lbexsun"
        Me.lbexsun.TabIndex = 19
        Me.lbexsun.Location = New System.Drawing.Point(498, 158)
        Me.lbexsun.Size = New System.Drawing.Size(235, 22)
        '
        'PnlnewUser
        '
        Me.PnlnewUser.Name = "PnlnewUser"
        Me.PnlnewUser.TabIndex = 20
        Me.PnlnewUser.Location = New System.Drawing.Point(743, 158)
        Me.PnlnewUser.Size = New System.Drawing.Size(235, 22)
        '
        'Panel5
        '
        Me.Panel5.Name = "Panel5"
        Me.Panel5.TabIndex = 21
        Me.Panel5.Location = New System.Drawing.Point(8, 186)
        Me.Panel5.Size = New System.Drawing.Size(235, 22)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 22
        Me.Label1.Location = New System.Drawing.Point(253, 189)
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.Text = ""
        '
        'Button1
        '
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 23
        Me.Button1.Location = New System.Drawing.Point(498, 186)
        Me.Button1.Size = New System.Drawing.Size(235, 22)
        Me.Button1.Text = ""
        '
        'Button2
        '
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 24
        Me.Button2.Location = New System.Drawing.Point(743, 186)
        Me.Button2.Size = New System.Drawing.Size(235, 22)
        Me.Button2.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 25
        Me.Panel3.Location = New System.Drawing.Point(8, 214)
        Me.Panel3.Size = New System.Drawing.Size(235, 22)
        '
        'chkdontshow
        '
        Me.chkdontshow.Name = "chkdontshow"
        Me.chkdontshow.TabIndex = 26
        Me.chkdontshow.Location = New System.Drawing.Point(253, 214)
        Me.chkdontshow.Size = New System.Drawing.Size(235, 22)
        Me.chkdontshow.Text = "chkdontshow"
        '
        'chksnooze
        '
        Me.chksnooze.Name = "chksnooze"
        Me.chksnooze.TabIndex = 27
        Me.chksnooze.Location = New System.Drawing.Point(498, 214)
        Me.chksnooze.Size = New System.Drawing.Size(235, 22)
        Me.chksnooze.Text = "chksnooze"
        '
        'Chkcompleted
        '
        Me.Chkcompleted.Name = "Chkcompleted"
        Me.Chkcompleted.TabIndex = 28
        Me.Chkcompleted.Location = New System.Drawing.Point(743, 214)
        Me.Chkcompleted.Size = New System.Drawing.Size(235, 22)
        Me.Chkcompleted.Text = "Chkcompleted"
        '
        'optTemplate
        '
        Me.optTemplate.Name = "optTemplate"
        Me.optTemplate.TabIndex = 29
        Dim pnlRadio30 As New System.Windows.Forms.Panel
        pnlRadio30.Location = New System.Drawing.Point(8, 242)
        pnlRadio30.Size = New System.Drawing.Size(235, 24)
        Me.optTemplate.Location = New System.Drawing.Point(0, 0)
        Me.optTemplate.Size = New System.Drawing.Size(235, 22)
        Me.optTemplate.Text = "Template"
        pnlRadio30.Controls.Add(Me.optTemplate)
        Me.Controls.Add(pnlRadio30)
        '
        'lblTemplate
        '
        Me.lblTemplate.Name = "lblTemplate"
        Me.lblTemplate.TabIndex = 30
        Me.lblTemplate.Location = New System.Drawing.Point(253, 245)
        Me.lblTemplate.Size = New System.Drawing.Size(98, 20)
        Me.lblTemplate.Text = "Template"
        '
        'txtTemplate
        '
        Me.txtTemplate.Name = "txtTemplate"
        Me.txtTemplate.TabIndex = 31
        Me.txtTemplate.Location = New System.Drawing.Point(353, 242)
        Me.txtTemplate.Size = New System.Drawing.Size(135, 22)
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 32
        Me.Label2.Location = New System.Drawing.Point(498, 245)
        Me.Label2.Size = New System.Drawing.Size(98, 20)
        Me.Label2.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabIndex = 33
        Me.GroupBox3.Location = New System.Drawing.Point(743, 242)
        Me.GroupBox3.Size = New System.Drawing.Size(235, 22)
        Me.GroupBox3.Text = ""
        '
        'RBtnOrderDt
        '
        Me.RBtnOrderDt.Name = "RBtnOrderDt"
        Me.RBtnOrderDt.TabIndex = 34
        Dim pnlRadio35 As New System.Windows.Forms.Panel
        pnlRadio35.Location = New System.Drawing.Point(8, 270)
        pnlRadio35.Size = New System.Drawing.Size(235, 24)
        Me.RBtnOrderDt.Location = New System.Drawing.Point(0, 0)
        Me.RBtnOrderDt.Size = New System.Drawing.Size(235, 22)
        Me.RBtnOrderDt.Text = "RBtn Order Dt"
        pnlRadio35.Controls.Add(Me.RBtnOrderDt)
        Me.Controls.Add(pnlRadio35)
        '
        'LblOrderDt
        '
        Me.LblOrderDt.Name = "LblOrderDt"
        Me.LblOrderDt.TabIndex = 35
        Me.LblOrderDt.Location = New System.Drawing.Point(253, 273)
        Me.LblOrderDt.Size = New System.Drawing.Size(98, 20)
        Me.LblOrderDt.Text = "Order Dt"
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 36
        Me.Label4.Location = New System.Drawing.Point(498, 273)
        Me.Label4.Size = New System.Drawing.Size(98, 20)
        Me.Label4.Text = ""
        '
        'RBtnShipDt
        '
        Me.RBtnShipDt.Name = "RBtnShipDt"
        Me.RBtnShipDt.TabIndex = 37
        Dim pnlRadio38 As New System.Windows.Forms.Panel
        pnlRadio38.Location = New System.Drawing.Point(743, 270)
        pnlRadio38.Size = New System.Drawing.Size(235, 24)
        Me.RBtnShipDt.Location = New System.Drawing.Point(0, 0)
        Me.RBtnShipDt.Size = New System.Drawing.Size(235, 22)
        Me.RBtnShipDt.Text = "RBtn Ship Dt"
        pnlRadio38.Controls.Add(Me.RBtnShipDt)
        Me.Controls.Add(pnlRadio38)
        '
        'GroupBox4
        '
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabIndex = 38
        Me.GroupBox4.Location = New System.Drawing.Point(8, 298)
        Me.GroupBox4.Size = New System.Drawing.Size(235, 22)
        Me.GroupBox4.Text = ""
        '
        'DTPShift
        '
        Me.DTPShift.Name = "DTPShift"
        Me.DTPShift.TabIndex = 39
        Me.DTPShift.Location = New System.Drawing.Point(253, 298)
        Me.DTPShift.Size = New System.Drawing.Size(235, 22)
        Me.DTPShift.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPShift.CustomFormat = "dd/MM/yyyy"
        '
        'DTPPackage
        '
        Me.DTPPackage.Name = "DTPPackage"
        Me.DTPPackage.TabIndex = 40
        Me.DTPPackage.Location = New System.Drawing.Point(498, 298)
        Me.DTPPackage.Size = New System.Drawing.Size(235, 22)
        Me.DTPPackage.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPPackage.CustomFormat = "dd/MM/yyyy"
        '
        'BtnImage
        '
        Me.BtnImage.Name = "BtnImage"
        Me.BtnImage.TabIndex = 41
        Me.BtnImage.Location = New System.Drawing.Point(743, 298)
        Me.BtnImage.Size = New System.Drawing.Size(235, 22)
        Me.BtnImage.Text = "Image"
        '
        'pnlPhotofront
        '
        Me.pnlPhotofront.Name = "pnlPhotofront"
        Me.pnlPhotofront.TabIndex = 42
        Me.pnlPhotofront.Location = New System.Drawing.Point(8, 326)
        Me.pnlPhotofront.Size = New System.Drawing.Size(235, 22)
        '
        'BtnClearImg
        '
        Me.BtnClearImg.Name = "BtnClearImg"
        Me.BtnClearImg.TabIndex = 43
        Me.BtnClearImg.Location = New System.Drawing.Point(253, 326)
        Me.BtnClearImg.Size = New System.Drawing.Size(235, 22)
        Me.BtnClearImg.Text = "Clear Img"
        '
        'pbxPhoto
        '
        Me.pbxPhoto.Name = "pbxPhoto"
        Me.pbxPhoto.TabIndex = 44
        Me.pbxPhoto.Location = New System.Drawing.Point(498, 326)
        Me.pbxPhoto.Size = New System.Drawing.Size(235, 22)
        '
        'Panel1
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 45
        Me.Panel1.Location = New System.Drawing.Point(743, 326)
        Me.Panel1.Size = New System.Drawing.Size(235, 22)
        '
        'Panel2
        '
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 46
        Me.Panel2.Location = New System.Drawing.Point(8, 354)
        Me.Panel2.Size = New System.Drawing.Size(235, 22)
        '
        'lblCaption
        '
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.TabIndex = 47
        Me.lblCaption.Location = New System.Drawing.Point(253, 357)
        Me.lblCaption.Size = New System.Drawing.Size(98, 20)
        Me.lblCaption.Text = "Caption"
        '
        'GroupBox1
        '
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 48
        Me.GroupBox1.Location = New System.Drawing.Point(498, 354)
        Me.GroupBox1.Size = New System.Drawing.Size(235, 22)
        Me.GroupBox1.Text = ""
        '
        'txtStyle
        '
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.TabIndex = 49
        Me.txtStyle.Location = New System.Drawing.Point(743, 354)
        Me.txtStyle.Size = New System.Drawing.Size(235, 22)
        '
        'Label8
        '
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 50
        Me.Label8.Location = New System.Drawing.Point(8, 385)
        Me.Label8.Size = New System.Drawing.Size(98, 20)
        Me.Label8.Text = ""
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.TabIndex = 51
        Me.txtOrderNo.Location = New System.Drawing.Point(108, 382)
        Me.txtOrderNo.Size = New System.Drawing.Size(135, 22)
        '
        'Label7
        '
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 52
        Me.Label7.Location = New System.Drawing.Point(253, 385)
        Me.Label7.Size = New System.Drawing.Size(98, 20)
        Me.Label7.Text = ""
        '
        'txtGarDesc
        '
        Me.txtGarDesc.Name = "txtGarDesc"
        Me.txtGarDesc.TabIndex = 53
        Me.txtGarDesc.Location = New System.Drawing.Point(353, 382)
        Me.txtGarDesc.Size = New System.Drawing.Size(135, 22)
        '
        'txtCountry
        '
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.TabIndex = 54
        Me.txtCountry.Location = New System.Drawing.Point(498, 382)
        Me.txtCountry.Size = New System.Drawing.Size(235, 22)
        '
        'txtBuyer
        '
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.TabIndex = 55
        Me.txtBuyer.Location = New System.Drawing.Point(743, 382)
        Me.txtBuyer.Size = New System.Drawing.Size(235, 22)
        '
        'txtCompany
        '
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.TabIndex = 56
        Me.txtCompany.Location = New System.Drawing.Point(8, 410)
        Me.txtCompany.Size = New System.Drawing.Size(235, 22)
        '
        'GroupBox2
        '
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 57
        Me.GroupBox2.Location = New System.Drawing.Point(253, 410)
        Me.GroupBox2.Size = New System.Drawing.Size(235, 22)
        Me.GroupBox2.Text = ""
        '
        'OptRegular
        '
        Me.OptRegular.Name = "OptRegular"
        Me.OptRegular.TabIndex = 58
        Dim pnlRadio59 As New System.Windows.Forms.Panel
        pnlRadio59.Location = New System.Drawing.Point(498, 410)
        pnlRadio59.Size = New System.Drawing.Size(235, 24)
        Me.OptRegular.Location = New System.Drawing.Point(0, 0)
        Me.OptRegular.Size = New System.Drawing.Size(58, 22)
        Me.OptRegular.Text = "Regular"
        pnlRadio59.Controls.Add(Me.OptRegular)
        Me.optEnquiry.Name = "optEnquiry"
        Me.optEnquiry.Location = New System.Drawing.Point(58, 0)
        Me.optEnquiry.Size = New System.Drawing.Size(58, 22)
        Me.optEnquiry.Text = "Enquiry"
        pnlRadio59.Controls.Add(Me.optEnquiry)
        Me.optSample.Name = "optSample"
        Me.optSample.Location = New System.Drawing.Point(117, 0)
        Me.optSample.Size = New System.Drawing.Size(58, 22)
        Me.optSample.Text = "Sample"
        pnlRadio59.Controls.Add(Me.optSample)
        Me.OptOthers.Name = "OptOthers"
        Me.OptOthers.Location = New System.Drawing.Point(176, 0)
        Me.OptOthers.Size = New System.Drawing.Size(58, 22)
        Me.OptOthers.Text = "Others"
        pnlRadio59.Controls.Add(Me.OptOthers)
        Me.Controls.Add(pnlRadio59)
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 59
        Me.Label5.Location = New System.Drawing.Point(743, 413)
        Me.Label5.Size = New System.Drawing.Size(98, 20)
        Me.Label5.Text = ""
        '
        'Label9
        '
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 60
        Me.Label9.Location = New System.Drawing.Point(8, 441)
        Me.Label9.Size = New System.Drawing.Size(98, 20)
        Me.Label9.Text = ""
        '
        'txtSampDt
        '
        Me.txtSampDt.Name = "txtSampDt"
        Me.txtSampDt.TabIndex = 61
        Me.txtSampDt.Location = New System.Drawing.Point(108, 438)
        Me.txtSampDt.Size = New System.Drawing.Size(135, 22)
        Me.txtSampDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtSampDt.CustomFormat = "dd/MM/yyyy"
        '
        'txtSampNo
        '
        Me.txtSampNo.Name = "txtSampNo"
        Me.txtSampNo.TabIndex = 62
        Me.txtSampNo.Location = New System.Drawing.Point(253, 438)
        Me.txtSampNo.Size = New System.Drawing.Size(235, 22)
        '
        'grpColor
        '
        Me.grpColor.Name = "grpColor"
        Me.grpColor.TabIndex = 63
        Me.grpColor.Location = New System.Drawing.Point(498, 438)
        Me.grpColor.Size = New System.Drawing.Size(235, 22)
        Me.grpColor.Text = "Color"
        '
        'btColorSub
        '
        Me.btColorSub.Name = "btColorSub"
        Me.btColorSub.TabIndex = 64
        Me.btColorSub.Location = New System.Drawing.Point(743, 438)
        Me.btColorSub.Size = New System.Drawing.Size(235, 22)
        Me.btColorSub.Text = "Color Sub"
        '
        'lvUsers
        '
        Me.lvUsers.Name = "lvUsers"
        Me.lvUsers.TabIndex = 65
        Me.lvUsers.Location = New System.Drawing.Point(8, 498)
        Me.lvUsers.Size = New System.Drawing.Size(980, 260)
        Me.UserName.Text = "User Name"
        Me.UserName.Width = 100
        Me.UserCode.Text = "User Code"
        Me.UserCode.Width = 100
        Me.Dept.Text = "Dept"
        Me.Dept.Width = 100
        Me.eid.Text = "eid"
        Me.eid.Width = 100
        Me.ID.Text = "ID"
        Me.ID.Width = 100
        Me.Days.Text = "Days"
        Me.Days.Width = 100
        Me.lvUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.UserName, Me.UserCode, Me.Dept, Me.eid, Me.ID, Me.Days})
        Me.lvUsers.View = System.Windows.Forms.View.Details
        Me.lvUsers.FullRowSelect = True
        '
        'grdUser
        '
        Me.grdUser.Name = "grdUser"
        Me.grdUser.TabIndex = 66
        Me.grdUser.Location = New System.Drawing.Point(8, 766)
        Me.grdUser.Size = New System.Drawing.Size(980, 260)
        '
        'Grddetails
        '
        Me.Grddetails.Name = "Grddetails"
        Me.Grddetails.TabIndex = 67
        Me.Grddetails.Location = New System.Drawing.Point(8, 1034)
        Me.Grddetails.Size = New System.Drawing.Size(980, 260)
        '
        'frmShedTA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.Grddetails)
        Me.Controls.Add(Me.grdUser)
        Me.Controls.Add(Me.lvUsers)
        Me.Controls.Add(Me.btColorSub)
        Me.Controls.Add(Me.grpColor)
        Me.Controls.Add(Me.txtSampNo)
        Me.Controls.Add(Me.txtSampDt)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.txtBuyer)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.txtGarDesc)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtOrderNo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtStyle)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pbxPhoto)
        Me.Controls.Add(Me.BtnClearImg)
        Me.Controls.Add(Me.pnlPhotofront)
        Me.Controls.Add(Me.BtnImage)
        Me.Controls.Add(Me.DTPPackage)
        Me.Controls.Add(Me.DTPShift)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LblOrderDt)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTemplate)
        Me.Controls.Add(Me.lblTemplate)
        Me.Controls.Add(Me.Chkcompleted)
        Me.Controls.Add(Me.chksnooze)
        Me.Controls.Add(Me.chkdontshow)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.PnlnewUser)
        Me.Controls.Add(Me.lbexsun)
        Me.Controls.Add(Me.cbexcludesun)
        Me.Controls.Add(Me.cbClosed)
        Me.Controls.Add(Me.lblcompany)
        Me.Controls.Add(Me.lblbuyer)
        Me.Controls.Add(Me.lblcountry)
        Me.Controls.Add(Me.lblgarment)
        Me.Controls.Add(Me.lblseason)
        Me.Controls.Add(Me.lbltrackno)
        Me.Controls.Add(Me.lblref)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.pnlUser)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.btnCLose)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.txtrefid)
        Me.Controls.Add(Me.txtref)
        Me.Controls.Add(Me.txtSeason)
        Me.Controls.Add(Me.btnColorAdd)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "frmShedTA"
        Me.Text = "Time and Action Schedule"
        CType(Me.grdUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grddetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
