<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCriticalPathrRPTs
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GrpHead = New System.Windows.Forms.GroupBox
        Me.LblHeading = New System.Windows.Forms.Label
        Me.lblstyle = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LlblBuyer = New System.Windows.Forms.LinkLabel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.GrpDetail = New System.Windows.Forms.GroupBox
        Me.txtipono = New System.Windows.Forms.TextBox
        Me.lblipono = New System.Windows.Forms.LinkLabel
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.RdoAll = New System.Windows.Forms.RadioButton
        Me.RdoPending = New System.Windows.Forms.RadioButton
        Me.RdoCompleted = New System.Windows.Forms.RadioButton
        Me.DtpTo = New System.Windows.Forms.DateTimePicker
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker
        Me.cmbdate = New System.Windows.Forms.ComboBox
        Me.lblto = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtTAGroup = New System.Windows.Forms.TextBox
        Me.lblTAGroup = New System.Windows.Forms.LinkLabel
        Me.TxtTATemplate = New System.Windows.Forms.TextBox
        Me.lblTATemplate = New System.Windows.Forms.LinkLabel
        Me.txttrackNo = New System.Windows.Forms.TextBox
        Me.lbltrackno = New System.Windows.Forms.LinkLabel
        Me.txtTaskName = New System.Windows.Forms.TextBox
        Me.lilblTaskName = New System.Windows.Forms.LinkLabel
        Me.tbUser = New System.Windows.Forms.TextBox
        Me.llbUser = New System.Windows.Forms.LinkLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbdivision = New System.Windows.Forms.ComboBox
        Me.cboCutProcess = New System.Windows.Forms.ComboBox
        Me.lblCutProc = New System.Windows.Forms.LinkLabel
        Me.TxtQtyUnit = New System.Windows.Forms.TextBox
        Me.lblQtyUnit = New System.Windows.Forms.LinkLabel
        Me.cmbcancelled = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbclosed = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtBuyer = New System.Windows.Forms.TextBox
        Me.txtstyle = New System.Windows.Forms.TextBox
        Me.txtseason = New System.Windows.Forms.TextBox
        Me.cmdWindows = New System.Windows.Forms.Button
        Me.CmdClear = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.lblclassify = New System.Windows.Forms.Label
        Me.cmbclassify = New System.Windows.Forms.ComboBox
        Me.GrpHead.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GrpDetail.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpHead
        '
        Me.GrpHead.BackColor = System.Drawing.Color.FromArgb(49, 109, 198)
        Me.GrpHead.Controls.Add(Me.LblHeading)
        Me.GrpHead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrpHead.Location = New System.Drawing.Point(8, 6)
        Me.GrpHead.Name = "GrpHead"
        Me.GrpHead.Size = New System.Drawing.Size(363, 32)
        Me.GrpHead.TabIndex = 0
        Me.GrpHead.TabStop = False
        '
        'LblHeading
        '
        Me.LblHeading.BackColor = System.Drawing.Color.FromArgb(49, 109, 198)
        Me.LblHeading.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHeading.ForeColor = System.Drawing.Color.White
        Me.LblHeading.Location = New System.Drawing.Point(8, 10)
        Me.LblHeading.Name = "LblHeading"
        Me.LblHeading.Size = New System.Drawing.Size(344, 16)
        Me.LblHeading.TabIndex = 0
        Me.LblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblstyle
        '
        Me.lblstyle.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblstyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstyle.ForeColor = System.Drawing.Color.Navy
        Me.lblstyle.Location = New System.Drawing.Point(8, 86)
        Me.lblstyle.Name = "lblstyle"
        Me.lblstyle.Size = New System.Drawing.Size(56, 16)
        Me.lblstyle.TabIndex = 6
        Me.lblstyle.TabStop = True
        Me.lblstyle.Text = "Style"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.ForeColor = System.Drawing.Color.Navy
        Me.LinkLabel1.Location = New System.Drawing.Point(8, 62)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(56, 16)
        Me.LinkLabel1.TabIndex = 4
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Season"
        '
        'LlblBuyer
        '
        Me.LlblBuyer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LlblBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LlblBuyer.ForeColor = System.Drawing.Color.Navy
        Me.LlblBuyer.Location = New System.Drawing.Point(8, 38)
        Me.LlblBuyer.Name = "LlblBuyer"
        Me.LlblBuyer.Size = New System.Drawing.Size(56, 16)
        Me.LlblBuyer.TabIndex = 2
        Me.LlblBuyer.TabStop = True
        Me.LlblBuyer.Text = "Buyer"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.GrpHead)
        Me.Panel3.Controls.Add(Me.LabelTrackChanges)
        Me.Panel3.Controls.Add(Me.GrpDetail)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(380, 411)
        Me.Panel3.TabIndex = 5
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.Transparent
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Black
        Me.LabelTrackChanges.Location = New System.Drawing.Point(263, 391)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 17
        Me.LabelTrackChanges.Text = "Track Changes"
        Me.LabelTrackChanges.Visible = False
        '
        'GrpDetail
        '
        Me.GrpDetail.BackColor = System.Drawing.Color.FromArgb(222, 239, 255)
        Me.GrpDetail.Controls.Add(Me.txtipono)
        Me.GrpDetail.Controls.Add(Me.lblipono)
        Me.GrpDetail.Controls.Add(Me.txtCompany)
        Me.GrpDetail.Controls.Add(Me.LinkLabel2)
        Me.GrpDetail.Controls.Add(Me.Panel5)
        Me.GrpDetail.Controls.Add(Me.Panel4)
        Me.GrpDetail.Controls.Add(Me.Panel1)
        Me.GrpDetail.Controls.Add(Me.cboCutProcess)
        Me.GrpDetail.Controls.Add(Me.lblCutProc)
        Me.GrpDetail.Controls.Add(Me.TxtQtyUnit)
        Me.GrpDetail.Controls.Add(Me.lblQtyUnit)
        Me.GrpDetail.Controls.Add(Me.cmbcancelled)
        Me.GrpDetail.Controls.Add(Me.Label2)
        Me.GrpDetail.Controls.Add(Me.cmbclosed)
        Me.GrpDetail.Controls.Add(Me.Label1)
        Me.GrpDetail.Controls.Add(Me.TxtBuyer)
        Me.GrpDetail.Controls.Add(Me.txtstyle)
        Me.GrpDetail.Controls.Add(Me.txtseason)
        Me.GrpDetail.Controls.Add(Me.cmdWindows)
        Me.GrpDetail.Controls.Add(Me.CmdClear)
        Me.GrpDetail.Controls.Add(Me.CmdExit)
        Me.GrpDetail.Controls.Add(Me.LlblBuyer)
        Me.GrpDetail.Controls.Add(Me.LinkLabel1)
        Me.GrpDetail.Controls.Add(Me.lblstyle)
        Me.GrpDetail.Controls.Add(Me.lblclassify)
        Me.GrpDetail.Controls.Add(Me.cmbclassify)
        Me.GrpDetail.Location = New System.Drawing.Point(7, 33)
        Me.GrpDetail.Name = "GrpDetail"
        Me.GrpDetail.Size = New System.Drawing.Size(364, 355)
        Me.GrpDetail.TabIndex = 0
        Me.GrpDetail.TabStop = False
        '
        'txtipono
        '
        Me.txtipono.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtipono.Location = New System.Drawing.Point(104, 134)
        Me.txtipono.Name = "txtipono"
        Me.txtipono.Size = New System.Drawing.Size(248, 20)
        Me.txtipono.TabIndex = 5
        '
        'lblipono
        '
        Me.lblipono.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblipono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblipono.ForeColor = System.Drawing.Color.Navy
        Me.lblipono.Location = New System.Drawing.Point(10, 134)
        Me.lblipono.Name = "lblipono"
        Me.lblipono.Size = New System.Drawing.Size(56, 16)
        Me.lblipono.TabIndex = 8
        Me.lblipono.TabStop = True
        Me.lblipono.Text = "IpoNo"
        '
        'txtCompany
        '
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(104, 13)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(248, 20)
        Me.txtCompany.TabIndex = 114
        '
        'LinkLabel2
        '
        Me.LinkLabel2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.ForeColor = System.Drawing.Color.Navy
        Me.LinkLabel2.Location = New System.Drawing.Point(8, 14)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(67, 19)
        Me.LinkLabel2.TabIndex = 115
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Company"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.RdoAll)
        Me.Panel5.Controls.Add(Me.RdoPending)
        Me.Panel5.Controls.Add(Me.RdoCompleted)
        Me.Panel5.Controls.Add(Me.DtpTo)
        Me.Panel5.Controls.Add(Me.DtpFrom)
        Me.Panel5.Controls.Add(Me.cmbdate)
        Me.Panel5.Controls.Add(Me.lblto)
        Me.Panel5.Location = New System.Drawing.Point(1, 257)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(360, 49)
        Me.Panel5.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(10, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Task Status"
        '
        'RdoAll
        '
        Me.RdoAll.AutoSize = True
        Me.RdoAll.Checked = True
        Me.RdoAll.Location = New System.Drawing.Point(104, 26)
        Me.RdoAll.Name = "RdoAll"
        Me.RdoAll.Size = New System.Drawing.Size(36, 17)
        Me.RdoAll.TabIndex = 0
        Me.RdoAll.TabStop = True
        Me.RdoAll.Text = "All"
        Me.RdoAll.UseVisualStyleBackColor = True
        '
        'RdoPending
        '
        Me.RdoPending.AutoSize = True
        Me.RdoPending.Location = New System.Drawing.Point(153, 26)
        Me.RdoPending.Name = "RdoPending"
        Me.RdoPending.Size = New System.Drawing.Size(91, 17)
        Me.RdoPending.TabIndex = 0
        Me.RdoPending.Text = "Pending Task"
        Me.RdoPending.UseVisualStyleBackColor = True
        '
        'RdoCompleted
        '
        Me.RdoCompleted.AutoSize = True
        Me.RdoCompleted.Location = New System.Drawing.Point(251, 26)
        Me.RdoCompleted.Name = "RdoCompleted"
        Me.RdoCompleted.Size = New System.Drawing.Size(102, 17)
        Me.RdoCompleted.TabIndex = 0
        Me.RdoCompleted.Text = "Completed Task"
        Me.RdoCompleted.UseVisualStyleBackColor = True
        '
        'DtpTo
        '
        Me.DtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpTo.Location = New System.Drawing.Point(264, 2)
        Me.DtpTo.Name = "DtpTo"
        Me.DtpTo.Size = New System.Drawing.Size(88, 20)
        Me.DtpTo.TabIndex = 13
        Me.DtpTo.Value = New Date(2007, 4, 16, 16, 59, 17, 296)
        '
        'DtpFrom
        '
        Me.DtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFrom.Location = New System.Drawing.Point(144, 2)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.Size = New System.Drawing.Size(88, 20)
        Me.DtpFrom.TabIndex = 12
        Me.DtpFrom.Value = New Date(2007, 4, 16, 16, 59, 17, 312)
        '
        'cmbdate
        '
        Me.cmbdate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdate.Items.AddRange(New Object() {"Ship Date", "DelDate", "None"})
        Me.cmbdate.Location = New System.Drawing.Point(8, 2)
        Me.cmbdate.Name = "cmbdate"
        Me.cmbdate.Size = New System.Drawing.Size(128, 21)
        Me.cmbdate.TabIndex = 11
        '
        'lblto
        '
        Me.lblto.AutoSize = True
        Me.lblto.BackColor = System.Drawing.Color.Transparent
        Me.lblto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblto.Location = New System.Drawing.Point(232, 6)
        Me.lblto.Name = "lblto"
        Me.lblto.Size = New System.Drawing.Size(26, 13)
        Me.lblto.TabIndex = 0
        Me.lblto.Text = "To "
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txtTAGroup)
        Me.Panel4.Controls.Add(Me.lblTAGroup)
        Me.Panel4.Controls.Add(Me.TxtTATemplate)
        Me.Panel4.Controls.Add(Me.lblTATemplate)
        Me.Panel4.Controls.Add(Me.txttrackNo)
        Me.Panel4.Controls.Add(Me.lbltrackno)
        Me.Panel4.Controls.Add(Me.txtTaskName)
        Me.Panel4.Controls.Add(Me.lilblTaskName)
        Me.Panel4.Controls.Add(Me.tbUser)
        Me.Panel4.Controls.Add(Me.llbUser)
        Me.Panel4.Location = New System.Drawing.Point(2, 159)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(359, 99)
        Me.Panel4.TabIndex = 10
        '
        'txtTAGroup
        '
        Me.txtTAGroup.Location = New System.Drawing.Point(102, 27)
        Me.txtTAGroup.Name = "txtTAGroup"
        Me.txtTAGroup.Size = New System.Drawing.Size(87, 20)
        Me.txtTAGroup.TabIndex = 7
        '
        'lblTAGroup
        '
        Me.lblTAGroup.AutoSize = True
        Me.lblTAGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTAGroup.ForeColor = System.Drawing.Color.Navy
        Me.lblTAGroup.Location = New System.Drawing.Point(8, 31)
        Me.lblTAGroup.Name = "lblTAGroup"
        Me.lblTAGroup.Size = New System.Drawing.Size(61, 13)
        Me.lblTAGroup.TabIndex = 0
        Me.lblTAGroup.TabStop = True
        Me.lblTAGroup.Text = "CP Group"
        '
        'TxtTATemplate
        '
        Me.TxtTATemplate.Location = New System.Drawing.Point(260, 27)
        Me.TxtTATemplate.Name = "TxtTATemplate"
        Me.TxtTATemplate.Size = New System.Drawing.Size(87, 20)
        Me.TxtTATemplate.TabIndex = 8
        '
        'lblTATemplate
        '
        Me.lblTATemplate.AutoSize = True
        Me.lblTATemplate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTATemplate.ForeColor = System.Drawing.Color.Navy
        Me.lblTATemplate.Location = New System.Drawing.Point(192, 31)
        Me.lblTATemplate.Name = "lblTATemplate"
        Me.lblTATemplate.Size = New System.Drawing.Size(65, 13)
        Me.lblTATemplate.TabIndex = 0
        Me.lblTATemplate.TabStop = True
        Me.lblTATemplate.Text = "CP Templ."
        '
        'txttrackNo
        '
        Me.txttrackNo.Location = New System.Drawing.Point(102, 77)
        Me.txttrackNo.Name = "txttrackNo"
        Me.txttrackNo.Size = New System.Drawing.Size(248, 20)
        Me.txttrackNo.TabIndex = 10
        '
        'lbltrackno
        '
        Me.lbltrackno.AutoSize = True
        Me.lbltrackno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltrackno.ForeColor = System.Drawing.Color.Navy
        Me.lbltrackno.Location = New System.Drawing.Point(8, 77)
        Me.lbltrackno.Name = "lbltrackno"
        Me.lbltrackno.Size = New System.Drawing.Size(47, 13)
        Me.lbltrackno.TabIndex = 0
        Me.lbltrackno.TabStop = True
        Me.lbltrackno.Text = "CP. No"
        '
        'txtTaskName
        '
        Me.txtTaskName.Location = New System.Drawing.Point(102, 53)
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.Size = New System.Drawing.Size(248, 20)
        Me.txtTaskName.TabIndex = 9
        '
        'lilblTaskName
        '
        Me.lilblTaskName.AutoSize = True
        Me.lilblTaskName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lilblTaskName.ForeColor = System.Drawing.Color.Navy
        Me.lilblTaskName.Location = New System.Drawing.Point(8, 53)
        Me.lilblTaskName.Name = "lilblTaskName"
        Me.lilblTaskName.Size = New System.Drawing.Size(75, 13)
        Me.lilblTaskName.TabIndex = 0
        Me.lilblTaskName.TabStop = True
        Me.lilblTaskName.Text = "Task  Name"
        '
        'tbUser
        '
        Me.tbUser.Location = New System.Drawing.Point(102, 5)
        Me.tbUser.Name = "tbUser"
        Me.tbUser.Size = New System.Drawing.Size(248, 20)
        Me.tbUser.TabIndex = 6
        '
        'llbUser
        '
        Me.llbUser.AutoSize = True
        Me.llbUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbUser.ForeColor = System.Drawing.Color.Navy
        Me.llbUser.Location = New System.Drawing.Point(8, 5)
        Me.llbUser.Name = "llbUser"
        Me.llbUser.Size = New System.Drawing.Size(65, 13)
        Me.llbUser.TabIndex = 0
        Me.llbUser.TabStop = True
        Me.llbUser.Text = "Task User"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cmbdivision)
        Me.Panel1.Location = New System.Drawing.Point(1, 107)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(360, 24)
        Me.Panel1.TabIndex = 113
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Division"
        '
        'cmbdivision
        '
        Me.cmbdivision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdivision.Location = New System.Drawing.Point(104, 2)
        Me.cmbdivision.Name = "cmbdivision"
        Me.cmbdivision.Size = New System.Drawing.Size(248, 21)
        Me.cmbdivision.TabIndex = 4
        '
        'cboCutProcess
        '
        Me.cboCutProcess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCutProcess.Items.AddRange(New Object() {"All", "Bulk", "Sample", "JobWork"})
        Me.cboCutProcess.Location = New System.Drawing.Point(104, 184)
        Me.cboCutProcess.Name = "cboCutProcess"
        Me.cboCutProcess.Size = New System.Drawing.Size(248, 21)
        Me.cboCutProcess.TabIndex = 112
        Me.cboCutProcess.Visible = False
        '
        'lblCutProc
        '
        Me.lblCutProc.AutoSize = True
        Me.lblCutProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCutProc.Location = New System.Drawing.Point(8, 186)
        Me.lblCutProc.Name = "lblCutProc"
        Me.lblCutProc.Size = New System.Drawing.Size(52, 13)
        Me.lblCutProc.TabIndex = 111
        Me.lblCutProc.TabStop = True
        Me.lblCutProc.Text = "Process"
        Me.lblCutProc.Visible = False
        '
        'TxtQtyUnit
        '
        Me.TxtQtyUnit.Location = New System.Drawing.Point(104, 158)
        Me.TxtQtyUnit.Name = "TxtQtyUnit"
        Me.TxtQtyUnit.Size = New System.Drawing.Size(248, 20)
        Me.TxtQtyUnit.TabIndex = 26
        '
        'lblQtyUnit
        '
        Me.lblQtyUnit.AutoSize = True
        Me.lblQtyUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtyUnit.Location = New System.Drawing.Point(8, 158)
        Me.lblQtyUnit.Name = "lblQtyUnit"
        Me.lblQtyUnit.Size = New System.Drawing.Size(49, 13)
        Me.lblQtyUnit.TabIndex = 25
        Me.lblQtyUnit.TabStop = True
        Me.lblQtyUnit.Text = "QtyUnit"
        '
        'cmbcancelled
        '
        Me.cmbcancelled.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbcancelled.Items.AddRange(New Object() {"All", "Yes", "No"})
        Me.cmbcancelled.Location = New System.Drawing.Point(264, 253)
        Me.cmbcancelled.Name = "cmbcancelled"
        Me.cmbcancelled.Size = New System.Drawing.Size(88, 21)
        Me.cmbcancelled.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label2.Location = New System.Drawing.Point(192, 253)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Cancelled"
        '
        'cmbclosed
        '
        Me.cmbclosed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbclosed.Items.AddRange(New Object() {"All", "Yes", "No"})
        Me.cmbclosed.Location = New System.Drawing.Point(104, 253)
        Me.cmbclosed.Name = "cmbclosed"
        Me.cmbclosed.Size = New System.Drawing.Size(88, 21)
        Me.cmbclosed.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label1.Location = New System.Drawing.Point(8, 253)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Closed"
        '
        'TxtBuyer
        '
        Me.TxtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBuyer.Location = New System.Drawing.Point(104, 38)
        Me.TxtBuyer.Name = "TxtBuyer"
        Me.TxtBuyer.Size = New System.Drawing.Size(248, 20)
        Me.TxtBuyer.TabIndex = 1
        '
        'txtstyle
        '
        Me.txtstyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstyle.Location = New System.Drawing.Point(104, 86)
        Me.txtstyle.Name = "txtstyle"
        Me.txtstyle.Size = New System.Drawing.Size(248, 20)
        Me.txtstyle.TabIndex = 3
        '
        'txtseason
        '
        Me.txtseason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtseason.Location = New System.Drawing.Point(104, 62)
        Me.txtseason.Name = "txtseason"
        Me.txtseason.Size = New System.Drawing.Size(248, 20)
        Me.txtseason.TabIndex = 2
        '
        'cmdWindows
        '
        Me.cmdWindows.BackColor = System.Drawing.Color.FromArgb(49, 109, 198)
        Me.cmdWindows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWindows.ForeColor = System.Drawing.Color.White
        Me.cmdWindows.Location = New System.Drawing.Point(44, 318)
        Me.cmdWindows.Name = "cmdWindows"
        Me.cmdWindows.Size = New System.Drawing.Size(80, 24)
        Me.cmdWindows.TabIndex = 14
        Me.cmdWindows.Text = "&View"
        Me.cmdWindows.UseVisualStyleBackColor = False
        '
        'CmdClear
        '
        Me.CmdClear.BackColor = System.Drawing.Color.FromArgb(49, 109, 198)
        Me.CmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClear.ForeColor = System.Drawing.Color.White
        Me.CmdClear.Location = New System.Drawing.Point(147, 318)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(80, 24)
        Me.CmdClear.TabIndex = 15
        Me.CmdClear.Text = "&Clear"
        Me.CmdClear.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.FromArgb(49, 109, 198)
        Me.CmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.ForeColor = System.Drawing.Color.White
        Me.CmdExit.Location = New System.Drawing.Point(251, 318)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(88, 24)
        Me.CmdExit.TabIndex = 16
        Me.CmdExit.Text = "&Exit"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'lblclassify
        '
        Me.lblclassify.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblclassify.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblclassify.Location = New System.Drawing.Point(8, 277)
        Me.lblclassify.Name = "lblclassify"
        Me.lblclassify.Size = New System.Drawing.Size(88, 16)
        Me.lblclassify.TabIndex = 0
        Me.lblclassify.Text = "Report Classify"
        Me.lblclassify.Visible = False
        '
        'cmbclassify
        '
        Me.cmbclassify.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbclassify.Items.AddRange(New Object() {"Order No", "Style", "Category", "Season"})
        Me.cmbclassify.Location = New System.Drawing.Point(104, 277)
        Me.cmbclassify.Name = "cmbclassify"
        Me.cmbclassify.Size = New System.Drawing.Size(88, 21)
        Me.cmbclassify.TabIndex = 14
        Me.cmbclassify.Visible = False
        '
        'frmCriticalPathrRPTs
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(222, 239, 255)
        Me.ClientSize = New System.Drawing.Size(380, 411)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimizeBox = False
        Me.Name = "frmCriticalPathrRPTs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report"
        Me.GrpHead.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GrpDetail.ResumeLayout(False)
        Me.GrpDetail.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrpHead As System.Windows.Forms.GroupBox
    Friend WithEvents LblHeading As System.Windows.Forms.Label
    Friend WithEvents LlblBuyer As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblstyle As System.Windows.Forms.LinkLabel
    Friend WithEvents TxtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents lblto As System.Windows.Forms.Label
    Friend WithEvents DtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtstyle As System.Windows.Forms.TextBox
    Friend WithEvents txtseason As System.Windows.Forms.TextBox
    Friend WithEvents cmdWindows As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents GrpDetail As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbcancelled As System.Windows.Forms.ComboBox
    Friend WithEvents cmbclosed As System.Windows.Forms.ComboBox
    Friend WithEvents cmbdate As System.Windows.Forms.ComboBox
    Friend WithEvents lblclassify As System.Windows.Forms.Label
    Friend WithEvents cmbclassify As System.Windows.Forms.ComboBox
    Friend WithEvents txtipono As System.Windows.Forms.TextBox
    Friend WithEvents lblipono As System.Windows.Forms.LinkLabel
    Friend WithEvents TxtQtyUnit As System.Windows.Forms.TextBox
    Friend WithEvents lblQtyUnit As System.Windows.Forms.LinkLabel
    Friend WithEvents cboCutProcess As System.Windows.Forms.ComboBox
    Friend WithEvents lblCutProc As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbdivision As System.Windows.Forms.ComboBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents tbUser As System.Windows.Forms.TextBox
    Friend WithEvents txttrackNo As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskName As System.Windows.Forms.TextBox
    Friend WithEvents lilblTaskName As System.Windows.Forms.LinkLabel
    Friend WithEvents llbUser As System.Windows.Forms.LinkLabel
    Friend WithEvents TxtTATemplate As System.Windows.Forms.TextBox
    Friend WithEvents lblTATemplate As System.Windows.Forms.LinkLabel
    Friend WithEvents RdoCompleted As System.Windows.Forms.RadioButton
    Friend WithEvents RdoAll As System.Windows.Forms.RadioButton
    Friend WithEvents RdoPending As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTAGroup As System.Windows.Forms.TextBox
    Friend WithEvents lblTAGroup As System.Windows.Forms.LinkLabel
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lbltrackno As System.Windows.Forms.LinkLabel
End Class
