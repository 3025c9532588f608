Partial Class frmUserRights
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

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmnu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuvisible As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEnable As System.Windows.Forms.MenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tv1 As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbDept As System.Windows.Forms.TextBox
    Friend WithEvents tbDesig As System.Windows.Forms.TextBox
    Friend WithEvents tbUserLevel As System.Windows.Forms.TextBox
    Friend WithEvents tbuserCode As System.Windows.Forms.TextBox
    Friend WithEvents tbUserName As System.Windows.Forms.TextBox
    Friend WithEvents cbPrint As System.Windows.Forms.CheckBox
    Friend WithEvents cbSearch As System.Windows.Forms.CheckBox
    Friend WithEvents cbDelete As System.Windows.Forms.CheckBox
    Friend WithEvents cbEdit As System.Windows.Forms.CheckBox
    Friend WithEvents cbSave As System.Windows.Forms.CheckBox
    Friend WithEvents cbNew As System.Windows.Forms.CheckBox
    Friend WithEvents cbSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents cbVisAll As System.Windows.Forms.CheckBox
    Friend WithEvents cbEnbALl As System.Windows.Forms.CheckBox
    Friend WithEvents gbPrev As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents BtnRepeat As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserRights))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmnu1 = New System.Windows.Forms.ContextMenu
        Me.mnuvisible = New System.Windows.Forms.MenuItem
        Me.mnuEnable = New System.Windows.Forms.MenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.BtnRepeat = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.tv1 = New System.Windows.Forms.TreeView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cbVisAll = New System.Windows.Forms.CheckBox
        Me.cbEnbALl = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbSearch = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnGo = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbDept = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbDesig = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbUserLevel = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbuserCode = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbUserName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbPrev = New System.Windows.Forms.GroupBox
        Me.cbSelectAll = New System.Windows.Forms.CheckBox
        Me.cbPrint = New System.Windows.Forms.CheckBox
        Me.cbSearch = New System.Windows.Forms.CheckBox
        Me.cbDelete = New System.Windows.Forms.CheckBox
        Me.cbEdit = New System.Windows.Forms.CheckBox
        Me.cbSave = New System.Windows.Forms.CheckBox
        Me.cbNew = New System.Windows.Forms.CheckBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbPrev.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        '
        'cmnu1
        '
        Me.cmnu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuvisible, Me.mnuEnable})
        '
        'mnuvisible
        '
        Me.mnuvisible.Index = 0
        Me.mnuvisible.Text = "Visible"
        '
        'mnuEnable
        '
        Me.mnuEnable.Index = 1
        Me.mnuEnable.Text = "Enable"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(545, 399)
        Me.Panel2.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.BtnRepeat)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.tv1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.tbSearch)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.btnGo)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.gbPrev)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Location = New System.Drawing.Point(0, -7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(550, 408)
        Me.Panel1.TabIndex = 19
        '
        'BtnRepeat
        '
        Me.BtnRepeat.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.BtnRepeat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRepeat.ForeColor = System.Drawing.Color.White
        Me.BtnRepeat.Location = New System.Drawing.Point(400, 24)
        Me.BtnRepeat.Name = "BtnRepeat"
        Me.BtnRepeat.Size = New System.Drawing.Size(128, 24)
        Me.BtnRepeat.TabIndex = 20
        Me.BtnRepeat.Text = "Repeat UserRights"
        Me.BtnRepeat.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(320, 24)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(64, 24)
        Me.btnExit.TabIndex = 19
        Me.btnExit.Text = "Close"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'tv1
        '
        Me.tv1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tv1.CheckBoxes = True
        Me.tv1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tv1.ImageIndex = 0
        Me.tv1.ImageList = Me.ImageList1
        Me.tv1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tv1.Location = New System.Drawing.Point(8, 88)
        Me.tv1.Name = "tv1"
        Me.tv1.SelectedImageIndex = 0
        Me.tv1.Size = New System.Drawing.Size(232, 304)
        Me.tv1.TabIndex = 14
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbVisAll)
        Me.GroupBox2.Controls.Add(Me.cbEnbALl)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(232, 40)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        '
        'cbVisAll
        '
        Me.cbVisAll.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbVisAll.Location = New System.Drawing.Point(121, 16)
        Me.cbVisAll.Name = "cbVisAll"
        Me.cbVisAll.Size = New System.Drawing.Size(104, 16)
        Me.cbVisAll.TabIndex = 13
        Me.cbVisAll.Text = "Make All Visible"
        '
        'cbEnbALl
        '
        Me.cbEnbALl.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbEnbALl.Location = New System.Drawing.Point(16, 16)
        Me.cbEnbALl.Name = "cbEnbALl"
        Me.cbEnbALl.Size = New System.Drawing.Size(112, 16)
        Me.cbEnbALl.TabIndex = 12
        Me.cbEnbALl.Text = "Make  All Enable"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Menu List"
        '
        'tbSearch
        '
        Me.tbSearch.Location = New System.Drawing.Point(56, 64)
        Me.tbSearch.Name = "tbSearch"
        Me.tbSearch.Size = New System.Drawing.Size(136, 20)
        Me.tbSearch.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 16)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Search"
        '
        'btnGo
        '
        Me.btnGo.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGo.ForeColor = System.Drawing.Color.White
        Me.btnGo.Location = New System.Drawing.Point(198, 63)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(40, 20)
        Me.btnGo.TabIndex = 17
        Me.btnGo.Text = "Go"
        Me.btnGo.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbDept)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.tbDesig)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.tbUserLevel)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.tbuserCode)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.tbUserName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Location = New System.Drawing.Point(248, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 168)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "User Details"
        '
        'tbDept
        '
        Me.tbDept.Location = New System.Drawing.Point(104, 80)
        Me.tbDept.Name = "tbDept"
        Me.tbDept.Size = New System.Drawing.Size(168, 21)
        Me.tbDept.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(16, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Department"
        '
        'tbDesig
        '
        Me.tbDesig.Location = New System.Drawing.Point(104, 104)
        Me.tbDesig.Name = "tbDesig"
        Me.tbDesig.Size = New System.Drawing.Size(168, 21)
        Me.tbDesig.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(16, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Designation"
        '
        'tbUserLevel
        '
        Me.tbUserLevel.Location = New System.Drawing.Point(104, 128)
        Me.tbUserLevel.Name = "tbUserLevel"
        Me.tbUserLevel.Size = New System.Drawing.Size(168, 21)
        Me.tbUserLevel.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(16, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "User Level"
        '
        'tbuserCode
        '
        Me.tbuserCode.Location = New System.Drawing.Point(104, 32)
        Me.tbuserCode.Name = "tbuserCode"
        Me.tbuserCode.Size = New System.Drawing.Size(128, 21)
        Me.tbuserCode.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(16, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "User Code"
        '
        'tbUserName
        '
        Me.tbUserName.Location = New System.Drawing.Point(104, 56)
        Me.tbUserName.Name = "tbUserName"
        Me.tbUserName.Size = New System.Drawing.Size(168, 21)
        Me.tbUserName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(16, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "User Name"
        '
        'gbPrev
        '
        Me.gbPrev.Controls.Add(Me.cbSelectAll)
        Me.gbPrev.Controls.Add(Me.cbPrint)
        Me.gbPrev.Controls.Add(Me.cbSearch)
        Me.gbPrev.Controls.Add(Me.cbDelete)
        Me.gbPrev.Controls.Add(Me.cbEdit)
        Me.gbPrev.Controls.Add(Me.cbSave)
        Me.gbPrev.Controls.Add(Me.cbNew)
        Me.gbPrev.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbPrev.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbPrev.Location = New System.Drawing.Point(246, 240)
        Me.gbPrev.Name = "gbPrev"
        Me.gbPrev.Size = New System.Drawing.Size(282, 152)
        Me.gbPrev.TabIndex = 10
        Me.gbPrev.TabStop = False
        Me.gbPrev.Text = "Previlages"
        '
        'cbSelectAll
        '
        Me.cbSelectAll.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSelectAll.Location = New System.Drawing.Point(16, 128)
        Me.cbSelectAll.Name = "cbSelectAll"
        Me.cbSelectAll.Size = New System.Drawing.Size(96, 16)
        Me.cbSelectAll.TabIndex = 11
        Me.cbSelectAll.Text = "Select All"
        '
        'cbPrint
        '
        Me.cbPrint.Location = New System.Drawing.Point(16, 96)
        Me.cbPrint.Name = "cbPrint"
        Me.cbPrint.Size = New System.Drawing.Size(96, 16)
        Me.cbPrint.TabIndex = 10
        Me.cbPrint.Text = "Print"
        '
        'cbSearch
        '
        Me.cbSearch.Location = New System.Drawing.Point(16, 64)
        Me.cbSearch.Name = "cbSearch"
        Me.cbSearch.Size = New System.Drawing.Size(96, 16)
        Me.cbSearch.TabIndex = 8
        Me.cbSearch.Text = "Search"
        '
        'cbDelete
        '
        Me.cbDelete.Location = New System.Drawing.Point(16, 80)
        Me.cbDelete.Name = "cbDelete"
        Me.cbDelete.Size = New System.Drawing.Size(96, 16)
        Me.cbDelete.TabIndex = 9
        Me.cbDelete.Text = "Delete"
        '
        'cbEdit
        '
        Me.cbEdit.Location = New System.Drawing.Point(16, 48)
        Me.cbEdit.Name = "cbEdit"
        Me.cbEdit.Size = New System.Drawing.Size(96, 16)
        Me.cbEdit.TabIndex = 7
        Me.cbEdit.Text = "Edit"
        '
        'cbSave
        '
        Me.cbSave.Location = New System.Drawing.Point(16, 32)
        Me.cbSave.Name = "cbSave"
        Me.cbSave.Size = New System.Drawing.Size(96, 16)
        Me.cbSave.TabIndex = 6
        Me.cbSave.Text = "Save"
        '
        'cbNew
        '
        Me.cbNew.Location = New System.Drawing.Point(16, 16)
        Me.cbNew.Name = "cbNew"
        Me.cbNew.Size = New System.Drawing.Size(56, 16)
        Me.cbNew.TabIndex = 5
        Me.cbNew.Text = "New"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(248, 24)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(64, 24)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'frmUserRights
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.ClientSize = New System.Drawing.Size(545, 399)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmUserRights"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Rights"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbPrev.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
