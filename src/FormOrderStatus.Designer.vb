<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOrderStatus
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkOthers = New System.Windows.Forms.CheckBox()
        Me.chkLeather = New System.Windows.Forms.CheckBox()
        Me.chkKnitted = New System.Windows.Forms.CheckBox()
        Me.chkWoven = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbtClosed = New System.Windows.Forms.RadioButton()
        Me.rbtNotClosed = New System.Windows.Forms.RadioButton()
        Me.rbtBoth = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtBuyer = New System.Windows.Forms.RadioButton()
        Me.rbtFac = New System.Windows.Forms.RadioButton()
        Me.TxtCompany = New System.Windows.Forms.TextBox()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.LabelGarment = New System.Windows.Forms.Label()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.Todate = New System.Windows.Forms.DateTimePicker()
        Me.LabelOrderDate = New System.Windows.Forms.Label()
        Me.LabelFromDate = New System.Windows.Forms.Label()
        Me.LabelFactory = New System.Windows.Forms.Label()
        Me.LabelBuyer = New System.Windows.Forms.Label()
        Me.btnclear = New System.Windows.Forms.Button()
        Me.btnview = New System.Windows.Forms.Button()
        Me.Fromdate = New System.Windows.Forms.DateTimePicker()
        Me.TxtFactory = New System.Windows.Forms.TextBox()
        Me.TxtBuyer = New System.Windows.Forms.TextBox()
        Me.GroupBox.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.GroupBox3)
        Me.GroupBox.Controls.Add(Me.GroupBox2)
        Me.GroupBox.Controls.Add(Me.GroupBox1)
        Me.GroupBox.Controls.Add(Me.TxtCompany)
        Me.GroupBox.Controls.Add(Me.lblCompany)
        Me.GroupBox.Controls.Add(Me.LabelGarment)
        Me.GroupBox.Controls.Add(Me.btnexit)
        Me.GroupBox.Controls.Add(Me.Todate)
        Me.GroupBox.Controls.Add(Me.LabelOrderDate)
        Me.GroupBox.Controls.Add(Me.LabelFromDate)
        Me.GroupBox.Controls.Add(Me.LabelFactory)
        Me.GroupBox.Controls.Add(Me.LabelBuyer)
        Me.GroupBox.Controls.Add(Me.btnclear)
        Me.GroupBox.Controls.Add(Me.btnview)
        Me.GroupBox.Controls.Add(Me.Fromdate)
        Me.GroupBox.Controls.Add(Me.TxtFactory)
        Me.GroupBox.Controls.Add(Me.TxtBuyer)
        Me.GroupBox.Location = New System.Drawing.Point(12, 4)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(505, 244)
        Me.GroupBox.TabIndex = 0
        Me.GroupBox.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkOthers)
        Me.GroupBox3.Controls.Add(Me.chkLeather)
        Me.GroupBox3.Controls.Add(Me.chkKnitted)
        Me.GroupBox3.Controls.Add(Me.chkWoven)
        Me.GroupBox3.Location = New System.Drawing.Point(348, 47)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(145, 98)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        '
        'chkOthers
        '
        Me.chkOthers.AutoSize = True
        Me.chkOthers.Location = New System.Drawing.Point(6, 77)
        Me.chkOthers.Name = "chkOthers"
        Me.chkOthers.Size = New System.Drawing.Size(57, 17)
        Me.chkOthers.TabIndex = 3
        Me.chkOthers.Text = "Others"
        Me.chkOthers.UseVisualStyleBackColor = True
        '
        'chkLeather
        '
        Me.chkLeather.AutoSize = True
        Me.chkLeather.Location = New System.Drawing.Point(6, 56)
        Me.chkLeather.Name = "chkLeather"
        Me.chkLeather.Size = New System.Drawing.Size(62, 17)
        Me.chkLeather.TabIndex = 2
        Me.chkLeather.Text = "Leather"
        Me.chkLeather.UseVisualStyleBackColor = True
        '
        'chkKnitted
        '
        Me.chkKnitted.AutoSize = True
        Me.chkKnitted.Location = New System.Drawing.Point(6, 35)
        Me.chkKnitted.Name = "chkKnitted"
        Me.chkKnitted.Size = New System.Drawing.Size(59, 17)
        Me.chkKnitted.TabIndex = 1
        Me.chkKnitted.Text = "Knitted"
        Me.chkKnitted.UseVisualStyleBackColor = True
        '
        'chkWoven
        '
        Me.chkWoven.AutoSize = True
        Me.chkWoven.Location = New System.Drawing.Point(6, 14)
        Me.chkWoven.Name = "chkWoven"
        Me.chkWoven.Size = New System.Drawing.Size(61, 17)
        Me.chkWoven.TabIndex = 0
        Me.chkWoven.Text = "Woven"
        Me.chkWoven.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbtClosed)
        Me.GroupBox2.Controls.Add(Me.rbtNotClosed)
        Me.GroupBox2.Controls.Add(Me.rbtBoth)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 152)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 49)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Order Type"
        '
        'rbtClosed
        '
        Me.rbtClosed.AutoSize = True
        Me.rbtClosed.Location = New System.Drawing.Point(88, 21)
        Me.rbtClosed.Name = "rbtClosed"
        Me.rbtClosed.Size = New System.Drawing.Size(57, 17)
        Me.rbtClosed.TabIndex = 2
        Me.rbtClosed.Text = "Closed"
        Me.rbtClosed.UseVisualStyleBackColor = True
        '
        'rbtNotClosed
        '
        Me.rbtNotClosed.AutoSize = True
        Me.rbtNotClosed.Location = New System.Drawing.Point(171, 21)
        Me.rbtNotClosed.Name = "rbtNotClosed"
        Me.rbtNotClosed.Size = New System.Drawing.Size(77, 17)
        Me.rbtNotClosed.TabIndex = 1
        Me.rbtNotClosed.Text = "Not Closed"
        Me.rbtNotClosed.UseVisualStyleBackColor = True
        '
        'rbtBoth
        '
        Me.rbtBoth.AutoSize = True
        Me.rbtBoth.Checked = True
        Me.rbtBoth.Location = New System.Drawing.Point(21, 21)
        Me.rbtBoth.Name = "rbtBoth"
        Me.rbtBoth.Size = New System.Drawing.Size(47, 17)
        Me.rbtBoth.TabIndex = 0
        Me.rbtBoth.TabStop = True
        Me.rbtBoth.Text = "Both"
        Me.rbtBoth.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtBuyer)
        Me.GroupBox1.Controls.Add(Me.rbtFac)
        Me.GroupBox1.Location = New System.Drawing.Point(296, 151)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(197, 49)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report Type"
        '
        'rbtBuyer
        '
        Me.rbtBuyer.AutoSize = True
        Me.rbtBuyer.Location = New System.Drawing.Point(112, 22)
        Me.rbtBuyer.Name = "rbtBuyer"
        Me.rbtBuyer.Size = New System.Drawing.Size(79, 17)
        Me.rbtBuyer.TabIndex = 1
        Me.rbtBuyer.Text = "Buyer Wise"
        Me.rbtBuyer.UseVisualStyleBackColor = True
        '
        'rbtFac
        '
        Me.rbtFac.AutoSize = True
        Me.rbtFac.Checked = True
        Me.rbtFac.Location = New System.Drawing.Point(6, 22)
        Me.rbtFac.Name = "rbtFac"
        Me.rbtFac.Size = New System.Drawing.Size(87, 17)
        Me.rbtFac.TabIndex = 0
        Me.rbtFac.TabStop = True
        Me.rbtFac.Text = "Factory Wise"
        Me.rbtFac.UseVisualStyleBackColor = True
        '
        'TxtCompany
        '
        Me.TxtCompany.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCompany.Location = New System.Drawing.Point(103, 17)
        Me.TxtCompany.Name = "TxtCompany"
        Me.TxtCompany.Size = New System.Drawing.Size(135, 21)
        Me.TxtCompany.TabIndex = 26
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Navy
        Me.lblCompany.Location = New System.Drawing.Point(12, 17)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(72, 20)
        Me.lblCompany.TabIndex = 25
        Me.lblCompany.Text = "Company"
        '
        'LabelGarment
        '
        Me.LabelGarment.AutoSize = True
        Me.LabelGarment.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGarment.ForeColor = System.Drawing.Color.Navy
        Me.LabelGarment.Location = New System.Drawing.Point(246, 52)
        Me.LabelGarment.Name = "LabelGarment"
        Me.LabelGarment.Size = New System.Drawing.Size(99, 13)
        Me.LabelGarment.TabIndex = 16
        Me.LabelGarment.Text = "Garment Type"
        '
        'btnexit
        '
        Me.btnexit.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnexit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnexit.ForeColor = System.Drawing.Color.White
        Me.btnexit.Location = New System.Drawing.Point(275, 206)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(87, 32)
        Me.btnexit.TabIndex = 11
        Me.btnexit.Text = "Exit"
        Me.btnexit.UseVisualStyleBackColor = False
        '
        'Todate
        '
        Me.Todate.CustomFormat = "dd/MM/yyyy"
        Me.Todate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Todate.Location = New System.Drawing.Point(104, 116)
        Me.Todate.Name = "Todate"
        Me.Todate.Size = New System.Drawing.Size(134, 20)
        Me.Todate.TabIndex = 8
        '
        'LabelOrderDate
        '
        Me.LabelOrderDate.AutoSize = True
        Me.LabelOrderDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOrderDate.ForeColor = System.Drawing.Color.Navy
        Me.LabelOrderDate.Location = New System.Drawing.Point(15, 120)
        Me.LabelOrderDate.Name = "LabelOrderDate"
        Me.LabelOrderDate.Size = New System.Drawing.Size(57, 13)
        Me.LabelOrderDate.TabIndex = 11
        Me.LabelOrderDate.Text = "To Date"
        '
        'LabelFromDate
        '
        Me.LabelFromDate.AutoSize = True
        Me.LabelFromDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFromDate.ForeColor = System.Drawing.Color.Navy
        Me.LabelFromDate.Location = New System.Drawing.Point(13, 88)
        Me.LabelFromDate.Name = "LabelFromDate"
        Me.LabelFromDate.Size = New System.Drawing.Size(71, 13)
        Me.LabelFromDate.TabIndex = 10
        Me.LabelFromDate.Text = "FromDate"
        '
        'LabelFactory
        '
        Me.LabelFactory.AutoSize = True
        Me.LabelFactory.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFactory.ForeColor = System.Drawing.Color.Navy
        Me.LabelFactory.Location = New System.Drawing.Point(12, 50)
        Me.LabelFactory.Name = "LabelFactory"
        Me.LabelFactory.Size = New System.Drawing.Size(57, 13)
        Me.LabelFactory.TabIndex = 8
        Me.LabelFactory.Text = "Factory"
        '
        'LabelBuyer
        '
        Me.LabelBuyer.AutoSize = True
        Me.LabelBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBuyer.ForeColor = System.Drawing.Color.Navy
        Me.LabelBuyer.Location = New System.Drawing.Point(246, 21)
        Me.LabelBuyer.Name = "LabelBuyer"
        Me.LabelBuyer.Size = New System.Drawing.Size(45, 13)
        Me.LabelBuyer.TabIndex = 7
        Me.LabelBuyer.Text = "Buyer"
        '
        'btnclear
        '
        Me.btnclear.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnclear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclear.ForeColor = System.Drawing.Color.White
        Me.btnclear.Location = New System.Drawing.Point(181, 206)
        Me.btnclear.Name = "btnclear"
        Me.btnclear.Size = New System.Drawing.Size(87, 32)
        Me.btnclear.TabIndex = 10
        Me.btnclear.Text = "Clear"
        Me.btnclear.UseVisualStyleBackColor = False
        '
        'btnview
        '
        Me.btnview.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnview.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnview.ForeColor = System.Drawing.Color.White
        Me.btnview.Location = New System.Drawing.Point(90, 206)
        Me.btnview.Name = "btnview"
        Me.btnview.Size = New System.Drawing.Size(87, 32)
        Me.btnview.TabIndex = 9
        Me.btnview.Text = "View"
        Me.btnview.UseVisualStyleBackColor = False
        '
        'Fromdate
        '
        Me.Fromdate.CustomFormat = "dd/MM/yyyy"
        Me.Fromdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Fromdate.Location = New System.Drawing.Point(103, 81)
        Me.Fromdate.Name = "Fromdate"
        Me.Fromdate.Size = New System.Drawing.Size(135, 20)
        Me.Fromdate.TabIndex = 7
        '
        'TxtFactory
        '
        Me.TxtFactory.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFactory.Location = New System.Drawing.Point(103, 48)
        Me.TxtFactory.Name = "TxtFactory"
        Me.TxtFactory.Size = New System.Drawing.Size(135, 21)
        Me.TxtFactory.TabIndex = 3
        '
        'TxtBuyer
        '
        Me.TxtBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBuyer.Location = New System.Drawing.Point(348, 20)
        Me.TxtBuyer.Name = "TxtBuyer"
        Me.TxtBuyer.Size = New System.Drawing.Size(145, 21)
        Me.TxtBuyer.TabIndex = 2
        '
        'FormOrderStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(538, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormOrderStatus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monthly Order and Shipped Status"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TxtFactory As System.Windows.Forms.TextBox
    Friend WithEvents TxtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents LabelFromDate As System.Windows.Forms.Label
    Friend WithEvents LabelFactory As System.Windows.Forms.Label
    Friend WithEvents LabelBuyer As System.Windows.Forms.Label
    Friend WithEvents btnclear As System.Windows.Forms.Button
    Friend WithEvents btnview As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents LabelGarment As System.Windows.Forms.Label
    Friend WithEvents TxtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents Todate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelOrderDate As System.Windows.Forms.Label
    Friend WithEvents Fromdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtBuyer As System.Windows.Forms.RadioButton
    Friend WithEvents rbtFac As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtClosed As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNotClosed As System.Windows.Forms.RadioButton
    Friend WithEvents rbtBoth As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkOthers As System.Windows.Forms.CheckBox
    Friend WithEvents chkLeather As System.Windows.Forms.CheckBox
    Friend WithEvents chkKnitted As System.Windows.Forms.CheckBox
    Friend WithEvents chkWoven As System.Windows.Forms.CheckBox
End Class
