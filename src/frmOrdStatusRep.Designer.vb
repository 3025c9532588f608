<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrdStatusRep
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlBase As System.Windows.Forms.Panel
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents txtGarment As System.Windows.Forms.TextBox
    Friend WithEvents lblGarment As System.Windows.Forms.Label
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents txtIpoNo As System.Windows.Forms.TextBox
    Friend WithEvents lblIpoNo As System.Windows.Forms.Label
    Friend WithEvents cboOrderType As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboGarmentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtmerch As System.Windows.Forms.TextBox
    Friend WithEvents cboPriority As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboFlag As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkdate As System.Windows.Forms.CheckBox
    Friend WithEvents txtShipto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtShipFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkIndt As System.Windows.Forms.CheckBox
    Friend WithEvents txtIndDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnReport As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnCustomize As System.Windows.Forms.Button
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents lblMerch As System.Windows.Forms.Label
    Friend WithEvents pnlCustomise As System.Windows.Forms.Panel
    Friend WithEvents FldColumn As TC1.FieldSelector
    Friend WithEvents CmdExit As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlBase = New System.Windows.Forms.Panel
        Me.btnCustomize = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnReport = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkIndt = New System.Windows.Forms.CheckBox
        Me.txtIndDt = New System.Windows.Forms.DateTimePicker
        Me.chkdate = New System.Windows.Forms.CheckBox
        Me.txtShipto = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtShipFrom = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboPriority = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboFlag = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtIpoNo = New System.Windows.Forms.TextBox
        Me.lblIpoNo = New System.Windows.Forms.Label
        Me.cboOrderType = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboGarmentType = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtmerch = New System.Windows.Forms.TextBox
        Me.lblMerch = New System.Windows.Forms.Label
        Me.lblHeading = New System.Windows.Forms.Label
        Me.lblStyle = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.lblGarment = New System.Windows.Forms.Label
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.lblSeason = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblCompany = New System.Windows.Forms.Label
        Me.pnlCustomise = New System.Windows.Forms.Panel
        Me.CmdExit = New System.Windows.Forms.Button
        Me.FldColumn = New TC1.FieldSelector
        Me.pnlBase.SuspendLayout()
        Me.pnlCustomise.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBase
        '
        Me.pnlBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBase.Controls.Add(Me.btnCustomize)
        Me.pnlBase.Controls.Add(Me.btnExit)
        Me.pnlBase.Controls.Add(Me.btnClear)
        Me.pnlBase.Controls.Add(Me.btnReport)
        Me.pnlBase.Controls.Add(Me.Label11)
        Me.pnlBase.Controls.Add(Me.chkIndt)
        Me.pnlBase.Controls.Add(Me.txtIndDt)
        Me.pnlBase.Controls.Add(Me.chkdate)
        Me.pnlBase.Controls.Add(Me.txtShipto)
        Me.pnlBase.Controls.Add(Me.Label3)
        Me.pnlBase.Controls.Add(Me.txtShipFrom)
        Me.pnlBase.Controls.Add(Me.Label10)
        Me.pnlBase.Controls.Add(Me.cboPriority)
        Me.pnlBase.Controls.Add(Me.Label12)
        Me.pnlBase.Controls.Add(Me.cboFlag)
        Me.pnlBase.Controls.Add(Me.Label9)
        Me.pnlBase.Controls.Add(Me.txtIpoNo)
        Me.pnlBase.Controls.Add(Me.lblIpoNo)
        Me.pnlBase.Controls.Add(Me.cboOrderType)
        Me.pnlBase.Controls.Add(Me.Label8)
        Me.pnlBase.Controls.Add(Me.cboGarmentType)
        Me.pnlBase.Controls.Add(Me.Label7)
        Me.pnlBase.Controls.Add(Me.txtmerch)
        Me.pnlBase.Controls.Add(Me.lblMerch)
        Me.pnlBase.Controls.Add(Me.lblHeading)
        Me.pnlBase.Controls.Add(Me.lblStyle)
        Me.pnlBase.Controls.Add(Me.txtStyle)
        Me.pnlBase.Controls.Add(Me.txtGarment)
        Me.pnlBase.Controls.Add(Me.lblGarment)
        Me.pnlBase.Controls.Add(Me.txtSeason)
        Me.pnlBase.Controls.Add(Me.lblSeason)
        Me.pnlBase.Controls.Add(Me.txtBuyer)
        Me.pnlBase.Controls.Add(Me.lblBuyer)
        Me.pnlBase.Controls.Add(Me.txtCompany)
        Me.pnlBase.Controls.Add(Me.lblCompany)
        Me.pnlBase.Location = New System.Drawing.Point(272, 72)
        Me.pnlBase.Name = "pnlBase"
        Me.pnlBase.Size = New System.Drawing.Size(352, 432)
        Me.pnlBase.TabIndex = 0
        '
        'btnCustomize
        '
        Me.btnCustomize.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCustomize.Location = New System.Drawing.Point(48, 392)
        Me.btnCustomize.Name = "btnCustomize"
        Me.btnCustomize.Size = New System.Drawing.Size(256, 23)
        Me.btnCustomize.TabIndex = 123
        Me.btnCustomize.Text = "Customize"
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Location = New System.Drawing.Point(232, 360)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.TabIndex = 122
        Me.btnExit.Text = "Exit"
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClear.Location = New System.Drawing.Point(140, 360)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.TabIndex = 121
        Me.btnClear.Text = "Clear"
        '
        'btnReport
        '
        Me.btnReport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReport.Location = New System.Drawing.Point(48, 360)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.TabIndex = 120
        Me.btnReport.Text = "Report"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.Label11.Location = New System.Drawing.Point(24, 320)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 17)
        Me.Label11.TabIndex = 117
        Me.Label11.Text = "Indicate Dt"
        '
        'chkIndt
        '
        Me.chkIndt.Location = New System.Drawing.Point(8, 320)
        Me.chkIndt.Name = "chkIndt"
        Me.chkIndt.Size = New System.Drawing.Size(24, 16)
        Me.chkIndt.TabIndex = 119
        '
        'txtIndDt
        '
        Me.txtIndDt.AllowDrop = True
        Me.txtIndDt.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtIndDt.Location = New System.Drawing.Point(120, 320)
        Me.txtIndDt.Name = "txtIndDt"
        Me.txtIndDt.Size = New System.Drawing.Size(88, 20)
        Me.txtIndDt.TabIndex = 118
        '
        'chkdate
        '
        Me.chkdate.Location = New System.Drawing.Point(8, 296)
        Me.chkdate.Name = "chkdate"
        Me.chkdate.Size = New System.Drawing.Size(16, 16)
        Me.chkdate.TabIndex = 116
        '
        'txtShipto
        '
        Me.txtShipto.AllowDrop = True
        Me.txtShipto.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtShipto.Location = New System.Drawing.Point(240, 296)
        Me.txtShipto.Name = "txtShipto"
        Me.txtShipto.Size = New System.Drawing.Size(89, 20)
        Me.txtShipto.TabIndex = 115
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.Label3.Location = New System.Drawing.Point(216, 296)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 17)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = "to"
        '
        'txtShipFrom
        '
        Me.txtShipFrom.AllowDrop = True
        Me.txtShipFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtShipFrom.Location = New System.Drawing.Point(120, 296)
        Me.txtShipFrom.Name = "txtShipFrom"
        Me.txtShipFrom.Size = New System.Drawing.Size(88, 20)
        Me.txtShipFrom.TabIndex = 113
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.Label10.Location = New System.Drawing.Point(24, 296)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 17)
        Me.Label10.TabIndex = 112
        Me.Label10.Text = "Ship Dt. From"
        '
        'cboPriority
        '
        Me.cboPriority.Items.AddRange(New Object() {"Normal", "Low", "High"})
        Me.cboPriority.Location = New System.Drawing.Point(264, 264)
        Me.cboPriority.Name = "cboPriority"
        Me.cboPriority.Size = New System.Drawing.Size(80, 21)
        Me.cboPriority.TabIndex = 111
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.Label12.Location = New System.Drawing.Point(208, 264)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 17)
        Me.Label12.TabIndex = 110
        Me.Label12.Text = "Priority"
        '
        'cboFlag
        '
        Me.cboFlag.Items.AddRange(New Object() {"Current", "Active", "Close"})
        Me.cboFlag.Location = New System.Drawing.Point(120, 264)
        Me.cboFlag.Name = "cboFlag"
        Me.cboFlag.Size = New System.Drawing.Size(61, 21)
        Me.cboFlag.TabIndex = 109
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.Label9.Location = New System.Drawing.Point(16, 264)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 17)
        Me.Label9.TabIndex = 108
        Me.Label9.Text = "Flag"
        '
        'txtIpoNo
        '
        Me.txtIpoNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtIpoNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIpoNo.Location = New System.Drawing.Point(120, 168)
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.Size = New System.Drawing.Size(144, 20)
        Me.txtIpoNo.TabIndex = 106
        Me.txtIpoNo.Text = ""
        '
        'lblIpoNo
        '
        Me.lblIpoNo.AutoSize = True
        Me.lblIpoNo.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIpoNo.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lblIpoNo.Location = New System.Drawing.Point(16, 168)
        Me.lblIpoNo.Name = "lblIpoNo"
        Me.lblIpoNo.Size = New System.Drawing.Size(43, 17)
        Me.lblIpoNo.TabIndex = 107
        Me.lblIpoNo.Text = "IpoNo"
        '
        'cboOrderType
        '
        Me.cboOrderType.Items.AddRange(New Object() {"Bulk", "Sample"})
        Me.cboOrderType.Location = New System.Drawing.Point(120, 240)
        Me.cboOrderType.Name = "cboOrderType"
        Me.cboOrderType.Size = New System.Drawing.Size(88, 21)
        Me.cboOrderType.TabIndex = 105
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.Label8.Location = New System.Drawing.Point(16, 240)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 17)
        Me.Label8.TabIndex = 104
        Me.Label8.Text = "Order Type"
        '
        'cboGarmentType
        '
        Me.cboGarmentType.Items.AddRange(New Object() {"Woven", "Knit", "Leather", "Others"})
        Me.cboGarmentType.Location = New System.Drawing.Point(120, 216)
        Me.cboGarmentType.Name = "cboGarmentType"
        Me.cboGarmentType.Size = New System.Drawing.Size(88, 21)
        Me.cboGarmentType.TabIndex = 103
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.Label7.Location = New System.Drawing.Point(16, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 17)
        Me.Label7.TabIndex = 102
        Me.Label7.Text = "Garment Type"
        '
        'txtmerch
        '
        Me.txtmerch.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtmerch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmerch.Location = New System.Drawing.Point(120, 192)
        Me.txtmerch.Name = "txtmerch"
        Me.txtmerch.Size = New System.Drawing.Size(144, 20)
        Me.txtmerch.TabIndex = 100
        Me.txtmerch.Text = ""
        '
        'lblMerch
        '
        Me.lblMerch.AutoSize = True
        Me.lblMerch.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMerch.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lblMerch.Location = New System.Drawing.Point(16, 192)
        Me.lblMerch.Name = "lblMerch"
        Me.lblMerch.Size = New System.Drawing.Size(90, 17)
        Me.lblMerch.TabIndex = 101
        Me.lblMerch.Text = "Merchandiser"
        '
        'lblHeading
        '
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Location = New System.Drawing.Point(-8, -1)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(368, 32)
        Me.lblHeading.TabIndex = 89
        Me.lblHeading.Text = "Order Status Report"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStyle
        '
        Me.lblStyle.AutoSize = True
        Me.lblStyle.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStyle.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lblStyle.Location = New System.Drawing.Point(16, 144)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(36, 17)
        Me.lblStyle.TabIndex = 88
        Me.lblStyle.Text = "Style"
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Location = New System.Drawing.Point(120, 144)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(184, 20)
        Me.txtStyle.TabIndex = 87
        Me.txtStyle.Text = ""
        '
        'txtGarment
        '
        Me.txtGarment.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGarment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarment.Location = New System.Drawing.Point(120, 120)
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.Size = New System.Drawing.Size(184, 20)
        Me.txtGarment.TabIndex = 85
        Me.txtGarment.Text = ""
        '
        'lblGarment
        '
        Me.lblGarment.AutoSize = True
        Me.lblGarment.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGarment.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lblGarment.Location = New System.Drawing.Point(16, 120)
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.Size = New System.Drawing.Size(59, 17)
        Me.lblGarment.TabIndex = 86
        Me.lblGarment.Text = "Garment"
        '
        'txtSeason
        '
        Me.txtSeason.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSeason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeason.Location = New System.Drawing.Point(120, 96)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(184, 20)
        Me.txtSeason.TabIndex = 83
        Me.txtSeason.Text = ""
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeason.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lblSeason.Location = New System.Drawing.Point(16, 96)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(50, 17)
        Me.lblSeason.TabIndex = 84
        Me.lblSeason.Text = "Season"
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyer.Location = New System.Drawing.Point(120, 72)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(184, 20)
        Me.txtBuyer.TabIndex = 81
        Me.txtBuyer.Text = ""
        '
        'lblBuyer
        '
        Me.lblBuyer.AutoSize = True
        Me.lblBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lblBuyer.Location = New System.Drawing.Point(16, 72)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(41, 17)
        Me.lblBuyer.TabIndex = 82
        Me.lblBuyer.Text = "Buyer"
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(120, 48)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(184, 20)
        Me.txtCompany.TabIndex = 79
        Me.txtCompany.Text = ""
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lblCompany.Location = New System.Drawing.Point(16, 48)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(63, 17)
        Me.lblCompany.TabIndex = 80
        Me.lblCompany.Text = "Company"
        '
        'pnlCustomise
        '
        Me.pnlCustomise.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCustomise.Controls.Add(Me.CmdExit)
        Me.pnlCustomise.Controls.Add(Me.FldColumn)
        Me.pnlCustomise.Location = New System.Drawing.Point(272, 72)
        Me.pnlCustomise.Name = "pnlCustomise"
        Me.pnlCustomise.Size = New System.Drawing.Size(352, 432)
        Me.pnlCustomise.TabIndex = 1
        '
        'CmdExit
        '
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdExit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.Location = New System.Drawing.Point(112, 392)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(80, 24)
        Me.CmdExit.TabIndex = 3
        Me.CmdExit.Text = "Back"
        '
        'FldColumn
        '
        Me.FldColumn.AutoScroll = True
        Me.FldColumn.ColumnGap = 5
        Me.FldColumn.ColumnWidth = 100
        Me.FldColumn.DesignTImeAddFilds = New String() {Nothing}
        Me.FldColumn.ForeColor = System.Drawing.Color.Blue
        Me.FldColumn.LeftMargin = 10
        Me.FldColumn.Location = New System.Drawing.Point(8, 16)
        Me.FldColumn.MaxCount = -1
        Me.FldColumn.MaxRows = 5
        Me.FldColumn.Name = "FldColumn"
        Me.FldColumn.RowGap = 5
        Me.FldColumn.RowHeight = 18
        Me.FldColumn.Size = New System.Drawing.Size(336, 368)
        Me.FldColumn.TabIndex = 2
        Me.FldColumn.TopMargin = 10
        '
        'frmOrdStatusRep
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(744, 541)
        Me.Controls.Add(Me.pnlBase)
        Me.Controls.Add(Me.pnlCustomise)
        Me.Name = "frmOrdStatusRep"
        Me.Text = "frmOrdStatusRep"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlBase.ResumeLayout(False)
        Me.pnlCustomise.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
