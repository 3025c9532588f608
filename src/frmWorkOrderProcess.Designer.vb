<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkOrderProcess
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWorkOrderProcess))
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabCaption = New System.Windows.Forms.Label
        Me.pnlText = New System.Windows.Forms.Panel
        Me.chkLoad = New System.Windows.Forms.CheckBox
        Me.TxtRepIPO = New System.Windows.Forms.TextBox
        Me.LblRepIpo = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtipono = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblcompany = New System.Windows.Forms.Label
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.lblcountry = New System.Windows.Forms.Label
        Me.txtartno = New System.Windows.Forms.TextBox
        Me.lblArtno = New System.Windows.Forms.Label
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.lblseason = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtGarDesc = New System.Windows.Forms.TextBox
        Me.lblgarment = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grduser = New AxFPSpread.AxvaSpread
        Me.grpColor = New System.Windows.Forms.GroupBox
        Me.btColorSub = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnColorAdd = New System.Windows.Forms.Button
        Me.errp1 = New System.Windows.Forms.ErrorProvider
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblProd = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        Me.pnlText.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grduser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpColor.SuspendLayout()
        Me.SuspendLayout()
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
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.BackColor = System.Drawing.Color.FromArgb(CType(104, Byte), CType(126, Byte), CType(145, Byte))
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(44, 35)
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(804, 41)
        Me.tbrGeneral.TabIndex = 159
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.RoyalBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabCaption)
        Me.Panel2.Location = New System.Drawing.Point(209, 48)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(406, 20)
        Me.Panel2.TabIndex = 161
        '
        'LabCaption
        '
        Me.LabCaption.AutoSize = True
        Me.LabCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabCaption.ForeColor = System.Drawing.Color.Yellow
        Me.LabCaption.Image = CType(resources.GetObject("LabCaption.Image"), System.Drawing.Image)
        Me.LabCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabCaption.Location = New System.Drawing.Point(-4, 0)
        Me.LabCaption.Name = "LabCaption"
        Me.LabCaption.Size = New System.Drawing.Size(219, 17)
        Me.LabCaption.TabIndex = 0
        Me.LabCaption.Text = "          TARGET - Work Order Process"
        '
        'pnlText
        '
        Me.pnlText.BackColor = System.Drawing.Color.Bisque
        Me.pnlText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlText.Controls.Add(Me.chkLoad)
        Me.pnlText.Controls.Add(Me.TxtRepIPO)
        Me.pnlText.Controls.Add(Me.LblRepIpo)
        Me.pnlText.Controls.Add(Me.Label1)
        Me.pnlText.Controls.Add(Me.txtipono)
        Me.pnlText.Controls.Add(Me.txtCompany)
        Me.pnlText.Controls.Add(Me.lblcompany)
        Me.pnlText.Controls.Add(Me.txtCountry)
        Me.pnlText.Controls.Add(Me.lblcountry)
        Me.pnlText.Controls.Add(Me.txtartno)
        Me.pnlText.Controls.Add(Me.lblArtno)
        Me.pnlText.Controls.Add(Me.txtSeason)
        Me.pnlText.Controls.Add(Me.lblseason)
        Me.pnlText.Controls.Add(Me.txtStyle)
        Me.pnlText.Controls.Add(Me.Label8)
        Me.pnlText.Controls.Add(Me.txtOrderNo)
        Me.pnlText.Controls.Add(Me.Label11)
        Me.pnlText.Controls.Add(Me.txtGarDesc)
        Me.pnlText.Controls.Add(Me.lblgarment)
        Me.pnlText.Controls.Add(Me.txtBuyer)
        Me.pnlText.Controls.Add(Me.lblBuyer)
        Me.pnlText.Location = New System.Drawing.Point(5, 3)
        Me.pnlText.Name = "pnlText"
        Me.pnlText.Size = New System.Drawing.Size(394, 176)
        Me.pnlText.TabIndex = 0
        '
        'chkLoad
        '
        Me.chkLoad.Location = New System.Drawing.Point(200, 53)
        Me.chkLoad.Name = "chkLoad"
        Me.chkLoad.Size = New System.Drawing.Size(116, 15)
        Me.chkLoad.TabIndex = 92
        Me.chkLoad.Text = "Load All Process"
        '
        'TxtRepIPO
        '
        Me.TxtRepIPO.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TxtRepIPO.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRepIPO.Location = New System.Drawing.Point(90, 76)
        Me.TxtRepIPO.Name = "TxtRepIPO"
        Me.TxtRepIPO.Size = New System.Drawing.Size(107, 21)
        Me.TxtRepIPO.TabIndex = 91
        Me.TxtRepIPO.Text = ""
        '
        'LblRepIpo
        '
        Me.LblRepIpo.AutoSize = True
        Me.LblRepIpo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblRepIpo.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRepIpo.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.LblRepIpo.Location = New System.Drawing.Point(18, 77)
        Me.LblRepIpo.Name = "LblRepIpo"
        Me.LblRepIpo.Size = New System.Drawing.Size(65, 16)
        Me.LblRepIpo.TabIndex = 90
        Me.LblRepIpo.Text = "Repeat IPO"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 16)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "IPO No"
        '
        'txtipono
        '
        Me.txtipono.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtipono.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtipono.Location = New System.Drawing.Point(90, 51)
        Me.txtipono.Name = "txtipono"
        Me.txtipono.Size = New System.Drawing.Size(107, 21)
        Me.txtipono.TabIndex = 2
        Me.txtipono.Text = ""
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCompany.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(90, 4)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(241, 21)
        Me.txtCompany.TabIndex = 0
        Me.txtCompany.Text = ""
        '
        'lblcompany
        '
        Me.lblcompany.AutoSize = True
        Me.lblcompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblcompany.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcompany.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.lblcompany.Location = New System.Drawing.Point(18, 4)
        Me.lblcompany.Name = "lblcompany"
        Me.lblcompany.Size = New System.Drawing.Size(56, 16)
        Me.lblcompany.TabIndex = 87
        Me.lblcompany.Text = "Company"
        '
        'txtCountry
        '
        Me.txtCountry.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCountry.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCountry.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountry.Location = New System.Drawing.Point(270, 148)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(101, 21)
        Me.txtCountry.TabIndex = 8
        Me.txtCountry.Text = ""
        '
        'lblcountry
        '
        Me.lblcountry.AutoSize = True
        Me.lblcountry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblcountry.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcountry.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.lblcountry.Location = New System.Drawing.Point(198, 150)
        Me.lblcountry.Name = "lblcountry"
        Me.lblcountry.Size = New System.Drawing.Size(48, 16)
        Me.lblcountry.TabIndex = 85
        Me.lblcountry.Text = "Country"
        '
        'txtartno
        '
        Me.txtartno.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtartno.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtartno.Location = New System.Drawing.Point(267, 73)
        Me.txtartno.Name = "txtartno"
        Me.txtartno.Size = New System.Drawing.Size(107, 21)
        Me.txtartno.TabIndex = 5
        Me.txtartno.Text = ""
        '
        'lblArtno
        '
        Me.lblArtno.AutoSize = True
        Me.lblArtno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblArtno.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtno.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.lblArtno.Location = New System.Drawing.Point(200, 75)
        Me.lblArtno.Name = "lblArtno"
        Me.lblArtno.Size = New System.Drawing.Size(39, 16)
        Me.lblArtno.TabIndex = 82
        Me.lblArtno.Text = "Art No"
        '
        'txtSeason
        '
        Me.txtSeason.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSeason.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSeason.Location = New System.Drawing.Point(90, 149)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(102, 21)
        Me.txtSeason.TabIndex = 7
        Me.txtSeason.Text = ""
        '
        'lblseason
        '
        Me.lblseason.AutoSize = True
        Me.lblseason.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblseason.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblseason.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.lblseason.Location = New System.Drawing.Point(18, 155)
        Me.lblseason.Name = "lblseason"
        Me.lblseason.Size = New System.Drawing.Size(44, 16)
        Me.lblseason.TabIndex = 80
        Me.lblseason.Text = "Season"
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStyle.Location = New System.Drawing.Point(90, 100)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(108, 21)
        Me.txtStyle.TabIndex = 4
        Me.txtStyle.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label8.Location = New System.Drawing.Point(18, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 16)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "Style"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtOrderNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderNo.Location = New System.Drawing.Point(267, 100)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(107, 21)
        Me.txtOrderNo.TabIndex = 3
        Me.txtOrderNo.Text = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label11.Location = New System.Drawing.Point(199, 103)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.TabIndex = 76
        Me.Label11.Text = "Order No."
        '
        'txtGarDesc
        '
        Me.txtGarDesc.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGarDesc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGarDesc.Location = New System.Drawing.Point(90, 124)
        Me.txtGarDesc.Name = "txtGarDesc"
        Me.txtGarDesc.Size = New System.Drawing.Size(240, 21)
        Me.txtGarDesc.TabIndex = 6
        Me.txtGarDesc.Text = ""
        '
        'lblgarment
        '
        Me.lblgarment.AutoSize = True
        Me.lblgarment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblgarment.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgarment.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.lblgarment.Location = New System.Drawing.Point(18, 128)
        Me.lblgarment.Name = "lblgarment"
        Me.lblgarment.Size = New System.Drawing.Size(51, 16)
        Me.lblgarment.TabIndex = 75
        Me.lblgarment.Text = "Garment"
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuyer.Location = New System.Drawing.Point(90, 27)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(240, 21)
        Me.txtBuyer.TabIndex = 1
        Me.txtBuyer.Text = ""
        '
        'lblBuyer
        '
        Me.lblBuyer.AutoSize = True
        Me.lblBuyer.BackColor = System.Drawing.Color.Bisque
        Me.lblBuyer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBuyer.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.lblBuyer.Location = New System.Drawing.Point(18, 27)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(36, 16)
        Me.lblBuyer.TabIndex = 11
        Me.lblBuyer.Text = "Buyer"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SeaShell
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.pnlText)
        Me.Panel1.Controls.Add(Me.grduser)
        Me.Panel1.Controls.Add(Me.grpColor)
        Me.Panel1.Location = New System.Drawing.Point(209, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(406, 438)
        Me.Panel1.TabIndex = 163
        '
        'grduser
        '
        Me.grduser.ContainingControl = Me
        Me.grduser.Location = New System.Drawing.Point(5, 184)
        Me.grduser.Name = "grduser"
        Me.grduser.OcxState = CType(resources.GetObject("grduser.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grduser.Size = New System.Drawing.Size(396, 221)
        Me.grduser.TabIndex = 9
        '
        'grpColor
        '
        Me.grpColor.BackColor = System.Drawing.Color.Gainsboro
        Me.grpColor.Controls.Add(Me.btColorSub)
        Me.grpColor.Controls.Add(Me.btnColorAdd)
        Me.grpColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpColor.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(64, Byte), CType(0, Byte))
        Me.grpColor.Location = New System.Drawing.Point(5, 401)
        Me.grpColor.Name = "grpColor"
        Me.grpColor.Size = New System.Drawing.Size(394, 32)
        Me.grpColor.TabIndex = 137
        Me.grpColor.TabStop = False
        '
        'btColorSub
        '
        Me.btColorSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btColorSub.ForeColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.btColorSub.ImageIndex = 1
        Me.btColorSub.ImageList = Me.ImageList1
        Me.btColorSub.Location = New System.Drawing.Point(28, 9)
        Me.btColorSub.Name = "btColorSub"
        Me.btColorSub.Size = New System.Drawing.Size(26, 19)
        Me.btColorSub.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnColorAdd
        '
        Me.btnColorAdd.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.btnColorAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColorAdd.ForeColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.btnColorAdd.Image = CType(resources.GetObject("btnColorAdd.Image"), System.Drawing.Image)
        Me.btnColorAdd.Location = New System.Drawing.Point(6, 11)
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.Size = New System.Drawing.Size(24, 17)
        Me.btnColorAdd.TabIndex = 0
        '
        'errp1
        '
        Me.errp1.ContainerControl = Me
        '
        'ImageList3
        '
        Me.ImageList3.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        '
        'imgIcon
        '
        Me.imgIcon.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgIcon.ImageSize = New System.Drawing.Size(20, 20)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'lblProd
        '
        Me.lblProd.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProd.ForeColor = System.Drawing.Color.Maroon
        Me.lblProd.Location = New System.Drawing.Point(410, 16)
        Me.lblProd.Name = "lblProd"
        Me.lblProd.Size = New System.Drawing.Size(312, 18)
        Me.lblProd.TabIndex = 164
        Me.lblProd.Text = "P r o d u c t i o n S t a r t e d . . ."
        Me.lblProd.Visible = False
        '
        'frmWorkOrderProcess
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(104, Byte), CType(126, Byte), CType(145, Byte))
        Me.ClientSize = New System.Drawing.Size(804, 585)
        Me.Controls.Add(Me.lblProd)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Name = "frmWorkOrderProcess"
        Me.Text = "Work Order Process"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.pnlText.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.grduser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpColor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabCaption As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblcompany As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents lblcountry As System.Windows.Forms.Label
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents lblseason As System.Windows.Forms.Label
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtGarDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblgarment As System.Windows.Forms.Label
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Friend WithEvents txtartno As System.Windows.Forms.TextBox
    Friend WithEvents lblArtno As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grduser As AxFPSpread.AxvaSpread
    Friend WithEvents txtipono As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlText As System.Windows.Forms.Panel
    Friend WithEvents errp1 As System.Windows.Forms.ErrorProvider
    Public WithEvents ImageList3 As System.Windows.Forms.ImageList
    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents grpColor As System.Windows.Forms.GroupBox
    Friend WithEvents btColorSub As System.Windows.Forms.Button
    Friend WithEvents btnColorAdd As System.Windows.Forms.Button
    Public WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents TxtRepIPO As System.Windows.Forms.TextBox
    Friend WithEvents LblRepIpo As System.Windows.Forms.Label
    Friend WithEvents lblProd As System.Windows.Forms.Label
    Friend WithEvents chkLoad As System.Windows.Forms.CheckBox
#End Region
End Class
