<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmApprovalReport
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadRegular As System.Windows.Forms.RadioButton
    Friend WithEvents RadGeneral As System.Windows.Forms.RadioButton
    Friend WithEvents RadGrey As System.Windows.Forms.RadioButton
    Friend WithEvents lilblSupplierName As System.Windows.Forms.LinkLabel
    Friend WithEvents ChkWithDate As System.Windows.Forms.CheckBox
    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkDeliReqDate As System.Windows.Forms.CheckBox
    Friend WithEvents DtpDeliReqTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DtpDeliReqFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents liLblPoNo As System.Windows.Forms.LinkLabel
    Friend WithEvents txtPoNo As System.Windows.Forms.TextBox
    Friend WithEvents CmdWindow As System.Windows.Forms.Button
    Friend WithEvents RadAll As System.Windows.Forms.RadioButton
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents RadCombined As System.Windows.Forms.RadioButton
    Friend WithEvents CmdDos As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblHeading = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtVendor = New System.Windows.Forms.TextBox
        Me.txtPoNo = New System.Windows.Forms.TextBox
        Me.liLblPoNo = New System.Windows.Forms.LinkLabel
        Me.DtpDeliReqTo = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.DtpDeliReqFrom = New System.Windows.Forms.DateTimePicker
        Me.chkDeliReqDate = New System.Windows.Forms.CheckBox
        Me.DtpTo = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker
        Me.ChkWithDate = New System.Windows.Forms.CheckBox
        Me.lilblSupplierName = New System.Windows.Forms.LinkLabel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.RadAll = New System.Windows.Forms.RadioButton
        Me.RadGrey = New System.Windows.Forms.RadioButton
        Me.RadGeneral = New System.Windows.Forms.RadioButton
        Me.RadCombined = New System.Windows.Forms.RadioButton
        Me.RadRegular = New System.Windows.Forms.RadioButton
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdClear = New System.Windows.Forms.Button
        Me.CmdDos = New System.Windows.Forms.Button
        Me.CmdWindow = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblHeading)
        Me.Panel1.Location = New System.Drawing.Point(80, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(416, 32)
        Me.Panel1.TabIndex = 0
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Location = New System.Drawing.Point(8, 8)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(392, 16)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txtVendor)
        Me.Panel2.Controls.Add(Me.txtPoNo)
        Me.Panel2.Controls.Add(Me.liLblPoNo)
        Me.Panel2.Controls.Add(Me.DtpDeliReqTo)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.DtpDeliReqFrom)
        Me.Panel2.Controls.Add(Me.chkDeliReqDate)
        Me.Panel2.Controls.Add(Me.DtpTo)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.DtpFrom)
        Me.Panel2.Controls.Add(Me.ChkWithDate)
        Me.Panel2.Controls.Add(Me.lilblSupplierName)
        Me.Panel2.Location = New System.Drawing.Point(183, 96)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(313, 112)
        Me.Panel2.TabIndex = 1
        '
        'txtVendor
        '
        Me.txtVendor.Location = New System.Drawing.Point(80, 4)
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.Size = New System.Drawing.Size(216, 20)
        Me.txtVendor.TabIndex = 13
        Me.txtVendor.Text = ""
        '
        'txtPoNo
        '
        Me.txtPoNo.Location = New System.Drawing.Point(80, 79)
        Me.txtPoNo.Name = "txtPoNo"
        Me.txtPoNo.Size = New System.Drawing.Size(216, 20)
        Me.txtPoNo.TabIndex = 12
        Me.txtPoNo.Text = ""
        '
        'liLblPoNo
        '
        Me.liLblPoNo.Location = New System.Drawing.Point(8, 79)
        Me.liLblPoNo.Name = "liLblPoNo"
        Me.liLblPoNo.Size = New System.Drawing.Size(40, 16)
        Me.liLblPoNo.TabIndex = 11
        Me.liLblPoNo.TabStop = True
        Me.liLblPoNo.Text = "PoNo"
        '
        'DtpDeliReqTo
        '
        Me.DtpDeliReqTo.Enabled = False
        Me.DtpDeliReqTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpDeliReqTo.Location = New System.Drawing.Point(216, 55)
        Me.DtpDeliReqTo.Name = "DtpDeliReqTo"
        Me.DtpDeliReqTo.Size = New System.Drawing.Size(88, 20)
        Me.DtpDeliReqTo.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(176, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "And "
        '
        'DtpDeliReqFrom
        '
        Me.DtpDeliReqFrom.Enabled = False
        Me.DtpDeliReqFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpDeliReqFrom.Location = New System.Drawing.Point(80, 53)
        Me.DtpDeliReqFrom.Name = "DtpDeliReqFrom"
        Me.DtpDeliReqFrom.Size = New System.Drawing.Size(88, 20)
        Me.DtpDeliReqFrom.TabIndex = 8
        '
        'chkDeliReqDate
        '
        Me.chkDeliReqDate.Location = New System.Drawing.Point(8, 55)
        Me.chkDeliReqDate.Name = "chkDeliReqDate"
        Me.chkDeliReqDate.Size = New System.Drawing.Size(72, 16)
        Me.chkDeliReqDate.TabIndex = 6
        Me.chkDeliReqDate.Text = "Del Date"
        '
        'DtpTo
        '
        Me.DtpTo.Enabled = False
        Me.DtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpTo.Location = New System.Drawing.Point(216, 29)
        Me.DtpTo.Name = "DtpTo"
        Me.DtpTo.Size = New System.Drawing.Size(88, 20)
        Me.DtpTo.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(176, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "And "
        '
        'DtpFrom
        '
        Me.DtpFrom.Enabled = False
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpFrom.Location = New System.Drawing.Point(80, 30)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.Size = New System.Drawing.Size(88, 20)
        Me.DtpFrom.TabIndex = 3
        '
        'ChkWithDate
        '
        Me.ChkWithDate.Location = New System.Drawing.Point(8, 32)
        Me.ChkWithDate.Name = "ChkWithDate"
        Me.ChkWithDate.Size = New System.Drawing.Size(64, 16)
        Me.ChkWithDate.TabIndex = 1
        Me.ChkWithDate.Text = "PoDate "
        '
        'lilblSupplierName
        '
        Me.lilblSupplierName.AutoSize = True
        Me.lilblSupplierName.Location = New System.Drawing.Point(8, 6)
        Me.lilblSupplierName.Name = "lilblSupplierName"
        Me.lilblSupplierName.Size = New System.Drawing.Size(76, 16)
        Me.lilblSupplierName.TabIndex = 0
        Me.lilblSupplierName.TabStop = True
        Me.lilblSupplierName.Text = "SupplierName"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.RadAll)
        Me.Panel3.Controls.Add(Me.RadGrey)
        Me.Panel3.Controls.Add(Me.RadGeneral)
        Me.Panel3.Controls.Add(Me.RadCombined)
        Me.Panel3.Controls.Add(Me.RadRegular)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Location = New System.Drawing.Point(80, 95)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(104, 145)
        Me.Panel3.TabIndex = 2
        '
        'RadAll
        '
        Me.RadAll.Checked = True
        Me.RadAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadAll.Location = New System.Drawing.Point(8, 117)
        Me.RadAll.Name = "RadAll"
        Me.RadAll.Size = New System.Drawing.Size(80, 16)
        Me.RadAll.TabIndex = 5
        Me.RadAll.TabStop = True
        Me.RadAll.Text = "All"
        '
        'RadGrey
        '
        Me.RadGrey.Location = New System.Drawing.Point(8, 97)
        Me.RadGrey.Name = "RadGrey"
        Me.RadGrey.Size = New System.Drawing.Size(88, 16)
        Me.RadGrey.TabIndex = 4
        Me.RadGrey.Text = "Grey"
        '
        'RadGeneral
        '
        Me.RadGeneral.Location = New System.Drawing.Point(8, 77)
        Me.RadGeneral.Name = "RadGeneral"
        Me.RadGeneral.Size = New System.Drawing.Size(88, 16)
        Me.RadGeneral.TabIndex = 3
        Me.RadGeneral.Text = "General"
        '
        'RadCombined
        '
        Me.RadCombined.Location = New System.Drawing.Point(8, 56)
        Me.RadCombined.Name = "RadCombined"
        Me.RadCombined.Size = New System.Drawing.Size(88, 16)
        Me.RadCombined.TabIndex = 2
        Me.RadCombined.Text = "Combined"
        '
        'RadRegular
        '
        Me.RadRegular.Location = New System.Drawing.Point(8, 37)
        Me.RadRegular.Name = "RadRegular"
        Me.RadRegular.Size = New System.Drawing.Size(88, 16)
        Me.RadRegular.TabIndex = 1
        Me.RadRegular.Text = "Regular"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(104, 32)
        Me.Panel5.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Po Type"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.CmdExit)
        Me.Panel4.Controls.Add(Me.CmdClear)
        Me.Panel4.Controls.Add(Me.CmdDos)
        Me.Panel4.Controls.Add(Me.CmdWindow)
        Me.Panel4.Location = New System.Drawing.Point(184, 207)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(312, 33)
        Me.Panel4.TabIndex = 3
        '
        'CmdExit
        '
        Me.CmdExit.Location = New System.Drawing.Point(208, 5)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(55, 24)
        Me.CmdExit.TabIndex = 3
        Me.CmdExit.Text = "E&xit"
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(152, 5)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(55, 24)
        Me.CmdClear.TabIndex = 2
        Me.CmdClear.Text = "&Clear"
        '
        'CmdDos
        '
        Me.CmdDos.Location = New System.Drawing.Point(96, 5)
        Me.CmdDos.Name = "CmdDos"
        Me.CmdDos.Size = New System.Drawing.Size(55, 24)
        Me.CmdDos.TabIndex = 1
        Me.CmdDos.Text = "&Dos"
        '
        'CmdWindow
        '
        Me.CmdWindow.Location = New System.Drawing.Point(41, 5)
        Me.CmdWindow.Name = "CmdWindow"
        Me.CmdWindow.Size = New System.Drawing.Size(55, 24)
        Me.CmdWindow.TabIndex = 0
        Me.CmdWindow.Text = "&Window"
        '
        'FrmApprovalReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(104, 126, 145)
        Me.ClientSize = New System.Drawing.Size(568, 373)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmApprovalReport"
        Me.Text = "FrmApprovalReport"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
