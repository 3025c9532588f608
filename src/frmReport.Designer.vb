Partial Class frmReport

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

    Friend WithEvents RTB1 As System.Windows.Forms.RichTextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents cmbExport As System.Windows.Forms.ComboBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents tbSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents btnZoomm As System.Windows.Forms.Button
    Friend WithEvents btnzoomp As System.Windows.Forms.Button
    Friend WithEvents btnFull As System.Windows.Forms.Button
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnltop As System.Windows.Forms.Panel
    Friend WithEvents btnCLose As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkSpecial As System.Windows.Forms.CheckBox
    Friend WithEvents rbattas As System.Windows.Forms.RadioButton
    Friend WithEvents rbatt As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_mtf As System.Windows.Forms.Button
    Friend WithEvents btn_cp As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblnoc As System.Windows.Forms.Label
    Friend WithEvents tbnoc As System.Windows.Forms.TextBox
    Friend WithEvents chkExpExcel As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReport))
        Me.RTB1 = New System.Windows.Forms.RichTextBox
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.cmbExport = New System.Windows.Forms.ComboBox
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.tbnoc = New System.Windows.Forms.TextBox
        Me.lblnoc = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btn_cp = New System.Windows.Forms.Button
        Me.Btn_mtf = New System.Windows.Forms.Button
        Me.rbattas = New System.Windows.Forms.RadioButton
        Me.rbatt = New System.Windows.Forms.RadioButton
        Me.btnCLose = New System.Windows.Forms.Button
        Me.btnFull = New System.Windows.Forms.Button
        Me.btnzoomp = New System.Windows.Forms.Button
        Me.btnZoomm = New System.Windows.Forms.Button
        Me.btnEmail = New System.Windows.Forms.Button
        Me.tbSearch = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnltop = New System.Windows.Forms.Panel
        Me.ChkSpecial = New System.Windows.Forms.CheckBox
        Me.lblHeader = New System.Windows.Forms.Label
        Me.chkExpExcel = New System.Windows.Forms.CheckBox
        Me.pnlBottom.SuspendLayout()
        Me.pnltop.SuspendLayout()
        Me.SuspendLayout()
        '
        'RTB1
        '
        Me.RTB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RTB1.Location = New System.Drawing.Point(0, 32)
        Me.RTB1.Name = "RTB1"
        Me.RTB1.ReadOnly = True
        Me.RTB1.Size = New System.Drawing.Size(728, 333)
        Me.RTB1.TabIndex = 10
        Me.RTB1.Text = ""
        Me.RTB1.WordWrap = False
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(224, Byte), CType(192, Byte))
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.ForeColor = System.Drawing.Color.Indigo
        Me.btnExport.Location = New System.Drawing.Point(434, 11)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(48, 22)
        Me.btnExport.TabIndex = 13
        Me.btnExport.Text = "Export"
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.Bisque
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Indigo
        Me.btnPrint.Location = New System.Drawing.Point(384, 12)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(39, 19)
        Me.btnPrint.TabIndex = 12
        Me.btnPrint.Text = "Print"
        '
        'cmbExport
        '
        Me.cmbExport.BackColor = System.Drawing.SystemColors.Info
        Me.cmbExport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExport.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExport.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbExport.Items.AddRange(New Object() {"Microsoft Excel", "Word Document"})
        Me.cmbExport.Location = New System.Drawing.Point(486, 10)
        Me.cmbExport.Name = "cmbExport"
        Me.cmbExport.Size = New System.Drawing.Size(120, 21)
        Me.cmbExport.TabIndex = 14
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.tbnoc)
        Me.pnlBottom.Controls.Add(Me.lblnoc)
        Me.pnlBottom.Controls.Add(Me.Label2)
        Me.pnlBottom.Controls.Add(Me.btn_cp)
        Me.pnlBottom.Controls.Add(Me.Btn_mtf)
        Me.pnlBottom.Controls.Add(Me.rbattas)
        Me.pnlBottom.Controls.Add(Me.rbatt)
        Me.pnlBottom.Controls.Add(Me.btnCLose)
        Me.pnlBottom.Controls.Add(Me.btnFull)
        Me.pnlBottom.Controls.Add(Me.btnzoomp)
        Me.pnlBottom.Controls.Add(Me.btnZoomm)
        Me.pnlBottom.Controls.Add(Me.btnEmail)
        Me.pnlBottom.Controls.Add(Me.tbSearch)
        Me.pnlBottom.Controls.Add(Me.btnSearch)
        Me.pnlBottom.Controls.Add(Me.btnExport)
        Me.pnlBottom.Controls.Add(Me.cmbExport)
        Me.pnlBottom.Controls.Add(Me.btnPrint)
        Me.pnlBottom.Controls.Add(Me.Label1)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(0, Byte), CType(0, Byte))
        Me.pnlBottom.Location = New System.Drawing.Point(0, 365)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(728, 64)
        Me.pnlBottom.TabIndex = 15
        '
        'tbnoc
        '
        Me.tbnoc.Location = New System.Drawing.Point(87, 40)
        Me.tbnoc.MaxLength = 3
        Me.tbnoc.Name = "tbnoc"
        Me.tbnoc.Size = New System.Drawing.Size(46, 20)
        Me.tbnoc.TabIndex = 30
        Me.tbnoc.Text = "1"
        '
        'lblnoc
        '
        Me.lblnoc.BackColor = System.Drawing.Color.Bisque
        Me.lblnoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnoc.ForeColor = System.Drawing.Color.Indigo
        Me.lblnoc.Location = New System.Drawing.Point(4, 40)
        Me.lblnoc.Name = "lblnoc"
        Me.lblnoc.Size = New System.Drawing.Size(78, 17)
        Me.lblnoc.TabIndex = 29
        Me.lblnoc.Text = "No.of.Copies"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(377, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(273, 24)
        Me.Label2.TabIndex = 28
        '
        'btn_cp
        '
        Me.btn_cp.BackColor = System.Drawing.Color.Bisque
        Me.btn_cp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_cp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_cp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cp.ForeColor = System.Drawing.Color.Indigo
        Me.btn_cp.Location = New System.Drawing.Point(252, 40)
        Me.btn_cp.Name = "btn_cp"
        Me.btn_cp.Size = New System.Drawing.Size(102, 19)
        Me.btn_cp.TabIndex = 27
        Me.btn_cp.Text = "Change Path"
        '
        'Btn_mtf
        '
        Me.Btn_mtf.BackColor = System.Drawing.Color.Bisque
        Me.Btn_mtf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btn_mtf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_mtf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_mtf.ForeColor = System.Drawing.Color.Indigo
        Me.Btn_mtf.Location = New System.Drawing.Point(184, 40)
        Me.Btn_mtf.Name = "Btn_mtf"
        Me.Btn_mtf.Size = New System.Drawing.Size(64, 19)
        Me.Btn_mtf.TabIndex = 26
        Me.Btn_mtf.Text = "Moveto"
        '
        'rbattas
        '
        Me.rbattas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbattas.ForeColor = System.Drawing.Color.Brown
        Me.rbattas.Location = New System.Drawing.Point(255, 15)
        Me.rbattas.Name = "rbattas"
        Me.rbattas.Size = New System.Drawing.Size(72, 14)
        Me.rbattas.TabIndex = 25
        Me.rbattas.Text = "AttachAs"
        '
        'rbatt
        '
        Me.rbatt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbatt.ForeColor = System.Drawing.Color.Brown
        Me.rbatt.Location = New System.Drawing.Point(184, 15)
        Me.rbatt.Name = "rbatt"
        Me.rbatt.Size = New System.Drawing.Size(63, 16)
        Me.rbatt.TabIndex = 24
        Me.rbatt.Text = "Attach"
        '
        'btnCLose
        '
        Me.btnCLose.BackColor = System.Drawing.Color.Bisque
        Me.btnCLose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCLose.ForeColor = System.Drawing.Color.Indigo
        Me.btnCLose.Location = New System.Drawing.Point(610, 13)
        Me.btnCLose.Name = "btnCLose"
        Me.btnCLose.Size = New System.Drawing.Size(43, 18)
        Me.btnCLose.TabIndex = 22
        Me.btnCLose.Text = "Close"
        '
        'btnFull
        '
        Me.btnFull.BackColor = System.Drawing.Color.Transparent
        Me.btnFull.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.btnFull.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnFull.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFull.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFull.ForeColor = System.Drawing.Color.Transparent
        Me.btnFull.Image = CType(resources.GetObject("btnFull.Image"), System.Drawing.Image)
        Me.btnFull.Location = New System.Drawing.Point(709, 0)
        Me.btnFull.Name = "btnFull"
        Me.btnFull.Size = New System.Drawing.Size(19, 64)
        Me.btnFull.TabIndex = 20
        '
        'btnzoomp
        '
        Me.btnzoomp.BackColor = System.Drawing.Color.Linen
        Me.btnzoomp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnzoomp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnzoomp.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnzoomp.ForeColor = System.Drawing.Color.Indigo
        Me.btnzoomp.Location = New System.Drawing.Point(668, 22)
        Me.btnzoomp.Name = "btnzoomp"
        Me.btnzoomp.Size = New System.Drawing.Size(18, 16)
        Me.btnzoomp.TabIndex = 19
        Me.btnzoomp.Text = "+"
        '
        'btnZoomm
        '
        Me.btnZoomm.BackColor = System.Drawing.Color.Linen
        Me.btnZoomm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZoomm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZoomm.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZoomm.ForeColor = System.Drawing.Color.Indigo
        Me.btnZoomm.Location = New System.Drawing.Point(684, 22)
        Me.btnZoomm.Name = "btnZoomm"
        Me.btnZoomm.Size = New System.Drawing.Size(18, 16)
        Me.btnZoomm.TabIndex = 18
        Me.btnZoomm.Text = "-"
        '
        'btnEmail
        '
        Me.btnEmail.BackColor = System.Drawing.Color.Bisque
        Me.btnEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmail.ForeColor = System.Drawing.Color.Indigo
        Me.btnEmail.Location = New System.Drawing.Point(336, 12)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(48, 19)
        Me.btnEmail.TabIndex = 17
        Me.btnEmail.Text = "E-Mail"
        '
        'tbSearch
        '
        Me.tbSearch.Location = New System.Drawing.Point(81, 12)
        Me.tbSearch.Name = "tbSearch"
        Me.tbSearch.Size = New System.Drawing.Size(92, 20)
        Me.tbSearch.TabIndex = 16
        Me.tbSearch.Text = ""
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.Bisque
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.Indigo
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.Location = New System.Drawing.Point(3, 8)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(72, 24)
        Me.btnSearch.TabIndex = 15
        Me.btnSearch.Text = "    &Search "
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Indigo
        Me.Label1.Location = New System.Drawing.Point(666, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 15)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "ZOOM"
        '
        'pnltop
        '
        Me.pnltop.Controls.Add(Me.chkExpExcel)
        Me.pnltop.Controls.Add(Me.ChkSpecial)
        Me.pnltop.Controls.Add(Me.lblHeader)
        Me.pnltop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnltop.Location = New System.Drawing.Point(0, 0)
        Me.pnltop.Name = "pnltop"
        Me.pnltop.Size = New System.Drawing.Size(728, 32)
        Me.pnltop.TabIndex = 16
        '
        'ChkSpecial
        '
        Me.ChkSpecial.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkSpecial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSpecial.ForeColor = System.Drawing.Color.Purple
        Me.ChkSpecial.Location = New System.Drawing.Point(552, 8)
        Me.ChkSpecial.Name = "ChkSpecial"
        Me.ChkSpecial.Size = New System.Drawing.Size(168, 24)
        Me.ChkSpecial.TabIndex = 1
        Me.ChkSpecial.Text = "Allow Special Charecters"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Navy
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(728, 32)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Report"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkExpExcel
        '
        Me.chkExpExcel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkExpExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExpExcel.ForeColor = System.Drawing.Color.Purple
        Me.chkExpExcel.Location = New System.Drawing.Point(436, 7)
        Me.chkExpExcel.Name = "chkExpExcel"
        Me.chkExpExcel.Size = New System.Drawing.Size(112, 24)
        Me.chkExpExcel.TabIndex = 2
        Me.chkExpExcel.Text = "Export to Excel"
        '
        'frmReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(728, 429)
        Me.Controls.Add(Me.RTB1)
        Me.Controls.Add(Me.pnltop)
        Me.Controls.Add(Me.pnlBottom)
        Me.KeyPreview = True
        Me.Name = "frmReport"
        Me.Text = "Report"
        Me.pnlBottom.ResumeLayout(False)
        Me.pnltop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
