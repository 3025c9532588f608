Partial Class frmMyTask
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
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabCaption As System.Windows.Forms.Label
    Public WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grduser As AxFPSpread.AxvaSpread
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblcompany As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents lblcountry As System.Windows.Forms.Label
    Friend WithEvents lbltrackno As System.Windows.Forms.Label
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents lblseason As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSampDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtref As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtOrderDT As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtrefid As System.Windows.Forms.TextBox
    Friend WithEvents lblref As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents OptOthers As System.Windows.Forms.RadioButton
    Friend WithEvents optSample As System.Windows.Forms.RadioButton
    Friend WithEvents OptRegular As System.Windows.Forms.RadioButton
    Friend WithEvents optEnquiry As System.Windows.Forms.RadioButton
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtGarDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblgarment As System.Windows.Forms.Label
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents rbPending As System.Windows.Forms.RadioButton
    Friend WithEvents rbALL As System.Windows.Forms.RadioButton
    Friend WithEvents rbComp As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSampNo As System.Windows.Forms.TextBox
    Friend WithEvents tbhelp As System.Windows.Forms.ToolBarButton
    Friend WithEvents PnlWorkFlow As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GrdWork As AxFPSpread.AxvaSpread
    Friend WithEvents txtIpoNo As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskName As System.Windows.Forms.TextBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents delbtn As System.Windows.Forms.Button
    Friend WithEvents addbtn As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager((GetType(frmMyTask)))
        Me.tbrGeneral = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton()
        Me.tbhelp = New System.Windows.Forms.ToolBarButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LabCaption = New System.Windows.Forms.Label()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PnlWorkFlow = New System.Windows.Forms.Panel()
        Me.delbtn = New System.Windows.Forms.Button()
        Me.addbtn = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.GrdWork = New AxFPSpread.AxvaSpread()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtIpoNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTaskName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grduser = New AxFPSpread.AxvaSpread()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtSeason = New System.Windows.Forms.TextBox()
        Me.txtStyle = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.rbPending = New System.Windows.Forms.RadioButton()
        Me.rbComp = New System.Windows.Forms.RadioButton()
        Me.rbALL = New System.Windows.Forms.RadioButton()
        Me.lbltrackno = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.lblcompany = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.lblseason = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtref = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.txtOrderDT = New System.Windows.Forms.DateTimePicker()
        Me.txtrefid = New System.Windows.Forms.TextBox()
        Me.lblref = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.OptOthers = New System.Windows.Forms.RadioButton()
        Me.optSample = New System.Windows.Forms.RadioButton()
        Me.OptRegular = New System.Windows.Forms.RadioButton()
        Me.optEnquiry = New System.Windows.Forms.RadioButton()
        Me.txtSampNo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtOrderNo = New System.Windows.Forms.TextBox()
        Me.txtGarDesc = New System.Windows.Forms.TextBox()
        Me.lblgarment = New System.Windows.Forms.Label()
        Me.txtBuyer = New System.Windows.Forms.TextBox()
        Me.lblBuyer = New System.Windows.Forms.Label()
        Me.lblcountry = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSampDt = New System.Windows.Forms.DateTimePicker()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PnlWorkFlow.SuspendLayout()
        CType(Me.GrdWork, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.grduser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton1, Me.ToolBarButton7, Me.ToolBarButton8, Me.tbhelp})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(792, 41)
        Me.tbrGeneral.TabIndex = 156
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
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 4
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Mode"
        Me.ToolBarButton1.Text = "Cancel"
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
        'tbhelp
        '
        Me.tbhelp.ImageIndex = 6
        Me.tbhelp.Name = "tbhelp"
        Me.tbhelp.Tag = "Help"
        Me.tbhelp.Text = "Search"
        Me.tbhelp.ToolTipText = "Search"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.RoyalBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabCaption)
        Me.Panel2.Location = New System.Drawing.Point(56, 48)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(713, 20)
        Me.Panel2.TabIndex = 158
        '
        'LabCaption
        '
        Me.LabCaption.AutoSize = True
        Me.LabCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabCaption.ForeColor = System.Drawing.Color.White
        Me.LabCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabCaption.Location = New System.Drawing.Point(-4, 0)
        Me.LabCaption.Name = "LabCaption"
        Me.LabCaption.Size = New System.Drawing.Size(261, 15)
        Me.LabCaption.TabIndex = 0
        Me.LabCaption.Text = "          TARGET - Update Critical Path     "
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
        Me.ImageList3.Images.SetKeyName(5, "Greenlabel.bmp")
        Me.ImageList3.Images.SetKeyName(6, "Redlabel.bmp")
        Me.ImageList3.Images.SetKeyName(7, "YellowLabel.bmp")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PnlWorkFlow)
        Me.Panel1.Controls.Add(Me.grduser)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Location = New System.Drawing.Point(56, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(712, 432)
        Me.Panel1.TabIndex = 157
        '
        'PnlWorkFlow
        '
        Me.PnlWorkFlow.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlWorkFlow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlWorkFlow.Controls.Add(Me.delbtn)
        Me.PnlWorkFlow.Controls.Add(Me.addbtn)
        Me.PnlWorkFlow.Controls.Add(Me.BtnCancel)
        Me.PnlWorkFlow.Controls.Add(Me.BtnOk)
        Me.PnlWorkFlow.Controls.Add(Me.GrdWork)
        Me.PnlWorkFlow.Controls.Add(Me.Panel5)
        Me.PnlWorkFlow.Controls.Add(Me.txtIpoNo)
        Me.PnlWorkFlow.Controls.Add(Me.Label2)
        Me.PnlWorkFlow.Controls.Add(Me.txtTaskName)
        Me.PnlWorkFlow.Controls.Add(Me.Label3)
        Me.PnlWorkFlow.Location = New System.Drawing.Point(42, 146)
        Me.PnlWorkFlow.Name = "PnlWorkFlow"
        Me.PnlWorkFlow.Size = New System.Drawing.Size(488, 281)
        Me.PnlWorkFlow.TabIndex = 17
        Me.PnlWorkFlow.Visible = False
        '
        'delbtn
        '
        Me.delbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.delbtn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.delbtn.Image = CType(resources.GetObject("delbtn.Image"), System.Drawing.Image)
        Me.delbtn.Location = New System.Drawing.Point(32, 248)
        Me.delbtn.Name = "delbtn"
        Me.delbtn.Size = New System.Drawing.Size(21, 19)
        Me.delbtn.TabIndex = 177
        '
        'addbtn
        '
        Me.addbtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.addbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.addbtn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.addbtn.Image = CType(resources.GetObject("addbtn.Image"), System.Drawing.Image)
        Me.addbtn.Location = New System.Drawing.Point(8, 248)
        Me.addbtn.Name = "addbtn"
        Me.addbtn.Size = New System.Drawing.Size(19, 17)
        Me.addbtn.TabIndex = 176
        Me.addbtn.UseVisualStyleBackColor = False
        '
        'BtnCancel
        '
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.ForeColor = System.Drawing.Color.DarkRed
        Me.BtnCancel.Location = New System.Drawing.Point(188, 248)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(56, 23)
        Me.BtnCancel.TabIndex = 162
        Me.BtnCancel.Text = "Cancel"
        '
        'BtnOk
        '
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOk.ForeColor = System.Drawing.Color.DarkRed
        Me.BtnOk.Location = New System.Drawing.Point(120, 248)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(56, 23)
        Me.BtnOk.TabIndex = 161
        Me.BtnOk.Text = "OK"
        '
        'GrdWork
        '
        Me.GrdWork.Location = New System.Drawing.Point(1, 76)
        Me.GrdWork.Name = "GrdWork"
        Me.GrdWork.OcxState = CType(resources.GetObject("GrdWork.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdWork.Size = New System.Drawing.Size(480, 164)
        Me.GrdWork.TabIndex = 160
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Location = New System.Drawing.Point(-1, 56)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(482, 20)
        Me.Panel5.TabIndex = 159
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(109, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(165, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = " Comment Description    "
        '
        'txtIpoNo
        '
        Me.txtIpoNo.BackColor = System.Drawing.SystemColors.Info
        Me.txtIpoNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIpoNo.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtIpoNo.Location = New System.Drawing.Point(91, 33)
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.ReadOnly = True
        Me.txtIpoNo.Size = New System.Drawing.Size(240, 21)
        Me.txtIpoNo.TabIndex = 78
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(18, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 79
        Me.Label2.Text = "IpoNo/Style"
        '
        'txtTaskName
        '
        Me.txtTaskName.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaskName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaskName.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtTaskName.Location = New System.Drawing.Point(90, 9)
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.ReadOnly = True
        Me.txtTaskName.Size = New System.Drawing.Size(240, 21)
        Me.txtTaskName.TabIndex = 76
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(18, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 77
        Me.Label3.Text = "Task Name"
        '
        'grduser
        '
        Me.grduser.Location = New System.Drawing.Point(8, 191)
        Me.grduser.Name = "grduser"
        Me.grduser.OcxState = CType(resources.GetObject("grduser.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grduser.Size = New System.Drawing.Size(696, 233)
        Me.grduser.TabIndex = 16
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txtSeason)
        Me.Panel3.Controls.Add(Me.txtStyle)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.txtCompany)
        Me.Panel3.Controls.Add(Me.lblcompany)
        Me.Panel3.Controls.Add(Me.txtCountry)
        Me.Panel3.Controls.Add(Me.lblseason)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.txtOrderNo)
        Me.Panel3.Controls.Add(Me.txtGarDesc)
        Me.Panel3.Controls.Add(Me.lblgarment)
        Me.Panel3.Controls.Add(Me.txtBuyer)
        Me.Panel3.Controls.Add(Me.lblBuyer)
        Me.Panel3.Controls.Add(Me.lblcountry)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.txtSampDt)
        Me.Panel3.Location = New System.Drawing.Point(-1, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(712, 176)
        Me.Panel3.TabIndex = 0
        '
        'txtSeason
        '
        Me.txtSeason.BackColor = System.Drawing.SystemColors.Info
        Me.txtSeason.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSeason.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtSeason.Location = New System.Drawing.Point(96, 80)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.ReadOnly = True
        Me.txtSeason.Size = New System.Drawing.Size(216, 21)
        Me.txtSeason.TabIndex = 73
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.Info
        Me.txtStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStyle.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtStyle.Location = New System.Drawing.Point(384, 56)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.ReadOnly = True
        Me.txtStyle.Size = New System.Drawing.Size(216, 21)
        Me.txtStyle.TabIndex = 72
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtUser)
        Me.GroupBox1.Controls.Add(Me.rbPending)
        Me.GroupBox1.Controls.Add(Me.rbComp)
        Me.GroupBox1.Controls.Add(Me.rbALL)
        Me.GroupBox1.Controls.Add(Me.lbltrackno)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(312, 64)
        Me.GroupBox1.TabIndex = 92
        Me.GroupBox1.TabStop = False
        '
        'txtUser
        '
        Me.txtUser.BackColor = System.Drawing.SystemColors.Window
        Me.txtUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser.Location = New System.Drawing.Point(56, 35)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(168, 20)
        Me.txtUser.TabIndex = 83
        '
        'rbPending
        '
        Me.rbPending.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPending.ForeColor = System.Drawing.Color.DarkMagenta
        Me.rbPending.Location = New System.Drawing.Point(96, 16)
        Me.rbPending.Name = "rbPending"
        Me.rbPending.Size = New System.Drawing.Size(64, 20)
        Me.rbPending.TabIndex = 88
        Me.rbPending.Text = "Pending"
        '
        'rbComp
        '
        Me.rbComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbComp.ForeColor = System.Drawing.Color.DarkMagenta
        Me.rbComp.Location = New System.Drawing.Point(168, 16)
        Me.rbComp.Name = "rbComp"
        Me.rbComp.Size = New System.Drawing.Size(80, 20)
        Me.rbComp.TabIndex = 90
        Me.rbComp.Text = "Completed"
        '
        'rbALL
        '
        Me.rbALL.Checked = True
        Me.rbALL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbALL.ForeColor = System.Drawing.Color.DarkMagenta
        Me.rbALL.Location = New System.Drawing.Point(56, 16)
        Me.rbALL.Name = "rbALL"
        Me.rbALL.Size = New System.Drawing.Size(64, 20)
        Me.rbALL.TabIndex = 89
        Me.rbALL.TabStop = True
        Me.rbALL.Text = "All"
        '
        'lbltrackno
        '
        Me.lbltrackno.AutoSize = True
        Me.lbltrackno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbltrackno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltrackno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbltrackno.Location = New System.Drawing.Point(8, 37)
        Me.lbltrackno.Name = "lbltrackno"
        Me.lbltrackno.Size = New System.Drawing.Size(33, 13)
        Me.lbltrackno.TabIndex = 82
        Me.lbltrackno.Text = "User"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Task"
        Me.Label1.Visible = False
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.SystemColors.Info
        Me.txtCompany.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtCompany.Location = New System.Drawing.Point(96, 4)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.ReadOnly = True
        Me.txtCompany.Size = New System.Drawing.Size(216, 21)
        Me.txtCompany.TabIndex = 86
        '
        'lblcompany
        '
        Me.lblcompany.AutoSize = True
        Me.lblcompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblcompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblcompany.Location = New System.Drawing.Point(24, 3)
        Me.lblcompany.Name = "lblcompany"
        Me.lblcompany.Size = New System.Drawing.Size(58, 13)
        Me.lblcompany.TabIndex = 87
        Me.lblcompany.Text = "Company"
        '
        'txtCountry
        '
        Me.txtCountry.BackColor = System.Drawing.SystemColors.Info
        Me.txtCountry.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountry.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtCountry.Location = New System.Drawing.Point(384, 8)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.ReadOnly = True
        Me.txtCountry.Size = New System.Drawing.Size(216, 21)
        Me.txtCountry.TabIndex = 84
        '
        'lblseason
        '
        Me.lblseason.AutoSize = True
        Me.lblseason.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblseason.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblseason.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblseason.Location = New System.Drawing.Point(24, 80)
        Me.lblseason.Name = "lblseason"
        Me.lblseason.Size = New System.Drawing.Size(49, 13)
        Me.lblseason.TabIndex = 80
        Me.lblseason.Text = "Season"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtref)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.lblDate)
        Me.GroupBox2.Controls.Add(Me.txtOrderDT)
        Me.GroupBox2.Controls.Add(Me.txtrefid)
        Me.GroupBox2.Controls.Add(Me.lblref)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.OptOthers)
        Me.GroupBox2.Controls.Add(Me.optSample)
        Me.GroupBox2.Controls.Add(Me.OptRegular)
        Me.GroupBox2.Controls.Add(Me.optEnquiry)
        Me.GroupBox2.Controls.Add(Me.txtSampNo)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox2.Location = New System.Drawing.Point(328, 74)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(344, 96)
        Me.GroupBox2.TabIndex = 78
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Type"
        '
        'txtref
        '
        Me.txtref.BackColor = System.Drawing.SystemColors.Info
        Me.txtref.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtref.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtref.Location = New System.Drawing.Point(97, 61)
        Me.txtref.Name = "txtref"
        Me.txtref.ReadOnly = True
        Me.txtref.Size = New System.Drawing.Size(224, 21)
        Me.txtref.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(65, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Ref"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(65, 35)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(50, 13)
        Me.lblDate.TabIndex = 73
        Me.lblDate.Text = "Order Dt."
        '
        'txtOrderDT
        '
        Me.txtOrderDT.AllowDrop = True
        Me.txtOrderDT.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.txtOrderDT.CalendarTitleForeColor = System.Drawing.Color.AliceBlue
        Me.txtOrderDT.CustomFormat = "dd/MM/yyyy"
        Me.txtOrderDT.Enabled = False
        Me.txtOrderDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderDT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtOrderDT.Location = New System.Drawing.Point(145, 32)
        Me.txtOrderDT.Name = "txtOrderDT"
        Me.txtOrderDT.Size = New System.Drawing.Size(84, 20)
        Me.txtOrderDT.TabIndex = 13
        '
        'txtrefid
        '
        Me.txtrefid.BackColor = System.Drawing.SystemColors.Info
        Me.txtrefid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrefid.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtrefid.Location = New System.Drawing.Point(145, 11)
        Me.txtrefid.Name = "txtrefid"
        Me.txtrefid.ReadOnly = True
        Me.txtrefid.Size = New System.Drawing.Size(84, 21)
        Me.txtrefid.TabIndex = 12
        '
        'lblref
        '
        Me.lblref.AutoSize = True
        Me.lblref.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblref.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblref.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblref.Location = New System.Drawing.Point(65, 15)
        Me.lblref.Name = "lblref"
        Me.lblref.Size = New System.Drawing.Size(55, 13)
        Me.lblref.TabIndex = 71
        Me.lblref.Text = "IPO No."
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gainsboro
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(69, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 1)
        Me.Label7.TabIndex = 69
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Gainsboro
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label22.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label22.Location = New System.Drawing.Point(61, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(1, 76)
        Me.Label22.TabIndex = 68
        '
        'OptOthers
        '
        Me.OptOthers.Enabled = False
        Me.OptOthers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptOthers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptOthers.ForeColor = System.Drawing.Color.DarkMagenta
        Me.OptOthers.Location = New System.Drawing.Point(5, 67)
        Me.OptOthers.Name = "OptOthers"
        Me.OptOthers.Size = New System.Drawing.Size(64, 20)
        Me.OptOthers.TabIndex = 11
        Me.OptOthers.Text = "Others"
        '
        'optSample
        '
        Me.optSample.Enabled = False
        Me.optSample.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSample.ForeColor = System.Drawing.Color.DarkMagenta
        Me.optSample.Location = New System.Drawing.Point(5, 51)
        Me.optSample.Name = "optSample"
        Me.optSample.Size = New System.Drawing.Size(64, 16)
        Me.optSample.TabIndex = 10
        Me.optSample.Text = "Sample"
        '
        'OptRegular
        '
        Me.OptRegular.Checked = True
        Me.OptRegular.Enabled = False
        Me.OptRegular.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptRegular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptRegular.ForeColor = System.Drawing.Color.DarkMagenta
        Me.OptRegular.Location = New System.Drawing.Point(5, 15)
        Me.OptRegular.Name = "OptRegular"
        Me.OptRegular.Size = New System.Drawing.Size(68, 17)
        Me.OptRegular.TabIndex = 8
        Me.OptRegular.TabStop = True
        Me.OptRegular.Text = "Regular"
        '
        'optEnquiry
        '
        Me.optEnquiry.Enabled = False
        Me.optEnquiry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optEnquiry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEnquiry.ForeColor = System.Drawing.Color.DarkMagenta
        Me.optEnquiry.Location = New System.Drawing.Point(5, 31)
        Me.optEnquiry.Name = "optEnquiry"
        Me.optEnquiry.Size = New System.Drawing.Size(64, 20)
        Me.optEnquiry.TabIndex = 9
        Me.optEnquiry.Text = "Enquiry"
        '
        'txtSampNo
        '
        Me.txtSampNo.BackColor = System.Drawing.SystemColors.Info
        Me.txtSampNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSampNo.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtSampNo.Location = New System.Drawing.Point(240, 32)
        Me.txtSampNo.Name = "txtSampNo"
        Me.txtSampNo.ReadOnly = True
        Me.txtSampNo.Size = New System.Drawing.Size(96, 21)
        Me.txtSampNo.TabIndex = 93
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(272, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 79
        Me.Label9.Text = "CP.  No"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(336, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "Style"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BackColor = System.Drawing.SystemColors.Info
        Me.txtOrderNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderNo.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtOrderNo.Location = New System.Drawing.Point(384, 32)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.ReadOnly = True
        Me.txtOrderNo.Size = New System.Drawing.Size(216, 21)
        Me.txtOrderNo.TabIndex = 71
        '
        'txtGarDesc
        '
        Me.txtGarDesc.BackColor = System.Drawing.SystemColors.Info
        Me.txtGarDesc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGarDesc.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtGarDesc.Location = New System.Drawing.Point(96, 53)
        Me.txtGarDesc.Name = "txtGarDesc"
        Me.txtGarDesc.ReadOnly = True
        Me.txtGarDesc.Size = New System.Drawing.Size(216, 21)
        Me.txtGarDesc.TabIndex = 70
        '
        'lblgarment
        '
        Me.lblgarment.AutoSize = True
        Me.lblgarment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblgarment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgarment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblgarment.Location = New System.Drawing.Point(24, 56)
        Me.lblgarment.Name = "lblgarment"
        Me.lblgarment.Size = New System.Drawing.Size(54, 13)
        Me.lblgarment.TabIndex = 75
        Me.lblgarment.Text = "Garment"
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.SystemColors.Info
        Me.txtBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuyer.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtBuyer.Location = New System.Drawing.Point(96, 28)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.ReadOnly = True
        Me.txtBuyer.Size = New System.Drawing.Size(217, 21)
        Me.txtBuyer.TabIndex = 10
        '
        'lblBuyer
        '
        Me.lblBuyer.AutoSize = True
        Me.lblBuyer.BackColor = System.Drawing.Color.Linen
        Me.lblBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBuyer.Location = New System.Drawing.Point(24, 29)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(39, 13)
        Me.lblBuyer.TabIndex = 11
        Me.lblBuyer.Text = "Buyer"
        '
        'lblcountry
        '
        Me.lblcountry.AutoSize = True
        Me.lblcountry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblcountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblcountry.Location = New System.Drawing.Point(320, 8)
        Me.lblcountry.Name = "lblcountry"
        Me.lblcountry.Size = New System.Drawing.Size(50, 13)
        Me.lblcountry.TabIndex = 85
        Me.lblcountry.Text = "Country"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(320, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 76
        Me.Label11.Text = "Order No."
        '
        'txtSampDt
        '
        Me.txtSampDt.AllowDrop = True
        Me.txtSampDt.CustomFormat = "dd/MM/yyyy   hh:mm:ss  tt"
        Me.txtSampDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtSampDt.Location = New System.Drawing.Point(624, 24)
        Me.txtSampDt.Name = "txtSampDt"
        Me.txtSampDt.Size = New System.Drawing.Size(48, 20)
        Me.txtSampDt.TabIndex = 74
        Me.txtSampDt.Visible = False
        '
        'frmMyTask
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(792, 608)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMyTask"
        Me.Text = "Update Critical Path"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.PnlWorkFlow.ResumeLayout(False)
        Me.PnlWorkFlow.PerformLayout()
        CType(Me.GrdWork, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.grduser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
