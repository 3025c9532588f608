<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMailHelp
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
    Friend WithEvents CmbColChk As System.Windows.Forms.ComboBox
    Friend WithEvents lstView As System.Windows.Forms.ListView
    Friend WithEvents btnDock As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSrch As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OptContaining As System.Windows.Forms.RadioButton
    Friend WithEvents OptExactWith As System.Windows.Forms.RadioButton
    Friend WithEvents OptStartsWith As System.Windows.Forms.RadioButton
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents CmbColumns As System.Windows.Forms.ComboBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents HeaderPnl As System.Windows.Forms.Panel
    Friend WithEvents lblReturn As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmbColChk = New System.Windows.Forms.ComboBox
        Me.lstView = New System.Windows.Forms.ListView
        Me.HeaderPnl = New System.Windows.Forms.Panel
        Me.btnDock = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSrch = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.OptContaining = New System.Windows.Forms.RadioButton
        Me.OptExactWith = New System.Windows.Forms.RadioButton
        Me.OptStartsWith = New System.Windows.Forms.RadioButton
        Me.btnGo = New System.Windows.Forms.Button
        Me.CmbColumns = New System.Windows.Forms.ComboBox
        Me.lblHeader = New System.Windows.Forms.Label
        Me.lblReturn = New System.Windows.Forms.Label
        Me.HeaderPnl.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmbColChk
        '
        Me.CmbColChk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbColChk.Location = New System.Drawing.Point(168, 232)
        Me.CmbColChk.Name = "CmbColChk"
        Me.CmbColChk.Size = New System.Drawing.Size(136, 21)
        Me.CmbColChk.TabIndex = 2
        Me.CmbColChk.Visible = False
        '
        'lstView
        '
        Me.lstView.AllowColumnReorder = True
        Me.lstView.AllowDrop = True
        Me.lstView.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lstView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lstView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstView.FullRowSelect = True
        Me.lstView.GridLines = True
        Me.lstView.HideSelection = False
        Me.lstView.HoverSelection = True
        Me.lstView.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lstView.Location = New System.Drawing.Point(8, 128)
        Me.lstView.MultiSelect = False
        Me.lstView.Name = "lstView"
        Me.lstView.Size = New System.Drawing.Size(520, 214)
        Me.lstView.TabIndex = 81
        '
        'HeaderPnl
        '
        Me.HeaderPnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.HeaderPnl.Controls.Add(Me.btnDock)
        Me.HeaderPnl.Controls.Add(Me.btnRefresh)
        Me.HeaderPnl.Controls.Add(Me.Label1)
        Me.HeaderPnl.Controls.Add(Me.txtSrch)
        Me.HeaderPnl.Controls.Add(Me.Label3)
        Me.HeaderPnl.Controls.Add(Me.GroupBox1)
        Me.HeaderPnl.Controls.Add(Me.btnGo)
        Me.HeaderPnl.Controls.Add(Me.CmbColumns)
        Me.HeaderPnl.Controls.Add(Me.lblHeader)
        Me.HeaderPnl.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPnl.Name = "HeaderPnl"
        Me.HeaderPnl.Size = New System.Drawing.Size(528, 128)
        Me.HeaderPnl.TabIndex = 86
        '
        'btnDock
        '
        Me.btnDock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDock.Location = New System.Drawing.Point(419, 78)
        Me.btnDock.Name = "btnDock"
        Me.btnDock.Size = New System.Drawing.Size(96, 40)
        Me.btnDock.TabIndex = 94
        Me.btnDock.Text = "Full Screen"
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(450, 50)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(65, 23)
        Me.btnRefresh.TabIndex = 93
        Me.btnRefresh.Text = "Refresh"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Search By"
        '
        'txtSrch
        '
        Me.txtSrch.Location = New System.Drawing.Point(267, 51)
        Me.txtSrch.Name = "txtSrch"
        Me.txtSrch.Size = New System.Drawing.Size(144, 21)
        Me.txtSrch.TabIndex = 91
        Me.txtSrch.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 16)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "Search Type"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OptContaining)
        Me.GroupBox1.Controls.Add(Me.OptExactWith)
        Me.GroupBox1.Controls.Add(Me.OptStartsWith)
        Me.GroupBox1.Location = New System.Drawing.Point(109, 73)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(302, 49)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        '
        'OptContaining
        '
        Me.OptContaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptContaining.Location = New System.Drawing.Point(205, 14)
        Me.OptContaining.Name = "OptContaining"
        Me.OptContaining.Size = New System.Drawing.Size(81, 24)
        Me.OptContaining.TabIndex = 62
        Me.OptContaining.Text = "Containing"
        '
        'OptExactWith
        '
        Me.OptExactWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptExactWith.Location = New System.Drawing.Point(109, 14)
        Me.OptExactWith.Name = "OptExactWith"
        Me.OptExactWith.Size = New System.Drawing.Size(80, 24)
        Me.OptExactWith.TabIndex = 61
        Me.OptExactWith.Tag = "Containing"
        Me.OptExactWith.Text = "Exact With"
        '
        'OptStartsWith
        '
        Me.OptStartsWith.Checked = True
        Me.OptStartsWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptStartsWith.Location = New System.Drawing.Point(16, 14)
        Me.OptStartsWith.Name = "OptStartsWith"
        Me.OptStartsWith.Size = New System.Drawing.Size(80, 24)
        Me.OptStartsWith.TabIndex = 60
        Me.OptStartsWith.TabStop = True
        Me.OptStartsWith.Text = "Start With"
        '
        'btnGo
        '
        Me.btnGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGo.Location = New System.Drawing.Point(414, 50)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(32, 23)
        Me.btnGo.TabIndex = 88
        Me.btnGo.Text = "Go"
        '
        'CmbColumns
        '
        Me.CmbColumns.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbColumns.Items.AddRange(New Object() {"FirstName", "EmailId", "Company"})
        Me.CmbColumns.Location = New System.Drawing.Point(111, 52)
        Me.CmbColumns.Name = "CmbColumns"
        Me.CmbColumns.Size = New System.Drawing.Size(148, 21)
        Me.CmbColumns.TabIndex = 87
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Green
        Me.lblHeader.Location = New System.Drawing.Point(0, 8)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(520, 32)
        Me.lblHeader.TabIndex = 86
        Me.lblHeader.Text = "Address Book"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReturn
        '
        Me.lblReturn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblReturn.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturn.ForeColor = System.Drawing.Color.Navy
        Me.lblReturn.Location = New System.Drawing.Point(0, 349)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Size = New System.Drawing.Size(528, 23)
        Me.lblReturn.TabIndex = 87
        Me.lblReturn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMailHelp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(538, 378)
        Me.Controls.Add(Me.lblReturn)
        Me.Controls.Add(Me.lstView)
        Me.Controls.Add(Me.CmbColChk)
        Me.Controls.Add(Me.HeaderPnl)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmMailHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Address Book"
        Me.HeaderPnl.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
