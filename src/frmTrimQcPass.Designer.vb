Partial Class frmTrimQcPass
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabCaption As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkAutoReject As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoQc As System.Windows.Forms.CheckBox
    Friend WithEvents grdDetails As AxFPSpread.AxvaSpread
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtQcdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtQcno As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDcdt As System.Windows.Forms.TextBox
    Friend WithEvents txtRecDt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.RichTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtGrNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPoNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents OptGrey As System.Windows.Forms.RadioButton
    Friend WithEvents OptGeneral As System.Windows.Forms.RadioButton
    Friend WithEvents optCombined As System.Windows.Forms.RadioButton
    Friend WithEvents OptRegular As System.Windows.Forms.RadioButton
    Friend WithEvents lblDesign As System.Windows.Forms.Label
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
    Friend WithEvents tbPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblCompany As System.Windows.Forms.LinkLabel
    Friend WithEvents OptProcess As System.Windows.Forms.RadioButton
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents OptJobOrder As System.Windows.Forms.RadioButton
    Friend WithEvents ChkFixed As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrimQcPass))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCompany = New System.Windows.Forms.LinkLabel
        Me.LabCaption = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ChkFixed = New System.Windows.Forms.CheckBox
        Me.chkAutoReject = New System.Windows.Forms.CheckBox
        Me.chkAutoQc = New System.Windows.Forms.CheckBox
        Me.grdDetails = New AxFPSpread.AxvaSpread
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtUnit = New System.Windows.Forms.TextBox
        Me.lblUnit = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtQcdt = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtQcno = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDcdt = New System.Windows.Forms.TextBox
        Me.txtRecDt = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblOrder = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.RichTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtGrNo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPoNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtVendor = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.OptJobOrder = New System.Windows.Forms.RadioButton
        Me.OptProcess = New System.Windows.Forms.RadioButton
        Me.OptGrey = New System.Windows.Forms.RadioButton
        Me.OptGeneral = New System.Windows.Forms.RadioButton
        Me.optCombined = New System.Windows.Forms.RadioButton
        Me.OptRegular = New System.Windows.Forms.RadioButton
        Me.lblDesign = New System.Windows.Forms.Label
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
        Me.tbPrint = New System.Windows.Forms.ToolBarButton
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.RoyalBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblCompany)
        Me.Panel2.Controls.Add(Me.LabCaption)
        Me.Panel2.Location = New System.Drawing.Point(16, 51)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(736, 20)
        Me.Panel2.TabIndex = 152
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Gold
        Me.lblCompany.LinkColor = System.Drawing.Color.Yellow
        Me.lblCompany.Location = New System.Drawing.Point(520, 1)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(248, 16)
        Me.lblCompany.TabIndex = 6
        Me.lblCompany.TabStop = True
        Me.lblCompany.Text = "Company"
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
        Me.LabCaption.Size = New System.Drawing.Size(191, 15)
        Me.LabCaption.TabIndex = 0
        Me.LabCaption.Text = "          TARGET Trim QC Pass"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Linen
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ChkFixed)
        Me.Panel1.Controls.Add(Me.chkAutoReject)
        Me.Panel1.Controls.Add(Me.chkAutoQc)
        Me.Panel1.Controls.Add(Me.grdDetails)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Location = New System.Drawing.Point(16, 67)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 368)
        Me.Panel1.TabIndex = 151
        '
        'ChkFixed
        '
        Me.ChkFixed.Location = New System.Drawing.Point(592, 341)
        Me.ChkFixed.Name = "ChkFixed"
        Me.ChkFixed.Size = New System.Drawing.Size(120, 16)
        Me.ChkFixed.TabIndex = 18
        Me.ChkFixed.Text = "Fixed Dos Print"
        '
        'chkAutoReject
        '
        Me.chkAutoReject.AllowDrop = True
        Me.chkAutoReject.ForeColor = System.Drawing.Color.Blue
        Me.chkAutoReject.Location = New System.Drawing.Point(178, 341)
        Me.chkAutoReject.Name = "chkAutoReject"
        Me.chkAutoReject.Size = New System.Drawing.Size(144, 23)
        Me.chkAutoReject.TabIndex = 17
        Me.chkAutoReject.Text = "Set Automatic Reject"
        '
        'chkAutoQc
        '
        Me.chkAutoQc.AllowDrop = True
        Me.chkAutoQc.ForeColor = System.Drawing.Color.Blue
        Me.chkAutoQc.Location = New System.Drawing.Point(8, 341)
        Me.chkAutoQc.Name = "chkAutoQc"
        Me.chkAutoQc.Size = New System.Drawing.Size(154, 23)
        Me.chkAutoQc.TabIndex = 16
        Me.chkAutoQc.Text = "Set Automatic QcPass"
        '
        'grdDetails
        '
        Me.grdDetails.Location = New System.Drawing.Point(6, 120)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(722, 216)
        Me.grdDetails.TabIndex = 15
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Linen
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txtQcdt)
        Me.Panel3.Controls.Add(Me.txtGrNo)
        Me.Panel3.Controls.Add(Me.txtPoNo)
        Me.Panel3.Controls.Add(Me.txtVendor)
        Me.Panel3.Controls.Add(Me.txtUnit)
        Me.Panel3.Controls.Add(Me.lblUnit)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.txtQcno)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.txtDcdt)
        Me.Panel3.Controls.Add(Me.txtRecDt)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.lblOrder)
        Me.Panel3.Controls.Add(Me.txtRemarks)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.lblDesign)
        Me.Panel3.Location = New System.Drawing.Point(6, 9)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(722, 112)
        Me.Panel3.TabIndex = 0
        '
        'txtUnit
        '
        Me.txtUnit.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtUnit.Location = New System.Drawing.Point(180, 1)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(212, 20)
        Me.txtUnit.TabIndex = 95
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblUnit.Location = New System.Drawing.Point(120, 3)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(33, 13)
        Me.lblUnit.TabIndex = 96
        Me.lblUnit.Text = "Unit"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(296, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 13)
        Me.Label12.TabIndex = 94
        Me.Label12.Text = "*"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(166, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 13)
        Me.Label11.TabIndex = 93
        Me.Label11.Text = "*"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(167, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 92
        Me.Label8.Text = "*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(167, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "*"
        '
        'txtQcdt
        '
        Me.txtQcdt.AllowDrop = True
        Me.txtQcdt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtQcdt.Location = New System.Drawing.Point(307, 68)
        Me.txtQcdt.Name = "txtQcdt"
        Me.txtQcdt.Size = New System.Drawing.Size(84, 20)
        Me.txtQcdt.TabIndex = 90
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(230, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = "QcPass Dt."
        '
        'txtQcno
        '
        Me.txtQcno.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQcno.Location = New System.Drawing.Point(307, 44)
        Me.txtQcno.Name = "txtQcno"
        Me.txtQcno.Size = New System.Drawing.Size(84, 20)
        Me.txtQcno.TabIndex = 87
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(231, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "QcPass No."
        '
        'txtDcdt
        '
        Me.txtDcdt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtDcdt.Location = New System.Drawing.Point(454, 68)
        Me.txtDcdt.Name = "txtDcdt"
        Me.txtDcdt.ReadOnly = True
        Me.txtDcdt.Size = New System.Drawing.Size(88, 20)
        Me.txtDcdt.TabIndex = 86
        '
        'txtRecDt
        '
        Me.txtRecDt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtRecDt.Location = New System.Drawing.Point(454, 44)
        Me.txtRecDt.Name = "txtRecDt"
        Me.txtRecDt.ReadOnly = True
        Me.txtRecDt.Size = New System.Drawing.Size(88, 20)
        Me.txtRecDt.TabIndex = 85
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(398, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 84
        Me.Label10.Text = "Rec. Dt."
        '
        'lblOrder
        '
        Me.lblOrder.BackColor = System.Drawing.Color.Linen
        Me.lblOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOrder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrder.ForeColor = System.Drawing.Color.Blue
        Me.lblOrder.Location = New System.Drawing.Point(118, 92)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Size = New System.Drawing.Size(606, 20)
        Me.lblOrder.TabIndex = 83
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(552, 25)
        Me.txtRemarks.MaxLength = 100
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(160, 63)
        Me.txtRemarks.TabIndex = 82
        Me.txtRemarks.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Purple
        Me.Label9.Location = New System.Drawing.Point(551, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 13)
        Me.Label9.TabIndex = 81
        Me.Label9.Text = "Remarks"
        '
        'txtGrNo
        '
        Me.txtGrNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGrNo.Location = New System.Drawing.Point(180, 68)
        Me.txtGrNo.Name = "txtGrNo"
        Me.txtGrNo.Size = New System.Drawing.Size(50, 20)
        Me.txtGrNo.TabIndex = 72
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(120, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "GR No."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(398, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "DC. Dt."
        '
        'txtPoNo
        '
        Me.txtPoNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPoNo.Location = New System.Drawing.Point(180, 44)
        Me.txtPoNo.Name = "txtPoNo"
        Me.txtPoNo.Size = New System.Drawing.Size(50, 20)
        Me.txtPoNo.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(120, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "PO No."
        '
        'txtVendor
        '
        Me.txtVendor.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtVendor.Location = New System.Drawing.Point(180, 23)
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.Size = New System.Drawing.Size(212, 20)
        Me.txtVendor.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(120, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Vendor"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.OptJobOrder)
        Me.Panel4.Controls.Add(Me.OptProcess)
        Me.Panel4.Controls.Add(Me.OptGrey)
        Me.Panel4.Controls.Add(Me.OptGeneral)
        Me.Panel4.Controls.Add(Me.optCombined)
        Me.Panel4.Controls.Add(Me.OptRegular)
        Me.Panel4.Location = New System.Drawing.Point(-1, 19)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(120, 93)
        Me.Panel4.TabIndex = 15
        '
        'OptJobOrder
        '
        Me.OptJobOrder.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OptJobOrder.ForeColor = System.Drawing.Color.Blue
        Me.OptJobOrder.Location = New System.Drawing.Point(0, 76)
        Me.OptJobOrder.Name = "OptJobOrder"
        Me.OptJobOrder.Size = New System.Drawing.Size(119, 16)
        Me.OptJobOrder.TabIndex = 19
        Me.OptJobOrder.Text = "JobOrder Qc Pass"
        '
        'OptProcess
        '
        Me.OptProcess.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OptProcess.ForeColor = System.Drawing.Color.Blue
        Me.OptProcess.Location = New System.Drawing.Point(0, 60)
        Me.OptProcess.Name = "OptProcess"
        Me.OptProcess.Size = New System.Drawing.Size(119, 16)
        Me.OptProcess.TabIndex = 18
        Me.OptProcess.Text = "Process QcPass"
        '
        'OptGrey
        '
        Me.OptGrey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OptGrey.ForeColor = System.Drawing.Color.Blue
        Me.OptGrey.Location = New System.Drawing.Point(1, 45)
        Me.OptGrey.Name = "OptGrey"
        Me.OptGrey.Size = New System.Drawing.Size(119, 16)
        Me.OptGrey.TabIndex = 17
        Me.OptGrey.Text = "Grey QcPass"
        '
        'OptGeneral
        '
        Me.OptGeneral.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OptGeneral.ForeColor = System.Drawing.Color.Blue
        Me.OptGeneral.Location = New System.Drawing.Point(1, 30)
        Me.OptGeneral.Name = "OptGeneral"
        Me.OptGeneral.Size = New System.Drawing.Size(119, 16)
        Me.OptGeneral.TabIndex = 15
        Me.OptGeneral.Text = "General QcPass"
        '
        'optCombined
        '
        Me.optCombined.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.optCombined.ForeColor = System.Drawing.Color.Blue
        Me.optCombined.Location = New System.Drawing.Point(1, 15)
        Me.optCombined.Name = "optCombined"
        Me.optCombined.Size = New System.Drawing.Size(119, 16)
        Me.optCombined.TabIndex = 14
        Me.optCombined.Text = "Combine QcPass"
        '
        'OptRegular
        '
        Me.OptRegular.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OptRegular.ForeColor = System.Drawing.Color.Blue
        Me.OptRegular.Location = New System.Drawing.Point(1, -1)
        Me.OptRegular.Name = "OptRegular"
        Me.OptRegular.Size = New System.Drawing.Size(104, 16)
        Me.OptRegular.TabIndex = 13
        Me.OptRegular.Text = "Regular QcPass"
        '
        'lblDesign
        '
        Me.lblDesign.BackColor = System.Drawing.Color.Lavender
        Me.lblDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDesign.ForeColor = System.Drawing.Color.Indigo
        Me.lblDesign.Location = New System.Drawing.Point(-1, -1)
        Me.lblDesign.Name = "lblDesign"
        Me.lblDesign.Size = New System.Drawing.Size(120, 21)
        Me.lblDesign.TabIndex = 14
        Me.lblDesign.Text = "QcPass Type"
        Me.lblDesign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.tbPrint})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(768, 41)
        Me.tbrGeneral.TabIndex = 150
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Add New Records"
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
        'tbPrint
        '
        Me.tbPrint.ImageIndex = 9
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Tag = "Print"
        Me.tbPrint.Text = "Print"
        Me.tbPrint.ToolTipText = "Print"
        '
        'frmTrimQcPass
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(768, 429)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "frmTrimQcPass"
        Me.Text = "Trim QcPass"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
