<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTrackReport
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txttrackNo = New System.Windows.Forms.TextBox()
        Me.lbltrackno = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbOrderno = New System.Windows.Forms.TextBox()
        Me.tbStyle = New System.Windows.Forms.TextBox()
        Me.tbUser = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdDos = New System.Windows.Forms.Button()
        Me.cmdWindows = New System.Windows.Forms.Button()
        Me.pnldate = New System.Windows.Forms.Panel()
        Me.dtpActualTo = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpActualFrom = New System.Windows.Forms.DateTimePicker()
        Me.chkActualDt = New System.Windows.Forms.CheckBox()
        Me.DtpPlannedTo = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpPlannedFrom = New System.Windows.Forms.DateTimePicker()
        Me.chkPlannedDt = New System.Windows.Forms.CheckBox()
        Me.txtTaskName = New System.Windows.Forms.TextBox()
        Me.TxtBuyer = New System.Windows.Forms.TextBox()
        Me.TxtGarment = New System.Windows.Forms.TextBox()
        Me.PnlType = New System.Windows.Forms.Panel()
        Me.RadOther = New System.Windows.Forms.RadioButton()
        Me.RadTypeAll = New System.Windows.Forms.RadioButton()
        Me.radSample = New System.Windows.Forms.RadioButton()
        Me.RadEnquiry = New System.Windows.Forms.RadioButton()
        Me.RadRegular = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlstatus = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.RadStatusAll = New System.Windows.Forms.RadioButton()
        Me.radNotCompleted = New System.Windows.Forms.RadioButton()
        Me.RadCompleted = New System.Windows.Forms.RadioButton()
        Me.liLblGarment = New System.Windows.Forms.LinkLabel()
        Me.lilblTaskName = New System.Windows.Forms.LinkLabel()
        Me.liLblBuyer = New System.Windows.Forms.LinkLabel()
        Me.llbUser = New System.Windows.Forms.LinkLabel()
        Me.lblStyle = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnldate.SuspendLayout()
        Me.PnlType.SuspendLayout()
        Me.pnlstatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblHeading)
        Me.Panel1.Location = New System.Drawing.Point(130, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(470, 35)
        Me.Panel1.TabIndex = 0
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Location = New System.Drawing.Point(8, 8)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(449, 23)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txttrackNo)
        Me.Panel2.Controls.Add(Me.lbltrackno)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.tbOrderno)
        Me.Panel2.Controls.Add(Me.tbStyle)
        Me.Panel2.Controls.Add(Me.tbUser)
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Controls.Add(Me.pnldate)
        Me.Panel2.Controls.Add(Me.txtTaskName)
        Me.Panel2.Controls.Add(Me.TxtBuyer)
        Me.Panel2.Controls.Add(Me.TxtGarment)
        Me.Panel2.Controls.Add(Me.PnlType)
        Me.Panel2.Controls.Add(Me.pnlstatus)
        Me.Panel2.Controls.Add(Me.liLblGarment)
        Me.Panel2.Controls.Add(Me.lilblTaskName)
        Me.Panel2.Controls.Add(Me.liLblBuyer)
        Me.Panel2.Controls.Add(Me.llbUser)
        Me.Panel2.Controls.Add(Me.lblStyle)
        Me.Panel2.Controls.Add(Me.LinkLabel1)
        Me.Panel2.Location = New System.Drawing.Point(130, 92)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(470, 290)
        Me.Panel2.TabIndex = 1
        '
        'txttrackNo
        '
        Me.txttrackNo.Location = New System.Drawing.Point(72, 74)
        Me.txttrackNo.Name = "txttrackNo"
        Me.txttrackNo.Size = New System.Drawing.Size(158, 20)
        Me.txttrackNo.TabIndex = 29
        Me.txttrackNo.Text = ""
        '
        'lbltrackno
        '
        Me.lbltrackno.AutoSize = True
        Me.lbltrackno.Location = New System.Drawing.Point(20, 76)
        Me.lbltrackno.Name = "lbltrackno"
        Me.lbltrackno.Size = New System.Drawing.Size(41, 16)
        Me.lbltrackno.TabIndex = 30
        Me.lbltrackno.TabStop = True
        Me.lbltrackno.Text = "CP. No"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(247, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Order No"
        '
        'tbOrderno
        '
        Me.tbOrderno.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.tbOrderno.Location = New System.Drawing.Point(303, 54)
        Me.tbOrderno.Name = "tbOrderno"
        Me.tbOrderno.ReadOnly = True
        Me.tbOrderno.Size = New System.Drawing.Size(115, 20)
        Me.tbOrderno.TabIndex = 27
        Me.tbOrderno.Text = ""
        '
        'tbStyle
        '
        Me.tbStyle.Location = New System.Drawing.Point(302, 29)
        Me.tbStyle.Name = "tbStyle"
        Me.tbStyle.Size = New System.Drawing.Size(159, 20)
        Me.tbStyle.TabIndex = 25
        Me.tbStyle.Text = ""
        '
        'tbUser
        '
        Me.tbUser.Location = New System.Drawing.Point(73, 51)
        Me.tbUser.Name = "tbUser"
        Me.tbUser.Size = New System.Drawing.Size(158, 20)
        Me.tbUser.TabIndex = 23
        Me.tbUser.Text = ""
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.cmdExit)
        Me.Panel6.Controls.Add(Me.cmdClear)
        Me.Panel6.Controls.Add(Me.cmdDos)
        Me.Panel6.Controls.Add(Me.cmdWindows)
        Me.Panel6.Location = New System.Drawing.Point(95, 239)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(271, 38)
        Me.Panel6.TabIndex = 22
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(200, 5)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(62, 26)
        Me.cmdExit.TabIndex = 3
        Me.cmdExit.Text = "&Exit"
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(136, 5)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(62, 26)
        Me.cmdClear.TabIndex = 2
        Me.cmdClear.Text = "&Clear"
        '
        'cmdDos
        '
        Me.cmdDos.Location = New System.Drawing.Point(72, 5)
        Me.cmdDos.Name = "cmdDos"
        Me.cmdDos.Size = New System.Drawing.Size(62, 26)
        Me.cmdDos.TabIndex = 1
        Me.cmdDos.Text = "&Dos"
        '
        'cmdWindows
        '
        Me.cmdWindows.Location = New System.Drawing.Point(8, 5)
        Me.cmdWindows.Name = "cmdWindows"
        Me.cmdWindows.Size = New System.Drawing.Size(62, 26)
        Me.cmdWindows.TabIndex = 0
        Me.cmdWindows.Text = "&Windows"
        '
        'pnldate
        '
        Me.pnldate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnldate.Controls.Add(Me.dtpActualTo)
        Me.pnldate.Controls.Add(Me.Label3)
        Me.pnldate.Controls.Add(Me.dtpActualFrom)
        Me.pnldate.Controls.Add(Me.chkActualDt)
        Me.pnldate.Controls.Add(Me.DtpPlannedTo)
        Me.pnldate.Controls.Add(Me.Label2)
        Me.pnldate.Controls.Add(Me.dtpPlannedFrom)
        Me.pnldate.Controls.Add(Me.chkPlannedDt)
        Me.pnldate.Location = New System.Drawing.Point(14, 169)
        Me.pnldate.Name = "pnldate"
        Me.pnldate.Size = New System.Drawing.Size(449, 65)
        Me.pnldate.TabIndex = 21
        '
        'dtpActualTo
        '
        Me.dtpActualTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpActualTo.Location = New System.Drawing.Point(291, 35)
        Me.dtpActualTo.Name = "dtpActualTo"
        Me.dtpActualTo.Size = New System.Drawing.Size(85, 20)
        Me.dtpActualTo.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(257, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "And"
        '
        'dtpActualFrom
        '
        Me.dtpActualFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpActualFrom.Location = New System.Drawing.Point(153, 35)
        Me.dtpActualFrom.Name = "dtpActualFrom"
        Me.dtpActualFrom.Size = New System.Drawing.Size(91, 20)
        Me.dtpActualFrom.TabIndex = 5
        '
        'chkActualDt
        '
        Me.chkActualDt.Location = New System.Drawing.Point(27, 34)
        Me.chkActualDt.Name = "chkActualDt"
        Me.chkActualDt.Size = New System.Drawing.Size(118, 22)
        Me.chkActualDt.TabIndex = 4
        Me.chkActualDt.Text = "Actual Dt Between"
        '
        'DtpPlannedTo
        '
        Me.DtpPlannedTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpPlannedTo.Location = New System.Drawing.Point(291, 9)
        Me.DtpPlannedTo.Name = "DtpPlannedTo"
        Me.DtpPlannedTo.Size = New System.Drawing.Size(85, 20)
        Me.DtpPlannedTo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(257, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "And"
        '
        'dtpPlannedFrom
        '
        Me.dtpPlannedFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPlannedFrom.Location = New System.Drawing.Point(153, 9)
        Me.dtpPlannedFrom.Name = "dtpPlannedFrom"
        Me.dtpPlannedFrom.Size = New System.Drawing.Size(91, 20)
        Me.dtpPlannedFrom.TabIndex = 1
        '
        'chkPlannedDt
        '
        Me.chkPlannedDt.Location = New System.Drawing.Point(27, 7)
        Me.chkPlannedDt.Name = "chkPlannedDt"
        Me.chkPlannedDt.Size = New System.Drawing.Size(126, 25)
        Me.chkPlannedDt.TabIndex = 0
        Me.chkPlannedDt.Text = "Planned Dt Between"
        '
        'txtTaskName
        '
        Me.txtTaskName.Location = New System.Drawing.Point(302, 4)
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.Size = New System.Drawing.Size(159, 20)
        Me.txtTaskName.TabIndex = 19
        Me.txtTaskName.Text = ""
        '
        'TxtBuyer
        '
        Me.TxtBuyer.Location = New System.Drawing.Point(72, 3)
        Me.TxtBuyer.Name = "TxtBuyer"
        Me.TxtBuyer.Size = New System.Drawing.Size(158, 20)
        Me.TxtBuyer.TabIndex = 17
        Me.TxtBuyer.Text = ""
        '
        'TxtGarment
        '
        Me.TxtGarment.Location = New System.Drawing.Point(72, 27)
        Me.TxtGarment.Name = "TxtGarment"
        Me.TxtGarment.Size = New System.Drawing.Size(158, 20)
        Me.TxtGarment.TabIndex = 16
        Me.TxtGarment.Text = ""
        '
        'PnlType
        '
        Me.PnlType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlType.Controls.Add(Me.RadOther)
        Me.PnlType.Controls.Add(Me.RadTypeAll)
        Me.PnlType.Controls.Add(Me.radSample)
        Me.PnlType.Controls.Add(Me.RadEnquiry)
        Me.PnlType.Controls.Add(Me.RadRegular)
        Me.PnlType.Controls.Add(Me.Label1)
        Me.PnlType.Location = New System.Drawing.Point(15, 96)
        Me.PnlType.Name = "PnlType"
        Me.PnlType.Size = New System.Drawing.Size(449, 31)
        Me.PnlType.TabIndex = 14
        '
        'RadOther
        '
        Me.RadOther.Location = New System.Drawing.Point(244, 8)
        Me.RadOther.Name = "RadOther"
        Me.RadOther.Size = New System.Drawing.Size(58, 15)
        Me.RadOther.TabIndex = 5
        Me.RadOther.Text = "Others"
        '
        'RadTypeAll
        '
        Me.RadTypeAll.Checked = True
        Me.RadTypeAll.Location = New System.Drawing.Point(306, 8)
        Me.RadTypeAll.Name = "RadTypeAll"
        Me.RadTypeAll.Size = New System.Drawing.Size(39, 17)
        Me.RadTypeAll.TabIndex = 4
        Me.RadTypeAll.TabStop = True
        Me.RadTypeAll.Text = "All"
        '
        'radSample
        '
        Me.radSample.Location = New System.Drawing.Point(111, 6)
        Me.radSample.Name = "radSample"
        Me.radSample.Size = New System.Drawing.Size(62, 18)
        Me.radSample.TabIndex = 3
        Me.radSample.Text = "Sample"
        '
        'RadEnquiry
        '
        Me.RadEnquiry.Location = New System.Drawing.Point(174, 6)
        Me.RadEnquiry.Name = "RadEnquiry"
        Me.RadEnquiry.Size = New System.Drawing.Size(63, 19)
        Me.RadEnquiry.TabIndex = 2
        Me.RadEnquiry.Text = "Enquiry"
        '
        'RadRegular
        '
        Me.RadRegular.Location = New System.Drawing.Point(43, 6)
        Me.RadRegular.Name = "RadRegular"
        Me.RadRegular.Size = New System.Drawing.Size(62, 18)
        Me.RadRegular.TabIndex = 1
        Me.RadRegular.Text = "Regular"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Type"
        '
        'pnlstatus
        '
        Me.pnlstatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlstatus.Controls.Add(Me.lblStatus)
        Me.pnlstatus.Controls.Add(Me.RadStatusAll)
        Me.pnlstatus.Controls.Add(Me.radNotCompleted)
        Me.pnlstatus.Controls.Add(Me.RadCompleted)
        Me.pnlstatus.Location = New System.Drawing.Point(15, 132)
        Me.pnlstatus.Name = "pnlstatus"
        Me.pnlstatus.Size = New System.Drawing.Size(450, 33)
        Me.pnlstatus.TabIndex = 13
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(4, 9)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(40, 14)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Status"
        '
        'RadStatusAll
        '
        Me.RadStatusAll.Checked = True
        Me.RadStatusAll.Location = New System.Drawing.Point(216, 12)
        Me.RadStatusAll.Name = "RadStatusAll"
        Me.RadStatusAll.Size = New System.Drawing.Size(41, 16)
        Me.RadStatusAll.TabIndex = 2
        Me.RadStatusAll.TabStop = True
        Me.RadStatusAll.Text = "All"
        '
        'radNotCompleted
        '
        Me.radNotCompleted.Location = New System.Drawing.Point(126, 10)
        Me.radNotCompleted.Name = "radNotCompleted"
        Me.radNotCompleted.Size = New System.Drawing.Size(94, 17)
        Me.radNotCompleted.TabIndex = 1
        Me.radNotCompleted.Text = "Not Completed"
        '
        'RadCompleted
        '
        Me.RadCompleted.Location = New System.Drawing.Point(51, 11)
        Me.RadCompleted.Name = "RadCompleted"
        Me.RadCompleted.Size = New System.Drawing.Size(77, 14)
        Me.RadCompleted.TabIndex = 0
        Me.RadCompleted.Text = "Completed"
        '
        'liLblGarment
        '
        Me.liLblGarment.AutoSize = True
        Me.liLblGarment.Location = New System.Drawing.Point(17, 29)
        Me.liLblGarment.Name = "liLblGarment"
        Me.liLblGarment.Size = New System.Drawing.Size(48, 16)
        Me.liLblGarment.TabIndex = 3
        Me.liLblGarment.TabStop = True
        Me.liLblGarment.Text = "Garment"
        '
        'lilblTaskName
        '
        Me.lilblTaskName.AutoSize = True
        Me.lilblTaskName.Location = New System.Drawing.Point(232, 8)
        Me.lilblTaskName.Name = "lilblTaskName"
        Me.lilblTaskName.Size = New System.Drawing.Size(70, 16)
        Me.lilblTaskName.TabIndex = 2
        Me.lilblTaskName.TabStop = True
        Me.lilblTaskName.Text = "Status Name"
        '
        'liLblBuyer
        '
        Me.liLblBuyer.AutoSize = True
        Me.liLblBuyer.Location = New System.Drawing.Point(28, 4)
        Me.liLblBuyer.Name = "liLblBuyer"
        Me.liLblBuyer.Size = New System.Drawing.Size(37, 16)
        Me.liLblBuyer.TabIndex = 1
        Me.liLblBuyer.TabStop = True
        Me.liLblBuyer.Text = "Buyer "
        '
        'llbUser
        '
        Me.llbUser.AutoSize = True
        Me.llbUser.Location = New System.Drawing.Point(37, 53)
        Me.llbUser.Name = "llbUser"
        Me.llbUser.Size = New System.Drawing.Size(28, 16)
        Me.llbUser.TabIndex = 24
        Me.llbUser.TabStop = True
        Me.llbUser.Text = "User"
        '
        'lblStyle
        '
        Me.lblStyle.Location = New System.Drawing.Point(262, 31)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(40, 19)
        Me.lblStyle.TabIndex = 26
        Me.lblStyle.TabStop = True
        Me.lblStyle.Text = "Style"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(42, 56)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(28, 16)
        Me.LinkLabel1.TabIndex = 24
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "User"
        '
        'FrmTrackReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(730, 494)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "FrmTrackReport"
        Me.Text = "Track Report"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.pnldate.ResumeLayout(False)
        Me.PnlType.ResumeLayout(False)
        Me.pnlstatus.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents liLblBuyer As System.Windows.Forms.LinkLabel
    Friend WithEvents liLblGarment As System.Windows.Forms.LinkLabel
    Friend WithEvents RadCompleted As System.Windows.Forms.RadioButton
    Friend WithEvents radNotCompleted As System.Windows.Forms.RadioButton
    Friend WithEvents RadStatusAll As System.Windows.Forms.RadioButton
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadRegular As System.Windows.Forms.RadioButton
    Friend WithEvents RadEnquiry As System.Windows.Forms.RadioButton
    Friend WithEvents radSample As System.Windows.Forms.RadioButton
    Friend WithEvents RadTypeAll As System.Windows.Forms.RadioButton
    Friend WithEvents TxtGarment As System.Windows.Forms.TextBox
    Friend WithEvents TxtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents chkPlannedDt As System.Windows.Forms.CheckBox
    Friend WithEvents dtpPlannedFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DtpPlannedTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkActualDt As System.Windows.Forms.CheckBox
    Friend WithEvents dtpActualTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpActualFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTaskName As System.Windows.Forms.TextBox
    Friend WithEvents lilblTaskName As System.Windows.Forms.LinkLabel
    Friend WithEvents RadOther As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents cmdWindows As System.Windows.Forms.Button
    Friend WithEvents cmdDos As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents pnldate As System.Windows.Forms.Panel
    Friend WithEvents PnlType As System.Windows.Forms.Panel
    Friend WithEvents pnlstatus As System.Windows.Forms.Panel
    Friend WithEvents llbUser As System.Windows.Forms.LinkLabel
    Friend WithEvents tbUser As System.Windows.Forms.TextBox
    Friend WithEvents tbStyle As System.Windows.Forms.TextBox
    Friend WithEvents lblStyle As System.Windows.Forms.LinkLabel
    Friend WithEvents tbOrderno As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lbltrackno As System.Windows.Forms.LinkLabel
    Friend WithEvents txttrackNo As System.Windows.Forms.TextBox
End Class
