Partial Class frmFabricMst
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ImgLst As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents frmheader As System.Windows.Forms.GroupBox
    Friend WithEvents txtITCode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtContent As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFabricType As System.Windows.Forms.TextBox
    Friend WithEvents lblFabrictype As System.Windows.Forms.Label
    Friend WithEvents txtOpStock As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtUOM As System.Windows.Forms.TextBox
    Friend WithEvents lblUOM As System.Windows.Forms.Label
    Friend WithEvents txtRateUOM As System.Windows.Forms.TextBox
    Friend WithEvents lblRateUOM As System.Windows.Forms.Label
    Friend WithEvents txtGSM As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents lblcolor As System.Windows.Forms.Label
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Lbl19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUserCode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtGradeB As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCntcns As System.Windows.Forms.TextBox
    Friend WithEvents TxtGradeA As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtFabricName As System.Windows.Forms.TextBox
    Friend WithEvents cboSecondaryUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboPrimaryUnit As System.Windows.Forms.ComboBox
    Friend WithEvents txtStockQty As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboWidthUnit As System.Windows.Forms.ComboBox
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblwidth As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFabricMst))
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.frmheader = New System.Windows.Forms.GroupBox
        Me.txtUOM = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblUOM = New System.Windows.Forms.Label
        Me.txtRateUOM = New System.Windows.Forms.TextBox
        Me.lblRateUOM = New System.Windows.Forms.Label
        Me.txtGSM = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtITCode = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtContent = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFabricType = New System.Windows.Forms.TextBox
        Me.lblFabrictype = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtRate = New System.Windows.Forms.TextBox
        Me.txtOpStock = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.txtColor = New System.Windows.Forms.TextBox
        Me.lblcolor = New System.Windows.Forms.Label
        Me.txtReference = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Lbl19 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtUserCode = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtGradeB = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCntcns = New System.Windows.Forms.TextBox
        Me.TxtGradeA = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtFabricName = New System.Windows.Forms.TextBox
        Me.cboSecondaryUnit = New System.Windows.Forms.ComboBox
        Me.cboPrimaryUnit = New System.Windows.Forms.ComboBox
        Me.txtStockQty = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboWidthUnit = New System.Windows.Forms.ComboBox
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.lblwidth = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.frmheader.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgLst
        '
        Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLst.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLst.Images.SetKeyName(0, "")
        Me.ImgLst.Images.SetKeyName(1, "")
        Me.ImgLst.Images.SetKeyName(2, "")
        Me.ImgLst.Images.SetKeyName(3, "")
        Me.ImgLst.Images.SetKeyName(4, "")
        Me.ImgLst.Images.SetKeyName(5, "")
        Me.ImgLst.Images.SetKeyName(6, "")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.frmheader)
        Me.Panel1.Location = New System.Drawing.Point(16, 71)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(411, 166)
        Me.Panel1.TabIndex = 105
        '
        'frmheader
        '
        Me.frmheader.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.frmheader.Controls.Add(Me.txtUOM)
        Me.frmheader.Controls.Add(Me.Label11)
        Me.frmheader.Controls.Add(Me.lblUOM)
        Me.frmheader.Controls.Add(Me.txtRateUOM)
        Me.frmheader.Controls.Add(Me.lblRateUOM)
        Me.frmheader.Controls.Add(Me.txtGSM)
        Me.frmheader.Controls.Add(Me.Label20)
        Me.frmheader.Controls.Add(Me.Label7)
        Me.frmheader.Controls.Add(Me.Label2)
        Me.frmheader.Controls.Add(Me.txtITCode)
        Me.frmheader.Controls.Add(Me.Label4)
        Me.frmheader.Controls.Add(Me.txtContent)
        Me.frmheader.Controls.Add(Me.Label1)
        Me.frmheader.Controls.Add(Me.txtFabricType)
        Me.frmheader.Controls.Add(Me.lblFabrictype)
        Me.frmheader.Controls.Add(Me.Label9)
        Me.frmheader.Controls.Add(Me.txtRate)
        Me.frmheader.Controls.Add(Me.txtOpStock)
        Me.frmheader.Controls.Add(Me.Label15)
        Me.frmheader.Location = New System.Drawing.Point(11, 2)
        Me.frmheader.Name = "frmheader"
        Me.frmheader.Size = New System.Drawing.Size(387, 152)
        Me.frmheader.TabIndex = 5
        Me.frmheader.TabStop = False
        '
        'txtUOM
        '
        Me.txtUOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUOM.Location = New System.Drawing.Point(272, 117)
        Me.txtUOM.MaxLength = 12
        Me.txtUOM.Name = "txtUOM"
        Me.txtUOM.Size = New System.Drawing.Size(104, 20)
        Me.txtUOM.TabIndex = 35
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(254, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(14, 10)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "*"
        '
        'lblUOM
        '
        Me.lblUOM.AutoSize = True
        Me.lblUOM.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUOM.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.lblUOM.Location = New System.Drawing.Point(200, 119)
        Me.lblUOM.Name = "lblUOM"
        Me.lblUOM.Size = New System.Drawing.Size(35, 13)
        Me.lblUOM.TabIndex = 34
        Me.lblUOM.Text = "UOM"
        '
        'txtRateUOM
        '
        Me.txtRateUOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRateUOM.Location = New System.Drawing.Point(272, 92)
        Me.txtRateUOM.MaxLength = 12
        Me.txtRateUOM.Name = "txtRateUOM"
        Me.txtRateUOM.Size = New System.Drawing.Size(104, 20)
        Me.txtRateUOM.TabIndex = 33
        '
        'lblRateUOM
        '
        Me.lblRateUOM.AutoSize = True
        Me.lblRateUOM.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRateUOM.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.lblRateUOM.Location = New System.Drawing.Point(200, 95)
        Me.lblRateUOM.Name = "lblRateUOM"
        Me.lblRateUOM.Size = New System.Drawing.Size(68, 13)
        Me.lblRateUOM.TabIndex = 32
        Me.lblRateUOM.Text = "Rate UOM"
        '
        'txtGSM
        '
        Me.txtGSM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGSM.Location = New System.Drawing.Point(272, 66)
        Me.txtGSM.MaxLength = 12
        Me.txtGSM.Name = "txtGSM"
        Me.txtGSM.Size = New System.Drawing.Size(104, 20)
        Me.txtGSM.TabIndex = 31
        Me.txtGSM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label20.Location = New System.Drawing.Point(200, 66)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 13)
        Me.Label20.TabIndex = 30
        Me.Label20.Text = "GSM"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(77, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(14, 10)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(54, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "*"
        '
        'txtITCode
        '
        Me.txtITCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITCode.Location = New System.Drawing.Point(96, 66)
        Me.txtITCode.MaxLength = 12
        Me.txtITCode.Name = "txtITCode"
        Me.txtITCode.Size = New System.Drawing.Size(98, 20)
        Me.txtITCode.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Item Code"
        '
        'txtContent
        '
        Me.txtContent.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtContent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContent.Location = New System.Drawing.Point(96, 40)
        Me.txtContent.Name = "txtContent"
        Me.txtContent.Size = New System.Drawing.Size(279, 20)
        Me.txtContent.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Composition"
        '
        'txtFabricType
        '
        Me.txtFabricType.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtFabricType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFabricType.Location = New System.Drawing.Point(96, 15)
        Me.txtFabricType.Name = "txtFabricType"
        Me.txtFabricType.Size = New System.Drawing.Size(279, 20)
        Me.txtFabricType.TabIndex = 1
        '
        'lblFabrictype
        '
        Me.lblFabrictype.AutoSize = True
        Me.lblFabrictype.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFabrictype.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.lblFabrictype.Location = New System.Drawing.Point(5, 17)
        Me.lblFabrictype.Name = "lblFabrictype"
        Me.lblFabrictype.Size = New System.Drawing.Size(48, 13)
        Me.lblFabrictype.TabIndex = 3
        Me.lblFabrictype.Text = "Fabric"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Rate"
        '
        'txtRate
        '
        Me.txtRate.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRate.Location = New System.Drawing.Point(96, 90)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(97, 20)
        Me.txtRate.TabIndex = 12
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOpStock
        '
        Me.txtOpStock.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtOpStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOpStock.Location = New System.Drawing.Point(96, 115)
        Me.txtOpStock.Name = "txtOpStock"
        Me.txtOpStock.Size = New System.Drawing.Size(98, 20)
        Me.txtOpStock.TabIndex = 13
        Me.txtOpStock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 118)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 13)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "OpStock"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(448, 41)
        Me.tbrGeneral.TabIndex = 106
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
        Me.ToolBarButton8.Text = "Exit"
        Me.ToolBarButton8.ToolTipText = "Exit"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Linen
        Me.GroupBox2.Controls.Add(Me.chkActive)
        Me.GroupBox2.Controls.Add(Me.txtColor)
        Me.GroupBox2.Controls.Add(Me.lblcolor)
        Me.GroupBox2.Controls.Add(Me.txtReference)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Lbl19)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtUserCode)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TxtGradeB)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtCntcns)
        Me.GroupBox2.Controls.Add(Me.TxtGradeA)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtFabricName)
        Me.GroupBox2.Controls.Add(Me.cboSecondaryUnit)
        Me.GroupBox2.Controls.Add(Me.cboPrimaryUnit)
        Me.GroupBox2.Controls.Add(Me.txtStockQty)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.cboWidthUnit)
        Me.GroupBox2.Controls.Add(Me.txtWidth)
        Me.GroupBox2.Controls.Add(Me.lblwidth)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Location = New System.Drawing.Point(34, 355)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(545, 109)
        Me.GroupBox2.TabIndex = 140
        Me.GroupBox2.TabStop = False
        '
        'chkActive
        '
        Me.chkActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActive.ForeColor = System.Drawing.Color.Maroon
        Me.chkActive.Location = New System.Drawing.Point(472, 57)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(60, 16)
        Me.chkActive.TabIndex = 41
        Me.chkActive.Text = "Active"
        '
        'txtColor
        '
        Me.txtColor.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtColor.Location = New System.Drawing.Point(467, 79)
        Me.txtColor.MaxLength = 18
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(71, 20)
        Me.txtColor.TabIndex = 20
        '
        'lblcolor
        '
        Me.lblcolor.AutoSize = True
        Me.lblcolor.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcolor.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.lblcolor.Location = New System.Drawing.Point(366, 80)
        Me.lblcolor.Name = "lblcolor"
        Me.lblcolor.Size = New System.Drawing.Size(93, 13)
        Me.lblcolor.TabIndex = 21
        Me.lblcolor.Text = "Color/Design"
        '
        'txtReference
        '
        Me.txtReference.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtReference.Location = New System.Drawing.Point(270, 82)
        Me.txtReference.MaxLength = 18
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(82, 20)
        Me.txtReference.TabIndex = 26
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label18.Location = New System.Drawing.Point(188, 86)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(73, 13)
        Me.Label18.TabIndex = 27
        Me.Label18.Text = "Reference"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label19.Location = New System.Drawing.Point(172, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 13)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "Grade B"
        '
        'Lbl19
        '
        Me.Lbl19.AutoSize = True
        Me.Lbl19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl19.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Lbl19.Location = New System.Drawing.Point(172, 43)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.Size = New System.Drawing.Size(59, 13)
        Me.Lbl19.TabIndex = 39
        Me.Lbl19.Text = "Grade A"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(416, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Weaven "
        '
        'txtUserCode
        '
        Me.txtUserCode.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtUserCode.Location = New System.Drawing.Point(87, 82)
        Me.txtUserCode.MaxLength = 12
        Me.txtUserCode.Name = "txtUserCode"
        Me.txtUserCode.Size = New System.Drawing.Size(102, 20)
        Me.txtUserCode.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "User Code"
        '
        'TxtGradeB
        '
        Me.TxtGradeB.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TxtGradeB.Location = New System.Drawing.Point(274, 62)
        Me.TxtGradeB.Name = "TxtGradeB"
        Me.TxtGradeB.Size = New System.Drawing.Size(69, 20)
        Me.TxtGradeB.TabIndex = 38
        Me.TxtGradeB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(66, 66)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "*"
        '
        'txtCntcns
        '
        Me.txtCntcns.Location = New System.Drawing.Point(454, 32)
        Me.txtCntcns.Name = "txtCntcns"
        Me.txtCntcns.Size = New System.Drawing.Size(86, 20)
        Me.txtCntcns.TabIndex = 4
        '
        'TxtGradeA
        '
        Me.TxtGradeA.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TxtGradeA.Location = New System.Drawing.Point(274, 40)
        Me.TxtGradeA.Name = "TxtGradeA"
        Me.TxtGradeA.Size = New System.Drawing.Size(69, 20)
        Me.TxtGradeA.TabIndex = 37
        Me.TxtGradeA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label6.Location = New System.Drawing.Point(359, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "CntCns."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(408, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(15, 13)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "*"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(88, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 13)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "*"
        '
        'txtFabricName
        '
        Me.txtFabricName.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtFabricName.Location = New System.Drawing.Point(84, 59)
        Me.txtFabricName.MaxLength = 20
        Me.txtFabricName.Name = "txtFabricName"
        Me.txtFabricName.Size = New System.Drawing.Size(88, 20)
        Me.txtFabricName.TabIndex = 3
        '
        'cboSecondaryUnit
        '
        Me.cboSecondaryUnit.Items.AddRange(New Object() {"Kgs", "Meters", "Pieces", "Yards"})
        Me.cboSecondaryUnit.Location = New System.Drawing.Point(275, 13)
        Me.cboSecondaryUnit.Name = "cboSecondaryUnit"
        Me.cboSecondaryUnit.Size = New System.Drawing.Size(68, 21)
        Me.cboSecondaryUnit.TabIndex = 34
        Me.cboSecondaryUnit.Text = "Meters"
        '
        'cboPrimaryUnit
        '
        Me.cboPrimaryUnit.Items.AddRange(New Object() {"Kgs", "Meters", "Pieces", "Yards"})
        Me.cboPrimaryUnit.Location = New System.Drawing.Point(103, 13)
        Me.cboPrimaryUnit.Name = "cboPrimaryUnit"
        Me.cboPrimaryUnit.Size = New System.Drawing.Size(68, 21)
        Me.cboPrimaryUnit.TabIndex = 33
        Me.cboPrimaryUnit.Text = "Meters"
        '
        'txtStockQty
        '
        Me.txtStockQty.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStockQty.Enabled = False
        Me.txtStockQty.Location = New System.Drawing.Point(102, 37)
        Me.txtStockQty.Name = "txtStockQty"
        Me.txtStockQty.Size = New System.Drawing.Size(70, 20)
        Me.txtStockQty.TabIndex = 32
        Me.txtStockQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtStockQty.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label16.Location = New System.Drawing.Point(4, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 13)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Stock Qty."
        Me.Label16.Visible = False
        '
        'cboWidthUnit
        '
        Me.cboWidthUnit.Items.AddRange(New Object() {"INCH", "YARDS", "CMS", "METER", "PIECES", "NOS"})
        Me.cboWidthUnit.Location = New System.Drawing.Point(475, 12)
        Me.cboWidthUnit.Name = "cboWidthUnit"
        Me.cboWidthUnit.Size = New System.Drawing.Size(57, 21)
        Me.cboWidthUnit.TabIndex = 27
        Me.cboWidthUnit.Text = "INCH"
        '
        'txtWidth
        '
        Me.txtWidth.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtWidth.Location = New System.Drawing.Point(424, 12)
        Me.txtWidth.MaxLength = 12
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(46, 20)
        Me.txtWidth.TabIndex = 11
        '
        'lblwidth
        '
        Me.lblwidth.AutoSize = True
        Me.lblwidth.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwidth.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.lblwidth.Location = New System.Drawing.Point(367, 16)
        Me.lblwidth.Name = "lblwidth"
        Me.lblwidth.Size = New System.Drawing.Size(44, 13)
        Me.lblwidth.TabIndex = 25
        Me.lblwidth.Text = "Width"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label10.Location = New System.Drawing.Point(169, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Secondary Unit"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(64, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Primary Unit"
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(324, 41)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'frmFabricMst
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.ClientSize = New System.Drawing.Size(448, 249)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmFabricMst"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fabric Master"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.DarkViolet
        Me.Panel1.ResumeLayout(False)
        Me.frmheader.ResumeLayout(False)
        Me.frmheader.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
