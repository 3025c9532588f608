<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTrimPurchaseStatus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormTrimPurchaseStatus))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ComboBoxPODate = New System.Windows.Forms.ComboBox
        Me.TextBoxItemDescription = New System.Windows.Forms.TextBox
        Me.LabelItemDesc = New System.Windows.Forms.Label
        Me.CheckBoxPoDate = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelStyle = New System.Windows.Forms.Label
        Me.TextBoxStyle = New System.Windows.Forms.TextBox
        Me.TextBoxIPONo = New System.Windows.Forms.TextBox
        Me.LabelIpoNo = New System.Windows.Forms.Label
        Me.TextBoxBuyer = New System.Windows.Forms.TextBox
        Me.LabelBuyer = New System.Windows.Forms.Label
        Me.ComboBoxSource = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxCompany = New System.Windows.Forms.TextBox
        Me.LabelCompany = New System.Windows.Forms.Label
        Me.TextBoxPONo = New System.Windows.Forms.TextBox
        Me.LabelPONo = New System.Windows.Forms.Label
        Me.DateTimePickerFromDelDate = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.DateTimePickerToDelDate = New System.Windows.Forms.DateTimePicker
        Me.TextBoxSupplier = New System.Windows.Forms.TextBox
        Me.LabelSupplier = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBoxSelect = New System.Windows.Forms.CheckBox
        Me.GridHeader = New AxFPUSpreadADO.AxfpSpread
        Me.ButtonFilter = New System.Windows.Forms.Button
        Me.ButtonClear = New System.Windows.Forms.Button
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread
        Me.ButtonView = New System.Windows.Forms.Button
        Me.LinkLabelExport = New System.Windows.Forms.LinkLabel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.LabelHeader = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GridHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBoxPODate)
        Me.GroupBox1.Controls.Add(Me.TextBoxItemDescription)
        Me.GroupBox1.Controls.Add(Me.LabelItemDesc)
        Me.GroupBox1.Controls.Add(Me.CheckBoxPoDate)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.LabelStyle)
        Me.GroupBox1.Controls.Add(Me.TextBoxStyle)
        Me.GroupBox1.Controls.Add(Me.TextBoxIPONo)
        Me.GroupBox1.Controls.Add(Me.LabelIpoNo)
        Me.GroupBox1.Controls.Add(Me.TextBoxBuyer)
        Me.GroupBox1.Controls.Add(Me.LabelBuyer)
        Me.GroupBox1.Controls.Add(Me.ComboBoxSource)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBoxCompany)
        Me.GroupBox1.Controls.Add(Me.LabelCompany)
        Me.GroupBox1.Controls.Add(Me.TextBoxPONo)
        Me.GroupBox1.Controls.Add(Me.LabelPONo)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerFromDelDate)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerToDelDate)
        Me.GroupBox1.Controls.Add(Me.TextBoxSupplier)
        Me.GroupBox1.Controls.Add(Me.LabelSupplier)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(353, 209)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'ComboBoxPODate
        '
        Me.ComboBoxPODate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPODate.FormattingEnabled = True
        Me.ComboBoxPODate.Items.AddRange(New Object() {"PO Dt", "PO Del Dt"})
        Me.ComboBoxPODate.Location = New System.Drawing.Point(7, 107)
        Me.ComboBoxPODate.Name = "ComboBoxPODate"
        Me.ComboBoxPODate.Size = New System.Drawing.Size(74, 21)
        Me.ComboBoxPODate.TabIndex = 7
        '
        'TextBoxItemDescription
        '
        Me.TextBoxItemDescription.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxItemDescription.Location = New System.Drawing.Point(98, 183)
        Me.TextBoxItemDescription.Name = "TextBoxItemDescription"
        Me.TextBoxItemDescription.Size = New System.Drawing.Size(251, 20)
        Me.TextBoxItemDescription.TabIndex = 12
        '
        'LabelItemDesc
        '
        Me.LabelItemDesc.AutoSize = True
        Me.LabelItemDesc.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelItemDesc.Location = New System.Drawing.Point(5, 186)
        Me.LabelItemDesc.Name = "LabelItemDesc"
        Me.LabelItemDesc.Size = New System.Drawing.Size(73, 13)
        Me.LabelItemDesc.TabIndex = 97
        Me.LabelItemDesc.Text = "Item Desc"
        '
        'CheckBoxPoDate
        '
        Me.CheckBoxPoDate.AutoSize = True
        Me.CheckBoxPoDate.Location = New System.Drawing.Point(86, 111)
        Me.CheckBoxPoDate.Name = "CheckBoxPoDate"
        Me.CheckBoxPoDate.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxPoDate.TabIndex = 95
        Me.CheckBoxPoDate.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(100, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 94
        Me.Label4.Text = "From"
        '
        'LabelStyle
        '
        Me.LabelStyle.AutoSize = True
        Me.LabelStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelStyle.Location = New System.Drawing.Point(173, 61)
        Me.LabelStyle.Name = "LabelStyle"
        Me.LabelStyle.Size = New System.Drawing.Size(40, 13)
        Me.LabelStyle.TabIndex = 93
        Me.LabelStyle.Text = "Style"
        '
        'TextBoxStyle
        '
        Me.TextBoxStyle.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxStyle.Location = New System.Drawing.Point(215, 58)
        Me.TextBoxStyle.Name = "TextBoxStyle"
        Me.TextBoxStyle.ReadOnly = True
        Me.TextBoxStyle.Size = New System.Drawing.Size(134, 20)
        Me.TextBoxStyle.TabIndex = 5
        '
        'TextBoxIPONo
        '
        Me.TextBoxIPONo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxIPONo.Location = New System.Drawing.Point(98, 58)
        Me.TextBoxIPONo.Name = "TextBoxIPONo"
        Me.TextBoxIPONo.Size = New System.Drawing.Size(75, 20)
        Me.TextBoxIPONo.TabIndex = 4
        '
        'LabelIpoNo
        '
        Me.LabelIpoNo.AutoSize = True
        Me.LabelIpoNo.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIpoNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelIpoNo.Location = New System.Drawing.Point(5, 61)
        Me.LabelIpoNo.Name = "LabelIpoNo"
        Me.LabelIpoNo.Size = New System.Drawing.Size(46, 13)
        Me.LabelIpoNo.TabIndex = 91
        Me.LabelIpoNo.Text = "IpoNo"
        '
        'TextBoxBuyer
        '
        Me.TextBoxBuyer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxBuyer.Location = New System.Drawing.Point(98, 34)
        Me.TextBoxBuyer.Name = "TextBoxBuyer"
        Me.TextBoxBuyer.Size = New System.Drawing.Size(251, 20)
        Me.TextBoxBuyer.TabIndex = 3
        '
        'LabelBuyer
        '
        Me.LabelBuyer.AutoSize = True
        Me.LabelBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBuyer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBuyer.Location = New System.Drawing.Point(5, 37)
        Me.LabelBuyer.Name = "LabelBuyer"
        Me.LabelBuyer.Size = New System.Drawing.Size(45, 13)
        Me.LabelBuyer.TabIndex = 88
        Me.LabelBuyer.Text = "Buyer"
        '
        'ComboBoxSource
        '
        Me.ComboBoxSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSource.FormattingEnabled = True
        Me.ComboBoxSource.Items.AddRange(New Object() {"Local", "Import"})
        Me.ComboBoxSource.Location = New System.Drawing.Point(98, 132)
        Me.ComboBoxSource.Name = "ComboBoxSource"
        Me.ComboBoxSource.Size = New System.Drawing.Size(89, 21)
        Me.ComboBoxSource.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 136)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "Source"
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.BackColor = System.Drawing.Color.White
        Me.TextBoxCompany.Location = New System.Drawing.Point(98, 10)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.Size = New System.Drawing.Size(251, 20)
        Me.TextBoxCompany.TabIndex = 2
        '
        'LabelCompany
        '
        Me.LabelCompany.AutoSize = True
        Me.LabelCompany.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCompany.Location = New System.Drawing.Point(5, 13)
        Me.LabelCompany.Name = "LabelCompany"
        Me.LabelCompany.Size = New System.Drawing.Size(67, 13)
        Me.LabelCompany.TabIndex = 82
        Me.LabelCompany.Text = "Company"
        '
        'TextBoxPONo
        '
        Me.TextBoxPONo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxPONo.Location = New System.Drawing.Point(98, 158)
        Me.TextBoxPONo.Name = "TextBoxPONo"
        Me.TextBoxPONo.Size = New System.Drawing.Size(89, 20)
        Me.TextBoxPONo.TabIndex = 11
        '
        'LabelPONo
        '
        Me.LabelPONo.AutoSize = True
        Me.LabelPONo.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPONo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPONo.Location = New System.Drawing.Point(6, 162)
        Me.LabelPONo.Name = "LabelPONo"
        Me.LabelPONo.Size = New System.Drawing.Size(52, 13)
        Me.LabelPONo.TabIndex = 80
        Me.LabelPONo.Text = "Po. No."
        '
        'DateTimePickerFromDelDate
        '
        Me.DateTimePickerFromDelDate.AllowDrop = True
        Me.DateTimePickerFromDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerFromDelDate.Location = New System.Drawing.Point(147, 107)
        Me.DateTimePickerFromDelDate.Name = "DateTimePickerFromDelDate"
        Me.DateTimePickerFromDelDate.Size = New System.Drawing.Size(83, 20)
        Me.DateTimePickerFromDelDate.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(236, 110)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 13)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = "To"
        '
        'DateTimePickerToDelDate
        '
        Me.DateTimePickerToDelDate.AllowDrop = True
        Me.DateTimePickerToDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerToDelDate.Location = New System.Drawing.Point(265, 107)
        Me.DateTimePickerToDelDate.Name = "DateTimePickerToDelDate"
        Me.DateTimePickerToDelDate.Size = New System.Drawing.Size(84, 20)
        Me.DateTimePickerToDelDate.TabIndex = 9
        '
        'TextBoxSupplier
        '
        Me.TextBoxSupplier.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBoxSupplier.Location = New System.Drawing.Point(98, 83)
        Me.TextBoxSupplier.Name = "TextBoxSupplier"
        Me.TextBoxSupplier.Size = New System.Drawing.Size(251, 20)
        Me.TextBoxSupplier.TabIndex = 6
        '
        'LabelSupplier
        '
        Me.LabelSupplier.AutoSize = True
        Me.LabelSupplier.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSupplier.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelSupplier.Location = New System.Drawing.Point(5, 86)
        Me.LabelSupplier.Name = "LabelSupplier"
        Me.LabelSupplier.Size = New System.Drawing.Size(61, 13)
        Me.LabelSupplier.TabIndex = 70
        Me.LabelSupplier.Text = "Supplier"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBoxSelect)
        Me.Panel1.Controls.Add(Me.GridHeader)
        Me.Panel1.Location = New System.Drawing.Point(451, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(536, 195)
        Me.Panel1.TabIndex = 98
        '
        'CheckBoxSelect
        '
        Me.CheckBoxSelect.AllowDrop = True
        Me.CheckBoxSelect.ForeColor = System.Drawing.Color.Blue
        Me.CheckBoxSelect.Location = New System.Drawing.Point(48, 6)
        Me.CheckBoxSelect.Name = "CheckBoxSelect"
        Me.CheckBoxSelect.Size = New System.Drawing.Size(13, 13)
        Me.CheckBoxSelect.TabIndex = 159
        '
        'GridHeader
        '
        Me.GridHeader.DataSource = Nothing
        Me.GridHeader.Location = New System.Drawing.Point(2, 0)
        Me.GridHeader.Name = "GridHeader"
        Me.GridHeader.OcxState = CType(resources.GetObject("GridHeader.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridHeader.Size = New System.Drawing.Size(532, 194)
        Me.GridHeader.TabIndex = 0
        '
        'ButtonFilter
        '
        Me.ButtonFilter.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFilter.Location = New System.Drawing.Point(363, 53)
        Me.ButtonFilter.Name = "ButtonFilter"
        Me.ButtonFilter.Size = New System.Drawing.Size(76, 28)
        Me.ButtonFilter.TabIndex = 99
        Me.ButtonFilter.Text = "Filter"
        Me.ButtonFilter.UseVisualStyleBackColor = True
        '
        'ButtonClear
        '
        Me.ButtonClear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClear.Location = New System.Drawing.Point(363, 85)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(76, 28)
        Me.ButtonClear.TabIndex = 100
        Me.ButtonClear.Text = "Clear"
        Me.ButtonClear.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClose.Location = New System.Drawing.Point(363, 118)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(76, 28)
        Me.ButtonClose.TabIndex = 101
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GridDetails)
        Me.Panel2.Location = New System.Drawing.Point(5, 237)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(982, 385)
        Me.Panel2.TabIndex = 102
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(0, 0)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(981, 385)
        Me.GridDetails.TabIndex = 0
        '
        'ButtonView
        '
        Me.ButtonView.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonView.Location = New System.Drawing.Point(363, 164)
        Me.ButtonView.Name = "ButtonView"
        Me.ButtonView.Size = New System.Drawing.Size(76, 41)
        Me.ButtonView.TabIndex = 103
        Me.ButtonView.Text = "View Details"
        Me.ButtonView.UseVisualStyleBackColor = True
        '
        'LinkLabelExport
        '
        Me.LinkLabelExport.AutoSize = True
        Me.LinkLabelExport.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelExport.LinkColor = System.Drawing.Color.Yellow
        Me.LinkLabelExport.Location = New System.Drawing.Point(880, 4)
        Me.LinkLabelExport.Name = "LinkLabelExport"
        Me.LinkLabelExport.Size = New System.Drawing.Size(98, 14)
        Me.LinkLabelExport.TabIndex = 104
        Me.LinkLabelExport.TabStop = True
        Me.LinkLabelExport.Text = "Export To File"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.LabelHeader)
        Me.Panel3.Controls.Add(Me.LinkLabelExport)
        Me.Panel3.ForeColor = System.Drawing.Color.White
        Me.Panel3.Location = New System.Drawing.Point(5, 211)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(986, 25)
        Me.Panel3.TabIndex = 151
        '
        'LabelHeader
        '
        Me.LabelHeader.AutoSize = True
        Me.LabelHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeader.ForeColor = System.Drawing.Color.White
        Me.LabelHeader.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelHeader.Location = New System.Drawing.Point(436, 4)
        Me.LabelHeader.Name = "LabelHeader"
        Me.LabelHeader.Size = New System.Drawing.Size(137, 14)
        Me.LabelHeader.TabIndex = 0
        Me.LabelHeader.Text = "Trim Purchase Status"
        '
        'FormTrimPurchaseStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(991, 625)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.ButtonView)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonClear)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonFilter)
        Me.Name = "FormTrimPurchaseStatus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Status"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.GridHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents TextBoxPONo As System.Windows.Forms.TextBox
    Friend WithEvents LabelPONo As System.Windows.Forms.Label
    Friend WithEvents TextBoxSupplier As System.Windows.Forms.TextBox
    Friend WithEvents LabelSupplier As System.Windows.Forms.Label
    Friend WithEvents LabelStyle As System.Windows.Forms.Label
    Friend WithEvents TextBoxStyle As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxIPONo As System.Windows.Forms.TextBox
    Friend WithEvents LabelIpoNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxBuyer As System.Windows.Forms.TextBox
    Friend WithEvents LabelBuyer As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFromDelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents ButtonFilter As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxItemDescription As System.Windows.Forms.TextBox
    Friend WithEvents LabelItemDesc As System.Windows.Forms.Label
    Friend WithEvents CheckBoxPoDate As System.Windows.Forms.CheckBox
    Friend WithEvents GridHeader As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents ButtonView As System.Windows.Forms.Button
    Friend WithEvents CheckBoxSelect As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxPODate As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabelExport As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents LabelHeader As System.Windows.Forms.Label
End Class
