Partial Class frmUpdateTA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabCaption As System.Windows.Forms.Label
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSampNo As System.Windows.Forms.TextBox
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
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents lblcountry As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblcompany As System.Windows.Forms.Label
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Friend WithEvents grduser As AxFPSpread.AxvaSpread
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUpdateTA))
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabCaption = New System.Windows.Forms.Label
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grduser = New AxFPSpread.AxvaSpread
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblcompany = New System.Windows.Forms.Label
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.lblcountry = New System.Windows.Forms.Label
        Me.txtSampNo = New System.Windows.Forms.TextBox
        Me.lbltrackno = New System.Windows.Forms.Label
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.lblseason = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSampDt = New System.Windows.Forms.DateTimePicker
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtref = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.txtOrderDT = New System.Windows.Forms.DateTimePicker
        Me.txtrefid = New System.Windows.Forms.TextBox
        Me.lblref = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.OptOthers = New System.Windows.Forms.RadioButton
        Me.optSample = New System.Windows.Forms.RadioButton
        Me.OptRegular = New System.Windows.Forms.RadioButton
        Me.optEnquiry = New System.Windows.Forms.RadioButton
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtGarDesc = New System.Windows.Forms.TextBox
        Me.lblgarment = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grduser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList3
        '
        Me.ImageList3.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.RoyalBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabCaption)
        Me.Panel2.Location = New System.Drawing.Point(56, 56)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(713, 20)
        Me.Panel2.TabIndex = 155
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
        Me.LabCaption.Size = New System.Drawing.Size(165, 17)
        Me.LabCaption.TabIndex = 0
        Me.LabCaption.Text = "          TARGET - Update CP"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton1, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(792, 41)
        Me.tbrGeneral.TabIndex = 153
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Tag = ""
        Me.ToolBarButton4.Visible = False
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        Me.ToolBarButton5.ToolTipText = "Save Record"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 4
        Me.ToolBarButton1.Tag = "Mode"
        Me.ToolBarButton1.Text = "Cancel"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Tag = ""
        Me.ToolBarButton7.Visible = False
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
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Linen
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.grduser)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Location = New System.Drawing.Point(56, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(712, 424)
        Me.Panel1.TabIndex = 154
        '
        'grduser
        '
        Me.grduser.ContainingControl = Me
        Me.grduser.Location = New System.Drawing.Point(8, 168)
        Me.grduser.Name = "grduser"
        Me.grduser.OcxState = CType(resources.GetObject("grduser.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grduser.Size = New System.Drawing.Size(688, 240)
        Me.grduser.TabIndex = 16
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txtCompany)
        Me.Panel3.Controls.Add(Me.lblcompany)
        Me.Panel3.Controls.Add(Me.txtCountry)
        Me.Panel3.Controls.Add(Me.lblcountry)
        Me.Panel3.Controls.Add(Me.txtSampNo)
        Me.Panel3.Controls.Add(Me.lbltrackno)
        Me.Panel3.Controls.Add(Me.txtSeason)
        Me.Panel3.Controls.Add(Me.lblseason)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.txtSampDt)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Controls.Add(Me.txtStyle)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.txtOrderNo)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.txtGarDesc)
        Me.Panel3.Controls.Add(Me.lblgarment)
        Me.Panel3.Controls.Add(Me.txtBuyer)
        Me.Panel3.Controls.Add(Me.lblBuyer)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Location = New System.Drawing.Point(3, 12)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(704, 153)
        Me.Panel3.TabIndex = 0
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCompany.Location = New System.Drawing.Point(96, 2)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(216, 20)
        Me.txtCompany.TabIndex = 86
        Me.txtCompany.Text = ""
        '
        'lblcompany
        '
        Me.lblcompany.AutoSize = True
        Me.lblcompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblcompany.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblcompany.Location = New System.Drawing.Point(15, 3)
        Me.lblcompany.Name = "lblcompany"
        Me.lblcompany.Size = New System.Drawing.Size(63, 17)
        Me.lblcompany.TabIndex = 87
        Me.lblcompany.Text = "Company"
        '
        'txtCountry
        '
        Me.txtCountry.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCountry.Location = New System.Drawing.Point(96, 104)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(216, 20)
        Me.txtCountry.TabIndex = 84
        Me.txtCountry.Text = ""
        '
        'lblcountry
        '
        Me.lblcountry.AutoSize = True
        Me.lblcountry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblcountry.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblcountry.Location = New System.Drawing.Point(24, 104)
        Me.lblcountry.Name = "lblcountry"
        Me.lblcountry.Size = New System.Drawing.Size(54, 17)
        Me.lblcountry.TabIndex = 85
        Me.lblcountry.Text = "Country"
        '
        'txtSampNo
        '
        Me.txtSampNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSampNo.Location = New System.Drawing.Point(392, 104)
        Me.txtSampNo.Name = "txtSampNo"
        Me.txtSampNo.Size = New System.Drawing.Size(84, 20)
        Me.txtSampNo.TabIndex = 83
        Me.txtSampNo.Text = ""
        Me.txtSampNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbltrackno
        '
        Me.lbltrackno.AutoSize = True
        Me.lbltrackno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbltrackno.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltrackno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbltrackno.Location = New System.Drawing.Point(320, 104)
        Me.lbltrackno.Name = "lbltrackno"
        Me.lbltrackno.Size = New System.Drawing.Size(50, 17)
        Me.lbltrackno.TabIndex = 82
        Me.lbltrackno.Text = "CP. No."
        '
        'txtSeason
        '
        Me.txtSeason.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSeason.Location = New System.Drawing.Point(96, 80)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(216, 20)
        Me.txtSeason.TabIndex = 73
        Me.txtSeason.Text = ""
        '
        'lblseason
        '
        Me.lblseason.AutoSize = True
        Me.lblseason.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblseason.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblseason.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblseason.Location = New System.Drawing.Point(28, 80)
        Me.lblseason.Name = "lblseason"
        Me.lblseason.Size = New System.Drawing.Size(50, 17)
        Me.lblseason.TabIndex = 80
        Me.lblseason.Text = "Season"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(480, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 17)
        Me.Label9.TabIndex = 79
        Me.Label9.Text = "Date"
        '
        'txtSampDt
        '
        Me.txtSampDt.AllowDrop = True
        Me.txtSampDt.CustomFormat = "dd/MM/yyyy   hh:mm:ss  tt"
        Me.txtSampDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtSampDt.Location = New System.Drawing.Point(520, 104)
        Me.txtSampDt.Name = "txtSampDt"
        Me.txtSampDt.Size = New System.Drawing.Size(156, 20)
        Me.txtSampDt.TabIndex = 74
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
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox2.Location = New System.Drawing.Point(328, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(360, 88)
        Me.GroupBox2.TabIndex = 78
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Type"
        '
        'txtref
        '
        Me.txtref.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtref.Location = New System.Drawing.Point(96, 58)
        Me.txtref.Name = "txtref"
        Me.txtref.ReadOnly = True
        Me.txtref.Size = New System.Drawing.Size(224, 20)
        Me.txtref.TabIndex = 14
        Me.txtref.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(64, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 17)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Ref"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(64, 32)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(51, 16)
        Me.lblDate.TabIndex = 73
        Me.lblDate.Text = "Order Dt."
        '
        'txtOrderDT
        '
        Me.txtOrderDT.AllowDrop = True
        Me.txtOrderDT.CustomFormat = "dd/MM/yyyy"
        Me.txtOrderDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderDT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtOrderDT.Location = New System.Drawing.Point(144, 29)
        Me.txtOrderDT.Name = "txtOrderDT"
        Me.txtOrderDT.Size = New System.Drawing.Size(84, 20)
        Me.txtOrderDT.TabIndex = 13
        '
        'txtrefid
        '
        Me.txtrefid.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtrefid.Location = New System.Drawing.Point(144, 8)
        Me.txtrefid.Name = "txtrefid"
        Me.txtrefid.Size = New System.Drawing.Size(84, 20)
        Me.txtrefid.TabIndex = 12
        Me.txtrefid.Text = ""
        '
        'lblref
        '
        Me.lblref.AutoSize = True
        Me.lblref.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblref.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblref.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblref.Location = New System.Drawing.Point(64, 12)
        Me.lblref.Name = "lblref"
        Me.lblref.Size = New System.Drawing.Size(54, 17)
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
        Me.Label7.Location = New System.Drawing.Point(68, 52)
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
        Me.Label22.Location = New System.Drawing.Point(60, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(1, 76)
        Me.Label22.TabIndex = 68
        '
        'OptOthers
        '
        Me.OptOthers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptOthers.ForeColor = System.Drawing.Color.DarkMagenta
        Me.OptOthers.Location = New System.Drawing.Point(4, 65)
        Me.OptOthers.Name = "OptOthers"
        Me.OptOthers.Size = New System.Drawing.Size(64, 20)
        Me.OptOthers.TabIndex = 11
        Me.OptOthers.Text = "Others"
        '
        'optSample
        '
        Me.optSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSample.ForeColor = System.Drawing.Color.DarkMagenta
        Me.optSample.Location = New System.Drawing.Point(4, 49)
        Me.optSample.Name = "optSample"
        Me.optSample.Size = New System.Drawing.Size(64, 16)
        Me.optSample.TabIndex = 10
        Me.optSample.Text = "Sample"
        '
        'OptRegular
        '
        Me.OptRegular.Checked = True
        Me.OptRegular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptRegular.ForeColor = System.Drawing.Color.DarkMagenta
        Me.OptRegular.Location = New System.Drawing.Point(4, 13)
        Me.OptRegular.Name = "OptRegular"
        Me.OptRegular.Size = New System.Drawing.Size(68, 17)
        Me.OptRegular.TabIndex = 8
        Me.OptRegular.TabStop = True
        Me.OptRegular.Text = "Regular"
        '
        'optEnquiry
        '
        Me.optEnquiry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEnquiry.ForeColor = System.Drawing.Color.DarkMagenta
        Me.optEnquiry.Location = New System.Drawing.Point(4, 29)
        Me.optEnquiry.Name = "optEnquiry"
        Me.optEnquiry.Size = New System.Drawing.Size(64, 20)
        Me.optEnquiry.TabIndex = 9
        Me.optEnquiry.Text = "Enquiry"
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStyle.Location = New System.Drawing.Point(96, 128)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(216, 20)
        Me.txtStyle.TabIndex = 72
        Me.txtStyle.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(42, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 17)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "Style"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtOrderNo.Location = New System.Drawing.Point(392, 128)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(136, 20)
        Me.txtOrderNo.TabIndex = 71
        Me.txtOrderNo.Text = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(320, 128)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 17)
        Me.Label11.TabIndex = 76
        Me.Label11.Text = "Order No."
        '
        'txtGarDesc
        '
        Me.txtGarDesc.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGarDesc.Location = New System.Drawing.Point(96, 53)
        Me.txtGarDesc.Name = "txtGarDesc"
        Me.txtGarDesc.Size = New System.Drawing.Size(216, 20)
        Me.txtGarDesc.TabIndex = 70
        Me.txtGarDesc.Text = ""
        '
        'lblgarment
        '
        Me.lblgarment.AutoSize = True
        Me.lblgarment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblgarment.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgarment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblgarment.Location = New System.Drawing.Point(19, 56)
        Me.lblgarment.Name = "lblgarment"
        Me.lblgarment.Size = New System.Drawing.Size(59, 17)
        Me.lblgarment.TabIndex = 75
        Me.lblgarment.Text = "Garment"
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBuyer.Location = New System.Drawing.Point(96, 28)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(217, 20)
        Me.txtBuyer.TabIndex = 10
        Me.txtBuyer.Text = ""
        '
        'lblBuyer
        '
        Me.lblBuyer.AutoSize = True
        Me.lblBuyer.BackColor = System.Drawing.Color.Linen
        Me.lblBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBuyer.Location = New System.Drawing.Point(37, 29)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(41, 17)
        Me.lblBuyer.TabIndex = 11
        Me.lblBuyer.Text = "Buyer"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(120, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 17)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Issue No."
        '
        'frmUpdateTA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(792, 585)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmUpdateTA"
        Me.Text = "UpdateCP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.grduser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
