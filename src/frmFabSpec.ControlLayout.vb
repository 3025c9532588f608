#Region "Imports..."

Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic

#End Region

Partial Public Class frmFabSpec
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFabSpec))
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.OptOthers = New System.Windows.Forms.RadioButton
        Me.OptSample = New System.Windows.Forms.RadioButton
        Me.OptCosting = New System.Windows.Forms.RadioButton
        Me.cboWidthUnit = New System.Windows.Forms.ComboBox
        Me.cboSpecType = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.DtReqDt = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAllow = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkSameColor = New System.Windows.Forms.CheckBox
        Me.txtBleachText = New System.Windows.Forms.TextBox
        Me.chkBleach = New System.Windows.Forms.CheckBox
        Me.txtPrintText = New System.Windows.Forms.TextBox
        Me.chkPrint = New System.Windows.Forms.CheckBox
        Me.txtEmbText = New System.Windows.Forms.TextBox
        Me.chkEmb = New System.Windows.Forms.CheckBox
        Me.cboUnit = New System.Windows.Forms.ComboBox
        Me.txtProcessText = New System.Windows.Forms.TextBox
        Me.chkProcess = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboSource = New System.Windows.Forms.ComboBox
        Me.lblSource = New System.Windows.Forms.Label
        Me.ChkCreateItem = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.grdDetails = New AxFPSpread.AxvaSpread
        Me.Label26 = New System.Windows.Forms.Label
        Me.btnInsert = New System.Windows.Forms.Button
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtNominated = New System.Windows.Forms.TextBox
        Me.txtCons = New System.Windows.Forms.TextBox
        Me.lblCons = New System.Windows.Forms.Label
        Me.lblNom = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtCounts = New System.Windows.Forms.TextBox
        Me.txtPosition = New System.Windows.Forms.TextBox
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.txtReference = New System.Windows.Forms.TextBox
        Me.txtWeave = New System.Windows.Forms.TextBox
        Me.txtDesign = New System.Windows.Forms.TextBox
        Me.txtContent = New System.Windows.Forms.TextBox
        Me.txtQuality = New System.Windows.Forms.TextBox
        Me.txtFabCode = New System.Windows.Forms.TextBox
        Me.lblPos = New System.Windows.Forms.Label
        Me.lblWidth = New System.Windows.Forms.Label
        Me.lblReference = New System.Windows.Forms.Label
        Me.lblWeave = New System.Windows.Forms.Label
        Me.lblCount = New System.Windows.Forms.Label
        Me.lblContent = New System.Windows.Forms.Label
        Me.lblQuality = New System.Windows.Forms.Label
        Me.lblItemCode = New System.Windows.Forms.Label
        Me.lstColors = New System.Windows.Forms.ListView
        Me.lstSize = New System.Windows.Forms.ListView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtRepeat = New System.Windows.Forms.TextBox
        Me.lblTrimSpec = New System.Windows.Forms.LinkLabel
        Me.chkRep = New System.Windows.Forms.CheckBox
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.txtArtNo = New System.Windows.Forms.TextBox
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.txtIpoNo = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblIpoNo = New System.Windows.Forms.Label
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.fpFabric = New AxFPSpread.AxvaSpread
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.fpFabric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(804, 39)
        Me.tbrGeneral.TabIndex = 107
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
        Me.ToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search A Record"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(16, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(772, 468)
        Me.Panel1.TabIndex = 108
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.OptCosting)
        Me.GroupBox2.Controls.Add(Me.OptOthers)
        Me.GroupBox2.Controls.Add(Me.OptSample)
        Me.GroupBox2.Controls.Add(Me.cboWidthUnit)
        Me.GroupBox2.Controls.Add(Me.cboSpecType)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.DtReqDt)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtAllow)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.chkSameColor)
        Me.GroupBox2.Controls.Add(Me.txtBleachText)
        Me.GroupBox2.Controls.Add(Me.chkBleach)
        Me.GroupBox2.Controls.Add(Me.txtPrintText)
        Me.GroupBox2.Controls.Add(Me.chkPrint)
        Me.GroupBox2.Controls.Add(Me.txtEmbText)
        Me.GroupBox2.Controls.Add(Me.chkEmb)
        Me.GroupBox2.Controls.Add(Me.cboUnit)
        Me.GroupBox2.Controls.Add(Me.txtProcessText)
        Me.GroupBox2.Controls.Add(Me.chkProcess)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cboSource)
        Me.GroupBox2.Controls.Add(Me.lblSource)
        Me.GroupBox2.Controls.Add(Me.ChkCreateItem)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.grdDetails)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.btnInsert)
        Me.GroupBox2.Controls.Add(Me.txtRemarks)
        Me.GroupBox2.Controls.Add(Me.lblRemarks)
        Me.GroupBox2.Controls.Add(Me.txtNominated)
        Me.GroupBox2.Controls.Add(Me.txtCons)
        Me.GroupBox2.Controls.Add(Me.lblCons)
        Me.GroupBox2.Controls.Add(Me.lblNom)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.txtCounts)
        Me.GroupBox2.Controls.Add(Me.txtPosition)
        Me.GroupBox2.Controls.Add(Me.txtWidth)
        Me.GroupBox2.Controls.Add(Me.txtReference)
        Me.GroupBox2.Controls.Add(Me.txtWeave)
        Me.GroupBox2.Controls.Add(Me.txtDesign)
        Me.GroupBox2.Controls.Add(Me.txtContent)
        Me.GroupBox2.Controls.Add(Me.txtQuality)
        Me.GroupBox2.Controls.Add(Me.txtFabCode)
        Me.GroupBox2.Controls.Add(Me.lblPos)
        Me.GroupBox2.Controls.Add(Me.lblWidth)
        Me.GroupBox2.Controls.Add(Me.lblReference)
        Me.GroupBox2.Controls.Add(Me.lblWeave)
        Me.GroupBox2.Controls.Add(Me.lblCount)
        Me.GroupBox2.Controls.Add(Me.lblContent)
        Me.GroupBox2.Controls.Add(Me.lblQuality)
        Me.GroupBox2.Controls.Add(Me.lblItemCode)
        Me.GroupBox2.Controls.Add(Me.lstColors)
        Me.GroupBox2.Controls.Add(Me.lstSize)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 68)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(764, 392)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'OptOthers
        '
        Me.OptOthers.ForeColor = System.Drawing.Color.Brown
        Me.OptOthers.Location = New System.Drawing.Point(4, 37)
        Me.OptOthers.Name = "OptOthers"
        Me.OptOthers.Size = New System.Drawing.Size(80, COLALLOW)
        Me.OptOthers.TabIndex = 159
        Me.OptOthers.Text = "Master"
        '
        'OptSample
        '
        Me.OptSample.ForeColor = System.Drawing.Color.Brown
        Me.OptSample.Location = New System.Drawing.Point(4, COLUNIT)
        Me.OptSample.Name = "OptSample"
        Me.OptSample.Size = New System.Drawing.Size(80, COLALLOW)
        Me.OptSample.TabIndex = 158
        Me.OptSample.Text = "Sample"
        '
        'OptCosting
        '
        Me.OptCosting.ForeColor = System.Drawing.Color.Brown
        Me.OptCosting.Location = New System.Drawing.Point(4, 3)
        Me.OptCosting.Name = "OptCosting"
        Me.OptCosting.Size = New System.Drawing.Size(80, COLVENDOR)
        Me.OptCosting.TabIndex = 157
        Me.OptCosting.Text = "Costing"
        '
        'cboWidthUnit
        '
        Me.cboWidthUnit.Items.AddRange(New Object() {"INCH", "CMS", "METER", "PIECES", "NOS"})
        Me.cboWidthUnit.Location = New System.Drawing.Point(81, 69)
        Me.cboWidthUnit.Name = "cboWidthUnit"
        Me.cboWidthUnit.Size = New System.Drawing.Size(57, COLUNIT)
        Me.cboWidthUnit.TabIndex = 156
        Me.cboWidthUnit.Text = "INCH"
        '
        'cboSpecType
        '
        Me.cboSpecType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpecType.Items.AddRange(New Object() {"Finished", "Process", "Grey"})
        Me.cboSpecType.Location = New System.Drawing.Point(644, 68)
        Me.cboSpecType.Name = "cboSpecType"
        Me.cboSpecType.Size = New System.Drawing.Size(120, COLUNIT)
        Me.cboSpecType.TabIndex = 155
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(670, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, COLBASECOLOR)
        Me.Label4.TabIndex = 154
        Me.Label4.Text = "Spec Type"
        '
        'DtReqDt
        '
        Me.DtReqDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtReqDt.Location = New System.Drawing.Point(500, 134)
        Me.DtReqDt.Name = "DtReqDt"
        Me.DtReqDt.ShowCheckBox = True
        Me.DtReqDt.Size = New System.Drawing.Size(128, COLREMARKS)
        Me.DtReqDt.TabIndex = 153
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(429, 137)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, COLBASECOLOR)
        Me.Label3.TabIndex = 152
        Me.Label3.Text = "Required Dt."
        '
        'txtAllow
        '
        Me.txtAllow.Location = New System.Drawing.Point(500, 161)
        Me.txtAllow.MaxLength = COLREMARKS
        Me.txtAllow.Name = "txtAllow"
        Me.txtAllow.Size = New System.Drawing.Size(72, COLREMARKS)
        Me.txtAllow.TabIndex = 150
        Me.txtAllow.Text = "Allow"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(429, 162)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, COLBASECOLOR)
        Me.Label2.TabIndex = 151
        Me.Label2.Text = "Allow"
        '
        'chkSameColor
        '
        Me.chkSameColor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSameColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkSameColor.Location = New System.Drawing.Point(580, 164)
        Me.chkSameColor.Name = "chkSameColor"
        Me.chkSameColor.Size = New System.Drawing.Size(136, 16)
        Me.chkSameColor.TabIndex = 149
        Me.chkSameColor.Text = "Color as Desg."
        '
        'txtBleachText
        '
        Me.txtBleachText.Location = New System.Drawing.Point(269, 192)
        Me.txtBleachText.MaxLength = COLREMARKS
        Me.txtBleachText.Name = "txtBleachText"
        Me.txtBleachText.Size = New System.Drawing.Size(152, COLREMARKS)
        Me.txtBleachText.TabIndex = 148
        '
        'chkBleach
        '
        Me.chkBleach.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBleach.ForeColor = System.Drawing.Color.Indigo
        Me.chkBleach.Location = New System.Drawing.Point(193, 194)
        Me.chkBleach.Name = "chkBleach"
        Me.chkBleach.Size = New System.Drawing.Size(83, 16)
        Me.chkBleach.TabIndex = 147
        Me.chkBleach.Text = "Bleaching"
        '
        'txtPrintText
        '
        Me.txtPrintText.Location = New System.Drawing.Point(269, 164)
        Me.txtPrintText.MaxLength = COLREMARKS
        Me.txtPrintText.Name = "txtPrintText"
        Me.txtPrintText.Size = New System.Drawing.Size(152, COLREMARKS)
        Me.txtPrintText.TabIndex = 146
        '
        'chkPrint
        '
        Me.chkPrint.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrint.ForeColor = System.Drawing.Color.Indigo
        Me.chkPrint.Location = New System.Drawing.Point(193, 166)
        Me.chkPrint.Name = "chkPrint"
        Me.chkPrint.Size = New System.Drawing.Size(83, 16)
        Me.chkPrint.TabIndex = 145
        Me.chkPrint.Text = "Printing"
        '
        'txtEmbText
        '
        Me.txtEmbText.Location = New System.Drawing.Point(269, 136)
        Me.txtEmbText.MaxLength = COLREMARKS
        Me.txtEmbText.Name = "txtEmbText"
        Me.txtEmbText.Size = New System.Drawing.Size(152, COLREMARKS)
        Me.txtEmbText.TabIndex = 144
        '
        'chkEmb
        '
        Me.chkEmb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmb.ForeColor = System.Drawing.Color.Indigo
        Me.chkEmb.Location = New System.Drawing.Point(193, 138)
        Me.chkEmb.Name = "chkEmb"
        Me.chkEmb.Size = New System.Drawing.Size(83, 16)
        Me.chkEmb.TabIndex = 143
        Me.chkEmb.Text = "Embriodery"
        '
        'cboUnit
        '
        Me.cboUnit.Items.AddRange(New Object() {"Meters", "Dozs", "Yards", "Tones", "Kgs", "Kilograms"})
        Me.cboUnit.Location = New System.Drawing.Point(675, 134)
        Me.cboUnit.MaxLength = 8
        Me.cboUnit.Name = "cboUnit"
        Me.cboUnit.Size = New System.Drawing.Size(76, COLUNIT)
        Me.cboUnit.TabIndex = 142
        Me.cboUnit.Text = "Meters"
        '
        'txtProcessText
        '
        Me.txtProcessText.Location = New System.Drawing.Point(269, 108)
        Me.txtProcessText.MaxLength = COLREMARKS
        Me.txtProcessText.Name = "txtProcessText"
        Me.txtProcessText.Size = New System.Drawing.Size(152, COLREMARKS)
        Me.txtProcessText.TabIndex = 141
        '
        'chkProcess
        '
        Me.chkProcess.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkProcess.ForeColor = System.Drawing.Color.DarkGreen
        Me.chkProcess.Location = New System.Drawing.Point(193, 110)
        Me.chkProcess.Name = "chkProcess"
        Me.chkProcess.Size = New System.Drawing.Size(83, 16)
        Me.chkProcess.TabIndex = 140
        Me.chkProcess.Text = "Process"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(632, 137)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(COLReqDt, COLBASECOLOR)
        Me.Label1.TabIndex = 138
        Me.Label1.Text = "Unit"
        '
        'cboSource
        '
        Me.cboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSource.Items.AddRange(New Object() {"Local", "Imported", "Buyer"})
        Me.cboSource.Location = New System.Drawing.Point(675, 108)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(76, COLUNIT)
        Me.cboSource.TabIndex = 136
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSource.ForeColor = System.Drawing.Color.Navy
        Me.lblSource.Location = New System.Drawing.Point(632, 111)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(38, COLBASECOLOR)
        Me.lblSource.TabIndex = 135
        Me.lblSource.Text = "Source"
        '
        'ChkCreateItem
        '
        Me.ChkCreateItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCreateItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ChkCreateItem.Location = New System.Drawing.Point(584, 49)
        Me.ChkCreateItem.Name = "ChkCreateItem"
        Me.ChkCreateItem.Size = New System.Drawing.Size(82, 16)
        Me.ChkCreateItem.TabIndex = 134
        Me.ChkCreateItem.Text = "Create Item"
        Me.ChkCreateItem.Visible = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Gainsboro
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(-1, 95)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(773, 3)
        Me.Label18.TabIndex = 131
        '
        'grdDetails
        '
        Me.grdDetails.Location = New System.Drawing.Point(8, 228)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(756, 160)
        Me.grdDetails.TabIndex = 130
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Gainsboro
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label26.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Gray
        Me.Label26.Location = New System.Drawing.Point(3, 220)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(759, 1)
        Me.Label26.TabIndex = 101
        '
        'btnInsert
        '
        Me.btnInsert.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnInsert.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsert.ForeColor = System.Drawing.Color.MediumBlue
        Me.btnInsert.Location = New System.Drawing.Point(628, 188)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(116, COLPRINT)
        Me.btnInsert.TabIndex = 93
        Me.btnInsert.Text = "&Insert"
        Me.btnInsert.UseVisualStyleBackColor = False
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(500, 187)
        Me.txtRemarks.MaxLength = COLREMARKS
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(104, COLREMARKS)
        Me.txtRemarks.TabIndex = 87
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.ForeColor = System.Drawing.Color.Navy
        Me.lblRemarks.Location = New System.Drawing.Point(429, 187)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, COLBASECOLOR)
        Me.lblRemarks.TabIndex = 90
        Me.lblRemarks.Text = "Remarks"
        '
        'txtNominated
        '
        Me.txtNominated.Location = New System.Drawing.Point(500, 108)
        Me.txtNominated.Name = "txtNominated"
        Me.txtNominated.Size = New System.Drawing.Size(124, COLREMARKS)
        Me.txtNominated.TabIndex = 86
        '
        'txtCons
        '
        Me.txtCons.Location = New System.Drawing.Point(396, 69)
        Me.txtCons.Name = "txtCons"
        Me.txtCons.Size = New System.Drawing.Size(66, COLREMARKS)
        Me.txtCons.TabIndex = 84
        Me.txtCons.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCons
        '
        Me.lblCons.AutoSize = True
        Me.lblCons.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCons.ForeColor = System.Drawing.Color.Navy
        Me.lblCons.Location = New System.Drawing.Point(412, 51)
        Me.lblCons.Name = "lblCons"
        Me.lblCons.Size = New System.Drawing.Size(ColSpecType, COLBASECOLOR)
        Me.lblCons.TabIndex = 89
        Me.lblCons.Text = "Cons"
        '
        'lblNom
        '
        Me.lblNom.AutoSize = True
        Me.lblNom.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNom.ForeColor = System.Drawing.Color.Navy
        Me.lblNom.Location = New System.Drawing.Point(429, 111)
        Me.lblNom.Name = "lblNom"
        Me.lblNom.Size = New System.Drawing.Size(62, COLBASECOLOR)
        Me.lblNom.TabIndex = 83
        Me.lblNom.Text = "Nomination"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(164, 51)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(83, COLBASECOLOR)
        Me.Label23.TabIndex = 80
        Me.Label23.Text = "Pattern/Design"
        '
        'txtCounts
        '
        Me.txtCounts.Location = New System.Drawing.Point(580, COLBLEACH)
        Me.txtCounts.Name = "txtCounts"
        Me.txtCounts.Size = New System.Drawing.Size(182, COLREMARKS)
        Me.txtCounts.TabIndex = 68
        '
        'txtPosition
        '
        Me.txtPosition.Location = New System.Drawing.Point(468, 69)
        Me.txtPosition.MaxLength = COLREMARKS
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.Size = New System.Drawing.Size(146, COLREMARKS)
        Me.txtPosition.TabIndex = 71
        '
        'txtWidth
        '
        Me.txtWidth.BackColor = System.Drawing.SystemColors.Window
        Me.txtWidth.Location = New System.Drawing.Point(COLREFERENCE, 69)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(64, COLREMARKS)
        Me.txtWidth.TabIndex = 78
        Me.txtWidth.TabStop = False
        '
        'txtReference
        '
        Me.txtReference.BackColor = System.Drawing.SystemColors.Window
        Me.txtReference.Location = New System.Drawing.Point(264, 69)
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(129, COLREMARKS)
        Me.txtReference.TabIndex = 76
        Me.txtReference.TabStop = False
        '
        'txtWeave
        '
        Me.txtWeave.Location = New System.Drawing.Point(440, COLBLEACH)
        Me.txtWeave.Name = "txtWeave"
        Me.txtWeave.Size = New System.Drawing.Size(134, COLREMARKS)
        Me.txtWeave.TabIndex = 69
        '
        'txtDesign
        '
        Me.txtDesign.BackColor = System.Drawing.SystemColors.Window
        Me.txtDesign.Location = New System.Drawing.Point(148, 69)
        Me.txtDesign.Name = "txtDesign"
        Me.txtDesign.Size = New System.Drawing.Size(108, COLREMARKS)
        Me.txtDesign.TabIndex = 72
        Me.txtDesign.TabStop = False
        '
        'txtContent
        '
        Me.txtContent.Location = New System.Drawing.Point(304, COLBLEACH)
        Me.txtContent.Name = "txtContent"
        Me.txtContent.Size = New System.Drawing.Size(132, COLREMARKS)
        Me.txtContent.TabIndex = 66
        '
        'txtQuality
        '
        Me.txtQuality.Location = New System.Drawing.Point(172, COLBLEACH)
        Me.txtQuality.Name = "txtQuality"
        Me.txtQuality.Size = New System.Drawing.Size(131, COLREMARKS)
        Me.txtQuality.TabIndex = 64
        '
        'txtFabCode
        '
        Me.txtFabCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtFabCode.Location = New System.Drawing.Point(88, COLBLEACH)
        Me.txtFabCode.Name = "txtFabCode"
        Me.txtFabCode.Size = New System.Drawing.Size(84, COLREMARKS)
        Me.txtFabCode.TabIndex = 63
        '
        'lblPos
        '
        Me.lblPos.AutoSize = True
        Me.lblPos.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPos.ForeColor = System.Drawing.Color.Navy
        Me.lblPos.Location = New System.Drawing.Point(528, 51)
        Me.lblPos.Name = "lblPos"
        Me.lblPos.Size = New System.Drawing.Size(46, COLBASECOLOR)
        Me.lblPos.TabIndex = 77
        Me.lblPos.Text = "Position"
        '
        'lblWidth
        '
        Me.lblWidth.AutoSize = True
        Me.lblWidth.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWidth.ForeColor = System.Drawing.Color.Navy
        Me.lblWidth.Location = New System.Drawing.Point(COLReqDt, 54)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(36, COLBASECOLOR)
        Me.lblWidth.TabIndex = 74
        Me.lblWidth.Text = "Width"
        '
        'lblReference
        '
        Me.lblReference.AutoSize = True
        Me.lblReference.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReference.ForeColor = System.Drawing.Color.Navy
        Me.lblReference.Location = New System.Drawing.Point(308, 51)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(56, COLBASECOLOR)
        Me.lblReference.TabIndex = 73
        Me.lblReference.Text = "Reference"
        '
        'lblWeave
        '
        Me.lblWeave.AutoSize = True
        Me.lblWeave.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeave.ForeColor = System.Drawing.Color.Navy
        Me.lblWeave.Location = New System.Drawing.Point(468, 8)
        Me.lblWeave.Name = "lblWeave"
        Me.lblWeave.Size = New System.Drawing.Size(73, COLBASECOLOR)
        Me.lblWeave.TabIndex = 70
        Me.lblWeave.Text = "Weaven Type"
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.Navy
        Me.lblCount.Location = New System.Drawing.Point(616, 8)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(103, COLBASECOLOR)
        Me.lblCount.TabIndex = 67
        Me.lblCount.Text = "Count. Construction"
        '
        'lblContent
        '
        Me.lblContent.AutoSize = True
        Me.lblContent.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContent.ForeColor = System.Drawing.Color.Navy
        Me.lblContent.Location = New System.Drawing.Point(340, 8)
        Me.lblContent.Name = "lblContent"
        Me.lblContent.Size = New System.Drawing.Size(45, COLBASECOLOR)
        Me.lblContent.TabIndex = 65
        Me.lblContent.Text = "Content"
        '
        'lblQuality
        '
        Me.lblQuality.AutoSize = True
        Me.lblQuality.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuality.ForeColor = System.Drawing.Color.Navy
        Me.lblQuality.Location = New System.Drawing.Point(212, 8)
        Me.lblQuality.Name = "lblQuality"
        Me.lblQuality.Size = New System.Drawing.Size(42, COLBASECOLOR)
        Me.lblQuality.TabIndex = 62
        Me.lblQuality.Text = "Quality"
        '
        'lblItemCode
        '
        Me.lblItemCode.AutoSize = True
        Me.lblItemCode.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemCode.ForeColor = System.Drawing.Color.Navy
        Me.lblItemCode.Location = New System.Drawing.Point(96, 8)
        Me.lblItemCode.Name = "lblItemCode"
        Me.lblItemCode.Size = New System.Drawing.Size(57, COLBASECOLOR)
        Me.lblItemCode.TabIndex = 61
        Me.lblItemCode.Text = "Item Code"
        '
        'lstColors
        '
        Me.lstColors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstColors.CheckBoxes = True
        Me.lstColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstColors.FullRowSelect = True
        Me.lstColors.GridLines = True
        Me.lstColors.Location = New System.Drawing.Point(7, 104)
        Me.lstColors.Name = "lstColors"
        Me.lstColors.Size = New System.Drawing.Size(117, 112)
        Me.lstColors.TabIndex = 41
        Me.lstColors.UseCompatibleStateImageBehavior = False
        '
        'lstSize
        '
        Me.lstSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstSize.CheckBoxes = True
        Me.lstSize.Enabled = False
        Me.lstSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSize.FullRowSelect = True
        Me.lstSize.GridLines = True
        Me.lstSize.Location = New System.Drawing.Point(123, 104)
        Me.lstSize.Name = "lstSize"
        Me.lstSize.Size = New System.Drawing.Size(66, 112)
        Me.lstSize.TabIndex = 41
        Me.lstSize.UseCompatibleStateImageBehavior = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtRepeat)
        Me.GroupBox1.Controls.Add(Me.lblTrimSpec)
        Me.GroupBox1.Controls.Add(Me.chkRep)
        Me.GroupBox1.Controls.Add(Me.txtQty)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtOrderNo)
        Me.GroupBox1.Controls.Add(Me.txtGarment)
        Me.GroupBox1.Controls.Add(Me.txtArtNo)
        Me.GroupBox1.Controls.Add(Me.txtStyle)
        Me.GroupBox1.Controls.Add(Me.txtIpoNo)
        Me.GroupBox1.Controls.Add(Me.txtBuyer)
        Me.GroupBox1.Controls.Add(Me.txtCompany)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblIpoNo)
        Me.GroupBox1.Controls.Add(Me.lblBuyer)
        Me.GroupBox1.Controls.Add(Me.lblCompany)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(764, 68)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'txtRepeat
        '
        Me.txtRepeat.Location = New System.Drawing.Point(712, COLALLOW)
        Me.txtRepeat.Name = "txtRepeat"
        Me.txtRepeat.Size = New System.Drawing.Size(48, COLREMARKS)
        Me.txtRepeat.TabIndex = 45
        Me.txtRepeat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTrimSpec
        '
        Me.lblTrimSpec.Location = New System.Drawing.Point(625, 16)
        Me.lblTrimSpec.Name = "lblTrimSpec"
        Me.lblTrimSpec.Size = New System.Drawing.Size(88, 16)
        Me.lblTrimSpec.TabIndex = 44
        Me.lblTrimSpec.TabStop = True
        Me.lblTrimSpec.Text = "Rep. Fab Spec"
        '
        'chkRep
        '
        Me.chkRep.Location = New System.Drawing.Point(608, 16)
        Me.chkRep.Name = "chkRep"
        Me.chkRep.Size = New System.Drawing.Size(16, 16)
        Me.chkRep.TabIndex = 43
        Me.chkRep.Text = "CheckBox1"
        '
        'txtQty
        '
        Me.txtQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtQty.Location = New System.Drawing.Point(648, 40)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.ReadOnly = True
        Me.txtQty.Size = New System.Drawing.Size(104, COLREMARKS)
        Me.txtQty.TabIndex = 42
        Me.txtQty.TabStop = False
        Me.txtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(616, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, COLCONS)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Qty"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtOrderNo.Location = New System.Drawing.Point(168, 40)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.ReadOnly = True
        Me.txtOrderNo.Size = New System.Drawing.Size(88, COLREMARKS)
        Me.txtOrderNo.TabIndex = 32
        Me.txtOrderNo.TabStop = False
        '
        'txtGarment
        '
        Me.txtGarment.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtGarment.Location = New System.Drawing.Point(335, 40)
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.ReadOnly = True
        Me.txtGarment.Size = New System.Drawing.Size(121, COLREMARKS)
        Me.txtGarment.TabIndex = 36
        Me.txtGarment.TabStop = False
        '
        'txtArtNo
        '
        Me.txtArtNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtArtNo.Location = New System.Drawing.Point(512, 40)
        Me.txtArtNo.Name = "txtArtNo"
        Me.txtArtNo.ReadOnly = True
        Me.txtArtNo.Size = New System.Drawing.Size(93, COLREMARKS)
        Me.txtArtNo.TabIndex = 34
        Me.txtArtNo.TabStop = False
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtStyle.Location = New System.Drawing.Point(512, 16)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.ReadOnly = True
        Me.txtStyle.Size = New System.Drawing.Size(93, COLREMARKS)
        Me.txtStyle.TabIndex = 37
        Me.txtStyle.TabStop = False
        '
        'txtIpoNo
        '
        Me.txtIpoNo.Location = New System.Drawing.Point(71, 40)
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.Size = New System.Drawing.Size(41, COLREMARKS)
        Me.txtIpoNo.TabIndex = COLReqRcd
        Me.txtIpoNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBuyer
        '
        Me.txtBuyer.Location = New System.Drawing.Point(71, 16)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(185, COLREMARKS)
        Me.txtBuyer.TabIndex = COLBLEACH
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.Color.White
        Me.txtCompany.Location = New System.Drawing.Point(335, 16)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(121, COLREMARKS)
        Me.txtCompany.TabIndex = 40
        Me.txtCompany.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(263, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, COLCONS)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Garment"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(112, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, COLCONS)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Ord No."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(464, COLVENDOR)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, COLCONS)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Style"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(464, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, COLCONS)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Art No"
        '
        'lblIpoNo
        '
        Me.lblIpoNo.AutoSize = True
        Me.lblIpoNo.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIpoNo.ForeColor = System.Drawing.Color.Navy
        Me.lblIpoNo.Location = New System.Drawing.Point(6, 42)
        Me.lblIpoNo.Name = "lblIpoNo"
        Me.lblIpoNo.Size = New System.Drawing.Size(51, COLCONS)
        Me.lblIpoNo.TabIndex = 30
        Me.lblIpoNo.Text = "IPO No"
        '
        'lblBuyer
        '
        Me.lblBuyer.AutoSize = True
        Me.lblBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.Navy
        Me.lblBuyer.Location = New System.Drawing.Point(6, COLVENDOR)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(45, COLCONS)
        Me.lblBuyer.TabIndex = ColSpecType
        Me.lblBuyer.Text = "Buyer"
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Navy
        Me.lblCompany.Location = New System.Drawing.Point(263, 16)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(67, COLCONS)
        Me.lblCompany.TabIndex = COLReqDt
        Me.lblCompany.Text = "Company"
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
        'fpFabric
        '
        Me.fpFabric.Location = New System.Drawing.Point(4, 208)
        Me.fpFabric.Name = "fpFabric"
        Me.fpFabric.OcxState = CType(resources.GetObject("fpFabric.OcxState"), System.Windows.Forms.AxHost.State)
        Me.fpFabric.Size = New System.Drawing.Size(756, 164)
        Me.fpFabric.TabIndex = 113
        '
        'frmFabSpec
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, COLCONS)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(804, 553)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "frmFabSpec"
        Me.Text = "Fabric Specification"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.fpFabric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
