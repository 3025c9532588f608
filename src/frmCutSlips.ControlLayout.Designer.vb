Partial Class frmCutSlips
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtWarp As System.Windows.Forms.TextBox
    Private WithEvents ImgLst As System.Windows.Forms.ImageList
    Friend WithEvents txtMulti As System.Windows.Forms.TextBox
    Friend WithEvents chkWeft As System.Windows.Forms.CheckBox
    Friend WithEvents chkMulti As System.Windows.Forms.CheckBox
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton12 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton13 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton14 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton15 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton16 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton17 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton18 As System.Windows.Forms.ToolBarButton
    Public WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents fraenquiry As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents blnFabAdd As System.Windows.Forms.Button
    Public WithEvents grdFabDetails As AxFPSpread.AxvaSpread
    Friend WithEvents TabAssort As System.Windows.Forms.TabPage
    Public WithEvents GrdAssort As AxFPSpreadADO.AxfpSpread
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChckDirectPrnt As System.Windows.Forms.CheckBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents txtSampleType As System.Windows.Forms.TextBox
    Public WithEvents txtCompany As System.Windows.Forms.TextBox
    Public WithEvents lblFabrictype As System.Windows.Forms.Label
    Public WithEvents lblcountry As System.Windows.Forms.Label
    Public WithEvents txtGarDesc As System.Windows.Forms.TextBox
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents txtStyle As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtCutSlipDt As System.Windows.Forms.DateTimePicker
    Public WithEvents txtCutSlipNo As System.Windows.Forms.TextBox
    Public WithEvents lblCutSlipNo As System.Windows.Forms.Label
    Public WithEvents txtBuyer As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents txtImporter As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtCountry As System.Windows.Forms.TextBox
    Public WithEvents lblUser As System.Windows.Forms.Label
    Public WithEvents txtLabel As System.Windows.Forms.TextBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents txtAgent As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents OptWoven As System.Windows.Forms.RadioButton
    Public WithEvents OptKnitted As System.Windows.Forms.RadioButton
    Public WithEvents txtJobNo As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents txtSampTime As System.Windows.Forms.DateTimePicker
    Public WithEvents txtWgt As System.Windows.Forms.TextBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents txtGSM As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents txtFabType As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents lblCaption As System.Windows.Forms.Label
    Public WithEvents LabCaption As System.Windows.Forms.Label
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton19 As System.Windows.Forms.ToolBarButton
    Public WithEvents txtBoxNo As System.Windows.Forms.TextBox
    Public WithEvents lblBoxNo As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCutSlips))
        Me.txtWarp = New System.Windows.Forms.TextBox()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.txtMulti = New System.Windows.Forms.TextBox()
        Me.chkWeft = New System.Windows.Forms.CheckBox()
        Me.chkMulti = New System.Windows.Forms.CheckBox()
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton12 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton13 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton14 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton15 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton16 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton17 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton18 = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.fraenquiry = New System.Windows.Forms.GroupBox()
        Me.tabmain = New System.Windows.Forms.TabControl()
        Me.TabFabric = New System.Windows.Forms.TabPage()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.blnFabSub = New System.Windows.Forms.Button()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.blnFabAdd = New System.Windows.Forms.Button()
        Me.grdFabDetails = New AxFPSpread.AxvaSpread()
        Me.TabAssort = New System.Windows.Forms.TabPage()
        Me.GrdAssort = New AxFPSpreadADO.AxfpSpread()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChckDirectPrnt = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSampleType = New System.Windows.Forms.TextBox()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.lblFabrictype = New System.Windows.Forms.Label()
        Me.lblcountry = New System.Windows.Forms.Label()
        Me.txtGarDesc = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtStyle = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCutSlipDt = New System.Windows.Forms.DateTimePicker()
        Me.txtCutSlipNo = New System.Windows.Forms.TextBox()
        Me.lblCutSlipNo = New System.Windows.Forms.Label()
        Me.txtBuyer = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtImporter = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.txtLabel = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtAgent = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.OptWoven = New System.Windows.Forms.RadioButton()
        Me.OptKnitted = New System.Windows.Forms.RadioButton()
        Me.txtJobNo = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSampTime = New System.Windows.Forms.DateTimePicker()
        Me.KnittedFrame = New System.Windows.Forms.GroupBox()
        Me.txtWgt = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtGSM = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtFabType = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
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
        Me.ToolBarButton19 = New System.Windows.Forms.ToolBarButton()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LabCaption = New System.Windows.Forms.Label()
        Me.OFDImage = New System.Windows.Forms.OpenFileDialog()
        Me.LabelTrackChanges = New System.Windows.Forms.Label()
        Me.lblBoxNo = New System.Windows.Forms.Label()
        Me.txtBoxNo = New System.Windows.Forms.TextBox()
        Me.fraenquiry.SuspendLayout()
        Me.tabmain.SuspendLayout()
        Me.TabFabric.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.grdFabDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAssort.SuspendLayout()
        CType(Me.GrdAssort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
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
        Me.ImgLst.ImageSize = New System.Drawing.Size(17, 17)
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
        Me.fraenquiry.Size = New System.Drawing.Size(1043, 497)
        Me.fraenquiry.TabIndex = 127
        Me.fraenquiry.TabStop = False
        '
        'tabmain
        '
        Me.tabmain.Controls.Add(Me.TabFabric)
        Me.tabmain.Controls.Add(Me.TabAssort)
        Me.tabmain.HotTrack = True
        Me.tabmain.Location = New System.Drawing.Point(4, 110)
        Me.tabmain.Name = "tabmain"
        Me.tabmain.SelectedIndex = 0
        Me.tabmain.Size = New System.Drawing.Size(1033, 293)
        Me.tabmain.TabIndex = 23
        '
        'TabFabric
        '
        Me.TabFabric.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabFabric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabFabric.Controls.Add(Me.Label43)
        Me.TabFabric.Controls.Add(Me.GroupBox8)
        Me.TabFabric.Controls.Add(Me.grdFabDetails)
        Me.TabFabric.Location = New System.Drawing.Point(4, 22)
        Me.TabFabric.Name = "TabFabric"
        Me.TabFabric.Size = New System.Drawing.Size(1025, 267)
        Me.TabFabric.TabIndex = 2
        Me.TabFabric.Text = "Fabric Details"
        Me.TabFabric.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label43.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(28, 49)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(15, 13)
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
        Me.grdFabDetails.Size = New System.Drawing.Size(997, 178)
        Me.grdFabDetails.TabIndex = 22
        '
        'TabAssort
        '
        Me.TabAssort.Controls.Add(Me.GrdAssort)
        Me.TabAssort.Location = New System.Drawing.Point(4, 22)
        Me.TabAssort.Name = "TabAssort"
        Me.TabAssort.Size = New System.Drawing.Size(1025, 267)
        Me.TabAssort.TabIndex = 3
        Me.TabAssort.Text = "Assort Detail"
        Me.TabAssort.UseVisualStyleBackColor = True
        '
        'GrdAssort
        '
        Me.GrdAssort.DataSource = Nothing
        Me.GrdAssort.Location = New System.Drawing.Point(16, 14)
        Me.GrdAssort.Name = "GrdAssort"
        Me.GrdAssort.OcxState = CType(resources.GetObject("GrdAssort.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdAssort.Size = New System.Drawing.Size(529, 141)
        Me.GrdAssort.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChckDirectPrnt)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtSampleType)
        Me.GroupBox1.Controls.Add(Me.txtCompany)
        Me.GroupBox1.Controls.Add(Me.lblFabrictype)
        Me.GroupBox1.Controls.Add(Me.lblcountry)
        Me.GroupBox1.Controls.Add(Me.txtGarDesc)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtStyle)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtCutSlipDt)
        Me.GroupBox1.Controls.Add(Me.txtBoxNo)
        Me.GroupBox1.Controls.Add(Me.lblBoxNo)
        Me.GroupBox1.Controls.Add(Me.txtCutSlipNo)
        Me.GroupBox1.Controls.Add(Me.lblCutSlipNo)
        Me.GroupBox1.Controls.Add(Me.txtBuyer)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1030, 97)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'ChckDirectPrnt
        '
        Me.ChckDirectPrnt.AutoSize = True
        Me.ChckDirectPrnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChckDirectPrnt.Location = New System.Drawing.Point(936, 64)
        Me.ChckDirectPrnt.Name = "ChckDirectPrnt"
        Me.ChckDirectPrnt.Size = New System.Drawing.Size(90, 17)
        Me.ChckDirectPrnt.TabIndex = 178
        Me.ChckDirectPrnt.Text = "Direct Print"
        Me.ChckDirectPrnt.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(47, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 177
        Me.Label4.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(47, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 176
        Me.Label3.Text = "*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(446, 59)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 177
        Me.Label10.Text = "*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(441, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 176
        Me.Label9.Text = "*"
        '
        'txtSampleType
        '
        Me.txtSampleType.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSampleType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSampleType.Location = New System.Drawing.Point(467, 39)
        Me.txtSampleType.Name = "txtSampleType"
        Me.txtSampleType.Size = New System.Drawing.Size(264, 20)
        Me.txtSampleType.TabIndex = 145
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(467, 14)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(264, 20)
        Me.txtCompany.TabIndex = 11
        '
        'lblFabrictype
        '
        Me.lblFabrictype.AutoSize = True
        Me.lblFabrictype.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFabrictype.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFabrictype.Location = New System.Drawing.Point(352, 15)
        Me.lblFabrictype.Name = "lblFabrictype"
        Me.lblFabrictype.Size = New System.Drawing.Size(67, 13)
        Me.lblFabrictype.TabIndex = 28
        Me.lblFabrictype.Text = "Company"
        '
        'lblcountry
        '
        Me.lblcountry.AutoSize = True
        Me.lblcountry.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblcountry.Location = New System.Drawing.Point(352, 65)
        Me.lblcountry.Name = "lblcountry"
        Me.lblcountry.Size = New System.Drawing.Size(98, 13)
        Me.lblcountry.TabIndex = 34
        Me.lblcountry.Text = "Garment Desc"
        '
        'txtGarDesc
        '
        Me.txtGarDesc.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGarDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarDesc.Location = New System.Drawing.Point(467, 64)
        Me.txtGarDesc.Name = "txtGarDesc"
        Me.txtGarDesc.Size = New System.Drawing.Size(264, 20)
        Me.txtGarDesc.TabIndex = 13
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(352, 42)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(91, 13)
        Me.Label25.TabIndex = 70
        Me.Label25.Text = "Sample Type"
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Location = New System.Drawing.Point(100, 63)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(246, 20)
        Me.txtStyle.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(1, 67)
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
        Me.Label5.Location = New System.Drawing.Point(203, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Date."
        '
        'txtCutSlipDt
        '
        Me.txtCutSlipDt.AllowDrop = True
        Me.txtCutSlipDt.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtCutSlipDt.Location = New System.Drawing.Point(259, 13)
        Me.txtCutSlipDt.Name = "txtCutSlipDt"
        Me.txtCutSlipDt.Size = New System.Drawing.Size(87, 20)
        Me.txtCutSlipDt.TabIndex = 2
        '
        'txtCutSlipNo
        '
        Me.txtCutSlipNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCutSlipNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCutSlipNo.Location = New System.Drawing.Point(100, 13)
        Me.txtCutSlipNo.Name = "txtCutSlipNo"
        Me.txtCutSlipNo.Size = New System.Drawing.Size(95, 20)
        Me.txtCutSlipNo.TabIndex = 1
        Me.txtCutSlipNo.TabStop = False
        '
        'lblCutSlipNo
        '
        Me.lblCutSlipNo.AutoSize = True
        Me.lblCutSlipNo.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCutSlipNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCutSlipNo.Location = New System.Drawing.Point(1, 17)
        Me.lblCutSlipNo.Name = "lblCutSlipNo"
        Me.lblCutSlipNo.Size = New System.Drawing.Size(73, 13)
        Me.lblCutSlipNo.TabIndex = 36
        Me.lblCutSlipNo.Text = "CutSlip No"
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyer.Location = New System.Drawing.Point(100, 39)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(246, 20)
        Me.txtBuyer.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(1, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Buyer"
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
        Me.OptKnitted.Size = New System.Drawing.Size(72, 17)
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
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton19})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(1059, 41)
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
        'ToolBarButton19
        '
        Me.ToolBarButton19.ImageIndex = 9
        Me.ToolBarButton19.Name = "ToolBarButton19"
        Me.ToolBarButton19.Tag = "Print"
        Me.ToolBarButton19.Text = "Print"
        Me.ToolBarButton19.ToolTipText = "Print"
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = True
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.Navy
        Me.lblCaption.Location = New System.Drawing.Point(477, 9)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(67, 20)
        Me.lblCaption.TabIndex = 129
        Me.lblCaption.Text = "CutSlip"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabCaption)
        Me.Panel2.Location = New System.Drawing.Point(5, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1042, 20)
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
        Me.LabCaption.Size = New System.Drawing.Size(95, 15)
        Me.LabCaption.TabIndex = 0
        Me.LabCaption.Text = "        Dispatch"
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
        'lblBoxNo
        '
        Me.lblBoxNo.AutoSize = True
        Me.lblBoxNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoxNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBoxNo.Location = New System.Drawing.Point(738, 17)
        Me.lblBoxNo.Name = "lblBoxNo"
        Me.lblBoxNo.Size = New System.Drawing.Size(52, 13)
        Me.lblBoxNo.TabIndex = 36
        Me.lblBoxNo.Text = "Box No"
        '
        'txtBoxNo
        '
        Me.txtBoxNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBoxNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxNo.Location = New System.Drawing.Point(802, 13)
        Me.txtBoxNo.Name = "txtBoxNo"
        Me.txtBoxNo.Size = New System.Drawing.Size(95, 20)
        Me.txtBoxNo.TabIndex = 1
        Me.txtBoxNo.TabStop = False
        '
        'frmCutSlips
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1059, 521)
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
        Me.Name = "frmCutSlips"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CutSlip"
        Me.fraenquiry.ResumeLayout(False)
        Me.tabmain.ResumeLayout(False)
        Me.TabFabric.ResumeLayout(False)
        Me.TabFabric.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.grdFabDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAssort.ResumeLayout(False)
        CType(Me.GrdAssort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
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
End Class
