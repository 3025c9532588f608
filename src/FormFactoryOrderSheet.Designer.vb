<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFactoryOrderSheet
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
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.TxtCompany = New System.Windows.Forms.TextBox
        Me.lblCompany = New System.Windows.Forms.Label
        Me.ComboBoxOrderStatus = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBoxWithSummary = New System.Windows.Forms.CheckBox
        Me.CheckBoxwithFabric = New System.Windows.Forms.CheckBox
        Me.LabelDivision = New System.Windows.Forms.Label
        Me.TextBoxDivision = New System.Windows.Forms.TextBox
        Me.LabelBuyerGroup = New System.Windows.Forms.Label
        Me.TextBoxBuyerGroup = New System.Windows.Forms.TextBox
        Me.LabelGarment = New System.Windows.Forms.Label
        Me.TextBoxGarment = New System.Windows.Forms.TextBox
        Me.CheckBox = New System.Windows.Forms.CheckBox
        Me.btnexit = New System.Windows.Forms.Button
        Me.Todate = New System.Windows.Forms.DateTimePicker
        Me.LabelOrderDate = New System.Windows.Forms.Label
        Me.LabelFromDate = New System.Windows.Forms.Label
        Me.LabelStyle = New System.Windows.Forms.Label
        Me.LabelFactory = New System.Windows.Forms.Label
        Me.LabelBuyer = New System.Windows.Forms.Label
        Me.btnclear = New System.Windows.Forms.Button
        Me.btnview = New System.Windows.Forms.Button
        Me.Fromdate = New System.Windows.Forms.DateTimePicker
        Me.TxtStyle = New System.Windows.Forms.TextBox
        Me.TxtFactory = New System.Windows.Forms.TextBox
        Me.TxtBuyer = New System.Windows.Forms.TextBox
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.TxtCompany)
        Me.GroupBox.Controls.Add(Me.lblCompany)
        Me.GroupBox.Controls.Add(Me.ComboBoxOrderStatus)
        Me.GroupBox.Controls.Add(Me.Label1)
        Me.GroupBox.Controls.Add(Me.CheckBoxWithSummary)
        Me.GroupBox.Controls.Add(Me.CheckBoxwithFabric)
        Me.GroupBox.Controls.Add(Me.LabelDivision)
        Me.GroupBox.Controls.Add(Me.TextBoxDivision)
        Me.GroupBox.Controls.Add(Me.LabelBuyerGroup)
        Me.GroupBox.Controls.Add(Me.TextBoxBuyerGroup)
        Me.GroupBox.Controls.Add(Me.LabelGarment)
        Me.GroupBox.Controls.Add(Me.TextBoxGarment)
        Me.GroupBox.Controls.Add(Me.CheckBox)
        Me.GroupBox.Controls.Add(Me.btnexit)
        Me.GroupBox.Controls.Add(Me.Todate)
        Me.GroupBox.Controls.Add(Me.LabelOrderDate)
        Me.GroupBox.Controls.Add(Me.LabelFromDate)
        Me.GroupBox.Controls.Add(Me.LabelStyle)
        Me.GroupBox.Controls.Add(Me.LabelFactory)
        Me.GroupBox.Controls.Add(Me.LabelBuyer)
        Me.GroupBox.Controls.Add(Me.btnclear)
        Me.GroupBox.Controls.Add(Me.btnview)
        Me.GroupBox.Controls.Add(Me.Fromdate)
        Me.GroupBox.Controls.Add(Me.TxtStyle)
        Me.GroupBox.Controls.Add(Me.TxtFactory)
        Me.GroupBox.Controls.Add(Me.TxtBuyer)
        Me.GroupBox.Location = New System.Drawing.Point(12, 7)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(459, 330)
        Me.GroupBox.TabIndex = 0
        Me.GroupBox.TabStop = False
        '
        'TxtCompany
        '
        Me.TxtCompany.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCompany.Location = New System.Drawing.Point(103, 17)
        Me.TxtCompany.Name = "TxtCompany"
        Me.TxtCompany.Size = New System.Drawing.Size(335, 21)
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
        'ComboBoxOrderStatus
        '
        Me.ComboBoxOrderStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOrderStatus.FormattingEnabled = True
        Me.ComboBoxOrderStatus.Items.AddRange(New Object() {"All", "Pending", "Closed"})
        Me.ComboBoxOrderStatus.Location = New System.Drawing.Point(103, 206)
        Me.ComboBoxOrderStatus.Name = "ComboBoxOrderStatus"
        Me.ComboBoxOrderStatus.Size = New System.Drawing.Size(79, 21)
        Me.ComboBoxOrderStatus.TabIndex = 24
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 210)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Order Status"
        '
        'CheckBoxWithSummary
        '
        Me.CheckBoxWithSummary.AutoSize = True
        Me.CheckBoxWithSummary.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithSummary.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxWithSummary.Location = New System.Drawing.Point(317, 208)
        Me.CheckBoxWithSummary.Name = "CheckBoxWithSummary"
        Me.CheckBoxWithSummary.Size = New System.Drawing.Size(121, 17)
        Me.CheckBoxWithSummary.TabIndex = 22
        Me.CheckBoxWithSummary.Text = "With Summary"
        Me.CheckBoxWithSummary.UseVisualStyleBackColor = True
        '
        'CheckBoxwithFabric
        '
        Me.CheckBoxwithFabric.AutoSize = True
        Me.CheckBoxwithFabric.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxwithFabric.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxwithFabric.Location = New System.Drawing.Point(205, 208)
        Me.CheckBoxwithFabric.Name = "CheckBoxwithFabric"
        Me.CheckBoxwithFabric.Size = New System.Drawing.Size(100, 17)
        Me.CheckBoxwithFabric.TabIndex = 21
        Me.CheckBoxwithFabric.Text = "With Fabric"
        Me.CheckBoxwithFabric.UseVisualStyleBackColor = True
        '
        'LabelDivision
        '
        Me.LabelDivision.AutoSize = True
        Me.LabelDivision.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDivision.ForeColor = System.Drawing.Color.Navy
        Me.LabelDivision.Location = New System.Drawing.Point(12, 155)
        Me.LabelDivision.Name = "LabelDivision"
        Me.LabelDivision.Size = New System.Drawing.Size(59, 13)
        Me.LabelDivision.TabIndex = 20
        Me.LabelDivision.Text = "Division"
        '
        'TextBoxDivision
        '
        Me.TextBoxDivision.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDivision.Location = New System.Drawing.Point(103, 151)
        Me.TextBoxDivision.Name = "TextBoxDivision"
        Me.TextBoxDivision.Size = New System.Drawing.Size(335, 21)
        Me.TextBoxDivision.TabIndex = 19
        '
        'LabelBuyerGroup
        '
        Me.LabelBuyerGroup.AutoSize = True
        Me.LabelBuyerGroup.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBuyerGroup.ForeColor = System.Drawing.Color.Navy
        Me.LabelBuyerGroup.Location = New System.Drawing.Point(12, 46)
        Me.LabelBuyerGroup.Name = "LabelBuyerGroup"
        Me.LabelBuyerGroup.Size = New System.Drawing.Size(84, 13)
        Me.LabelBuyerGroup.TabIndex = 18
        Me.LabelBuyerGroup.Text = "BuyerGroup"
        '
        'TextBoxBuyerGroup
        '
        Me.TextBoxBuyerGroup.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBuyerGroup.Location = New System.Drawing.Point(103, 43)
        Me.TextBoxBuyerGroup.Name = "TextBoxBuyerGroup"
        Me.TextBoxBuyerGroup.Size = New System.Drawing.Size(335, 21)
        Me.TextBoxBuyerGroup.TabIndex = 1
        '
        'LabelGarment
        '
        Me.LabelGarment.AutoSize = True
        Me.LabelGarment.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGarment.ForeColor = System.Drawing.Color.Navy
        Me.LabelGarment.Location = New System.Drawing.Point(12, 182)
        Me.LabelGarment.Name = "LabelGarment"
        Me.LabelGarment.Size = New System.Drawing.Size(63, 13)
        Me.LabelGarment.TabIndex = 16
        Me.LabelGarment.Text = "Garment"
        '
        'TextBoxGarment
        '
        Me.TextBoxGarment.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxGarment.Location = New System.Drawing.Point(103, 178)
        Me.TextBoxGarment.Name = "TextBoxGarment"
        Me.TextBoxGarment.Size = New System.Drawing.Size(335, 21)
        Me.TextBoxGarment.TabIndex = 5
        '
        'CheckBox
        '
        Me.CheckBox.AutoSize = True
        Me.CheckBox.Location = New System.Drawing.Point(167, 237)
        Me.CheckBox.Name = "CheckBox"
        Me.CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox.TabIndex = 6
        Me.CheckBox.UseVisualStyleBackColor = True
        '
        'btnexit
        '
        Me.btnexit.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnexit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnexit.ForeColor = System.Drawing.Color.Navy
        Me.btnexit.Location = New System.Drawing.Point(306, 270)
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
        Me.Todate.Location = New System.Drawing.Point(350, 233)
        Me.Todate.Name = "Todate"
        Me.Todate.Size = New System.Drawing.Size(88, 20)
        Me.Todate.TabIndex = 8
        '
        'LabelOrderDate
        '
        Me.LabelOrderDate.AutoSize = True
        Me.LabelOrderDate.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOrderDate.ForeColor = System.Drawing.Color.Navy
        Me.LabelOrderDate.Location = New System.Drawing.Point(314, 237)
        Me.LabelOrderDate.Name = "LabelOrderDate"
        Me.LabelOrderDate.Size = New System.Drawing.Size(23, 13)
        Me.LabelOrderDate.TabIndex = 11
        Me.LabelOrderDate.Text = "To"
        '
        'LabelFromDate
        '
        Me.LabelFromDate.AutoSize = True
        Me.LabelFromDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFromDate.ForeColor = System.Drawing.Color.Navy
        Me.LabelFromDate.Location = New System.Drawing.Point(12, 235)
        Me.LabelFromDate.Name = "LabelFromDate"
        Me.LabelFromDate.Size = New System.Drawing.Size(154, 13)
        Me.LabelFromDate.TabIndex = 10
        Me.LabelFromDate.Text = " Factory Delivery Date"
        '
        'LabelStyle
        '
        Me.LabelStyle.AutoSize = True
        Me.LabelStyle.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStyle.ForeColor = System.Drawing.Color.Navy
        Me.LabelStyle.Location = New System.Drawing.Point(12, 127)
        Me.LabelStyle.Name = "LabelStyle"
        Me.LabelStyle.Size = New System.Drawing.Size(40, 13)
        Me.LabelStyle.TabIndex = 9
        Me.LabelStyle.Text = "Style"
        '
        'LabelFactory
        '
        Me.LabelFactory.AutoSize = True
        Me.LabelFactory.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFactory.ForeColor = System.Drawing.Color.Navy
        Me.LabelFactory.Location = New System.Drawing.Point(12, 99)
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
        Me.LabelBuyer.Location = New System.Drawing.Point(12, 71)
        Me.LabelBuyer.Name = "LabelBuyer"
        Me.LabelBuyer.Size = New System.Drawing.Size(45, 13)
        Me.LabelBuyer.TabIndex = 7
        Me.LabelBuyer.Text = "Buyer"
        '
        'btnclear
        '
        Me.btnclear.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnclear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclear.ForeColor = System.Drawing.Color.Navy
        Me.btnclear.Location = New System.Drawing.Point(212, 270)
        Me.btnclear.Name = "btnclear"
        Me.btnclear.Size = New System.Drawing.Size(87, 32)
        Me.btnclear.TabIndex = 10
        Me.btnclear.Text = "Clear"
        Me.btnclear.UseVisualStyleBackColor = False
        '
        'btnview
        '
        Me.btnview.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnview.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnview.ForeColor = System.Drawing.Color.Navy
        Me.btnview.Location = New System.Drawing.Point(121, 270)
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
        Me.Fromdate.Location = New System.Drawing.Point(205, 233)
        Me.Fromdate.Name = "Fromdate"
        Me.Fromdate.Size = New System.Drawing.Size(88, 20)
        Me.Fromdate.TabIndex = 7
        '
        'TxtStyle
        '
        Me.TxtStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtStyle.Location = New System.Drawing.Point(103, 124)
        Me.TxtStyle.Name = "TxtStyle"
        Me.TxtStyle.Size = New System.Drawing.Size(335, 21)
        Me.TxtStyle.TabIndex = 4
        '
        'TxtFactory
        '
        Me.TxtFactory.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFactory.Location = New System.Drawing.Point(103, 97)
        Me.TxtFactory.Name = "TxtFactory"
        Me.TxtFactory.Size = New System.Drawing.Size(335, 21)
        Me.TxtFactory.TabIndex = 3
        '
        'TxtBuyer
        '
        Me.TxtBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBuyer.Location = New System.Drawing.Point(103, 70)
        Me.TxtBuyer.Name = "TxtBuyer"
        Me.TxtBuyer.Size = New System.Drawing.Size(335, 21)
        Me.TxtBuyer.TabIndex = 2
        '
        'FormFactoryOrderSheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(485, 349)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormFactoryOrderSheet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Factory Order Sheet"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TxtStyle As System.Windows.Forms.TextBox
    Friend WithEvents TxtFactory As System.Windows.Forms.TextBox
    Friend WithEvents TxtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents LabelFromDate As System.Windows.Forms.Label
    Friend WithEvents LabelStyle As System.Windows.Forms.Label
    Friend WithEvents LabelFactory As System.Windows.Forms.Label
    Friend WithEvents LabelBuyer As System.Windows.Forms.Label
    Friend WithEvents btnclear As System.Windows.Forms.Button
    Friend WithEvents btnview As System.Windows.Forms.Button
    Friend WithEvents Fromdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents Todate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelOrderDate As System.Windows.Forms.Label
    Friend WithEvents CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LabelBuyerGroup As System.Windows.Forms.Label
    Friend WithEvents TextBoxBuyerGroup As System.Windows.Forms.TextBox
    Friend WithEvents LabelGarment As System.Windows.Forms.Label
    Friend WithEvents TextBoxGarment As System.Windows.Forms.TextBox
    Friend WithEvents LabelDivision As System.Windows.Forms.Label
    Friend WithEvents TextBoxDivision As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxwithFabric As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxWithSummary As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOrderStatus As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
End Class
