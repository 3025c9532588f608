<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInstructions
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

    Friend WithEvents ImgLst As System.Windows.Forms.ImageList
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabOthinst As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabFabIsnst As System.Windows.Forms.TabPage
    Friend WithEvents lblGarment As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabTrimInst As System.Windows.Forms.TabPage
    Friend WithEvents grdFabDetails As AxFPSpread.AxvaSpread
    Friend WithEvents grdTrimDetails As AxFPSpread.AxvaSpread
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grdOtherDetails As AxFPSpread.AxvaSpread
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grpColor As System.Windows.Forms.GroupBox
    Friend WithEvents btnFabSub As System.Windows.Forms.Button
    Friend WithEvents btnFabAdd As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTrimSub As System.Windows.Forms.Button
    Friend WithEvents btnTrimAdd As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnothSub As System.Windows.Forms.Button
    Friend WithEvents btnOthAdd As System.Windows.Forms.Button
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtRepeat As System.Windows.Forms.TextBox
    Friend WithEvents TabGrey As System.Windows.Forms.TabPage
    Friend WithEvents grdGreyDetails As AxFPSpread.AxvaSpread
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnGreySub As System.Windows.Forms.Button
    Friend WithEvents btngreyadd As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInstructions))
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
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtRepeat = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.lblGarment = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabFabIsnst = New System.Windows.Forms.TabPage()
        Me.grpColor = New System.Windows.Forms.GroupBox()
        Me.btnFabSub = New System.Windows.Forms.Button()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnFabAdd = New System.Windows.Forms.Button()
        Me.grdFabDetails = New AxFPSpread.AxvaSpread()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabTrimInst = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnTrimSub = New System.Windows.Forms.Button()
        Me.btnTrimAdd = New System.Windows.Forms.Button()
        Me.grdTrimDetails = New AxFPSpread.AxvaSpread()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabOthinst = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnothSub = New System.Windows.Forms.Button()
        Me.btnOthAdd = New System.Windows.Forms.Button()
        Me.grdOtherDetails = New AxFPSpread.AxvaSpread()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabGrey = New System.Windows.Forms.TabPage()
        Me.btnGreySub = New System.Windows.Forms.Button()
        Me.btngreyadd = New System.Windows.Forms.Button()
        Me.grdGreyDetails = New AxFPSpread.AxvaSpread()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LabelTrackChanges = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabFabIsnst.SuspendLayout()
        Me.grpColor.SuspendLayout()
        CType(Me.grdFabDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTrimInst.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdTrimDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabOthinst.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdOtherDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGrey.SuspendLayout()
        CType(Me.grdGreyDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.ImageList = Me.ImgLst
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(752, 57)
        Me.tbrGeneral.TabIndex = 134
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
        Me.ToolBarButton3.ToolTipText = "Delete Records"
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
        Me.ToolBarButton6.ToolTipText = "cancel"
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Linen
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Location = New System.Drawing.Point(32, 68)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(688, 469)
        Me.Panel1.TabIndex = 135
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txtRepeat)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtCompany)
        Me.Panel2.Controls.Add(Me.lblGarment)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(672, 82)
        Me.Panel2.TabIndex = 1
        '
        'txtRepeat
        '
        Me.txtRepeat.Location = New System.Drawing.Point(448, 44)
        Me.txtRepeat.MaxLength = 50
        Me.txtRepeat.Name = "txtRepeat"
        Me.txtRepeat.Size = New System.Drawing.Size(216, 20)
        Me.txtRepeat.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(352, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Repeat From"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(84, 45)
        Me.txtCompany.MaxLength = 50
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(224, 20)
        Me.txtCompany.TabIndex = 7
        '
        'lblGarment
        '
        Me.lblGarment.AutoSize = True
        Me.lblGarment.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGarment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblGarment.Location = New System.Drawing.Point(5, 45)
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.Size = New System.Drawing.Size(67, 13)
        Me.lblGarment.TabIndex = 6
        Me.lblGarment.Text = "Company"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(-1, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(673, 33)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "TERMS AND CONDITIONS "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabFabIsnst)
        Me.TabControl1.Controls.Add(Me.TabTrimInst)
        Me.TabControl1.Controls.Add(Me.TabOthinst)
        Me.TabControl1.Controls.Add(Me.TabGrey)
        Me.TabControl1.Location = New System.Drawing.Point(4, 88)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(672, 376)
        Me.TabControl1.TabIndex = 0
        '
        'TabFabIsnst
        '
        Me.TabFabIsnst.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabFabIsnst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabFabIsnst.Controls.Add(Me.grpColor)
        Me.TabFabIsnst.Controls.Add(Me.grdFabDetails)
        Me.TabFabIsnst.Controls.Add(Me.Label3)
        Me.TabFabIsnst.Location = New System.Drawing.Point(4, 22)
        Me.TabFabIsnst.Name = "TabFabIsnst"
        Me.TabFabIsnst.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabFabIsnst.Size = New System.Drawing.Size(664, 350)
        Me.TabFabIsnst.TabIndex = 0
        Me.TabFabIsnst.Text = "Fabric Purchase Instructions"
        '
        'grpColor
        '
        Me.grpColor.Controls.Add(Me.btnFabSub)
        Me.grpColor.Controls.Add(Me.btnFabAdd)
        Me.grpColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpColor.Location = New System.Drawing.Point(1, 312)
        Me.grpColor.Name = "grpColor"
        Me.grpColor.Size = New System.Drawing.Size(64, 32)
        Me.grpColor.TabIndex = 128
        Me.grpColor.TabStop = False
        '
        'btnFabSub
        '
        Me.btnFabSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFabSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFabSub.ImageIndex = 1
        Me.btnFabSub.ImageList = Me.ImageList3
        Me.btnFabSub.Location = New System.Drawing.Point(36, 7)
        Me.btnFabSub.Name = "btnFabSub"
        Me.btnFabSub.Size = New System.Drawing.Size(26, 23)
        Me.btnFabSub.TabIndex = 1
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
        'btnFabAdd
        '
        Me.btnFabAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFabAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFabAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFabAdd.Image = CType(resources.GetObject("btnFabAdd.Image"), System.Drawing.Image)
        Me.btnFabAdd.Location = New System.Drawing.Point(6, 9)
        Me.btnFabAdd.Name = "btnFabAdd"
        Me.btnFabAdd.Size = New System.Drawing.Size(24, 20)
        Me.btnFabAdd.TabIndex = 0
        Me.btnFabAdd.UseVisualStyleBackColor = False
        '
        'grdFabDetails
        '
        Me.grdFabDetails.Location = New System.Drawing.Point(0, 0)
        Me.grdFabDetails.Name = "grdFabDetails"
        Me.grdFabDetails.OcxState = CType(resources.GetObject("grdFabDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdFabDetails.Size = New System.Drawing.Size(663, 312)
        Me.grdFabDetails.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(-5, -1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(673, 17)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Fabric Purchase Instructions"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabTrimInst
        '
        Me.TabTrimInst.BackColor = System.Drawing.Color.Linen
        Me.TabTrimInst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabTrimInst.Controls.Add(Me.GroupBox1)
        Me.TabTrimInst.Controls.Add(Me.grdTrimDetails)
        Me.TabTrimInst.Controls.Add(Me.Label4)
        Me.TabTrimInst.Location = New System.Drawing.Point(4, 22)
        Me.TabTrimInst.Name = "TabTrimInst"
        Me.TabTrimInst.Size = New System.Drawing.Size(664, 350)
        Me.TabTrimInst.TabIndex = 3
        Me.TabTrimInst.Text = "Trim Purchase Instructions"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnTrimSub)
        Me.GroupBox1.Controls.Add(Me.btnTrimAdd)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(1, 314)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(64, 32)
        Me.GroupBox1.TabIndex = 129
        Me.GroupBox1.TabStop = False
        '
        'btnTrimSub
        '
        Me.btnTrimSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTrimSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnTrimSub.ImageIndex = 1
        Me.btnTrimSub.ImageList = Me.ImageList3
        Me.btnTrimSub.Location = New System.Drawing.Point(36, 7)
        Me.btnTrimSub.Name = "btnTrimSub"
        Me.btnTrimSub.Size = New System.Drawing.Size(26, 23)
        Me.btnTrimSub.TabIndex = 1
        '
        'btnTrimAdd
        '
        Me.btnTrimAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnTrimAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTrimAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnTrimAdd.Image = CType(resources.GetObject("btnTrimAdd.Image"), System.Drawing.Image)
        Me.btnTrimAdd.Location = New System.Drawing.Point(6, 9)
        Me.btnTrimAdd.Name = "btnTrimAdd"
        Me.btnTrimAdd.Size = New System.Drawing.Size(24, 20)
        Me.btnTrimAdd.TabIndex = 0
        Me.btnTrimAdd.UseVisualStyleBackColor = False
        '
        'grdTrimDetails
        '
        Me.grdTrimDetails.Location = New System.Drawing.Point(0, 15)
        Me.grdTrimDetails.Name = "grdTrimDetails"
        Me.grdTrimDetails.OcxState = CType(resources.GetObject("grdTrimDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdTrimDetails.Size = New System.Drawing.Size(663, 297)
        Me.grdTrimDetails.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Indigo
        Me.Label4.Location = New System.Drawing.Point(-5, -1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(673, 17)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Trims Purchase Instructions"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabOthinst
        '
        Me.TabOthinst.BackColor = System.Drawing.Color.Linen
        Me.TabOthinst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOthinst.Controls.Add(Me.GroupBox2)
        Me.TabOthinst.Controls.Add(Me.grdOtherDetails)
        Me.TabOthinst.Controls.Add(Me.Label5)
        Me.TabOthinst.Location = New System.Drawing.Point(4, 22)
        Me.TabOthinst.Name = "TabOthinst"
        Me.TabOthinst.Size = New System.Drawing.Size(664, 350)
        Me.TabOthinst.TabIndex = 2
        Me.TabOthinst.Text = "Other Purchase Instructions"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnothSub)
        Me.GroupBox2.Controls.Add(Me.btnOthAdd)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 313)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(64, 32)
        Me.GroupBox2.TabIndex = 129
        Me.GroupBox2.TabStop = False
        '
        'btnothSub
        '
        Me.btnothSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnothSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnothSub.ImageIndex = 1
        Me.btnothSub.ImageList = Me.ImageList3
        Me.btnothSub.Location = New System.Drawing.Point(36, 7)
        Me.btnothSub.Name = "btnothSub"
        Me.btnothSub.Size = New System.Drawing.Size(26, 23)
        Me.btnothSub.TabIndex = 1
        '
        'btnOthAdd
        '
        Me.btnOthAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnOthAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOthAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnOthAdd.Image = CType(resources.GetObject("btnOthAdd.Image"), System.Drawing.Image)
        Me.btnOthAdd.Location = New System.Drawing.Point(6, 9)
        Me.btnOthAdd.Name = "btnOthAdd"
        Me.btnOthAdd.Size = New System.Drawing.Size(24, 20)
        Me.btnOthAdd.TabIndex = 0
        Me.btnOthAdd.UseVisualStyleBackColor = False
        '
        'grdOtherDetails
        '
        Me.grdOtherDetails.Location = New System.Drawing.Point(0, 15)
        Me.grdOtherDetails.Name = "grdOtherDetails"
        Me.grdOtherDetails.OcxState = CType(resources.GetObject("grdOtherDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdOtherDetails.Size = New System.Drawing.Size(663, 297)
        Me.grdOtherDetails.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Indigo
        Me.Label5.Location = New System.Drawing.Point(-5, -1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(673, 17)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Others Purchase Instructions"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabGrey
        '
        Me.TabGrey.BackColor = System.Drawing.Color.Linen
        Me.TabGrey.Controls.Add(Me.btnGreySub)
        Me.TabGrey.Controls.Add(Me.btngreyadd)
        Me.TabGrey.Controls.Add(Me.grdGreyDetails)
        Me.TabGrey.Controls.Add(Me.Label6)
        Me.TabGrey.Location = New System.Drawing.Point(4, 22)
        Me.TabGrey.Name = "TabGrey"
        Me.TabGrey.Size = New System.Drawing.Size(664, 350)
        Me.TabGrey.TabIndex = 4
        Me.TabGrey.Text = "Grey Purchase Instructions"
        '
        'btnGreySub
        '
        Me.btnGreySub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGreySub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnGreySub.ImageIndex = 1
        Me.btnGreySub.ImageList = Me.ImageList3
        Me.btnGreySub.Location = New System.Drawing.Point(34, 320)
        Me.btnGreySub.Name = "btnGreySub"
        Me.btnGreySub.Size = New System.Drawing.Size(26, 23)
        Me.btnGreySub.TabIndex = 19
        '
        'btngreyadd
        '
        Me.btngreyadd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btngreyadd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btngreyadd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btngreyadd.Image = CType(resources.GetObject("btngreyadd.Image"), System.Drawing.Image)
        Me.btngreyadd.Location = New System.Drawing.Point(8, 320)
        Me.btngreyadd.Name = "btngreyadd"
        Me.btngreyadd.Size = New System.Drawing.Size(24, 20)
        Me.btngreyadd.TabIndex = 18
        Me.btngreyadd.UseVisualStyleBackColor = False
        '
        'grdGreyDetails
        '
        Me.grdGreyDetails.Location = New System.Drawing.Point(1, 17)
        Me.grdGreyDetails.Name = "grdGreyDetails"
        Me.grdGreyDetails.OcxState = CType(resources.GetObject("grdGreyDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdGreyDetails.Size = New System.Drawing.Size(663, 297)
        Me.grdGreyDetails.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Indigo
        Me.Label6.Location = New System.Drawing.Point(-4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(673, 17)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Grey Purchase Instructions"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(617, 39)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'frmInstructions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 549)
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Name = "frmInstructions"
        Me.Text = "Terms And Conditions"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabFabIsnst.ResumeLayout(False)
        Me.grpColor.ResumeLayout(False)
        CType(Me.grdFabDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTrimInst.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdTrimDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabOthinst.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grdOtherDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGrey.ResumeLayout(False)
        CType(Me.grdGreyDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
