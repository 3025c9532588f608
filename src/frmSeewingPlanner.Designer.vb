Option Strict Off
Option Explicit On

Partial Class frmSeewingPlanner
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grd1 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents txtwqty As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtreqdays As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtGarDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblgarment As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtendDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtstartdt As System.Windows.Forms.TextBox
    Friend WithEvents axdates As AxFPSpreadADO.AxfpSpread
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents tbGarshed As System.Windows.Forms.TextBox
    Friend WithEvents dtpcurr As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnprev As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnCanceld As System.Windows.Forms.Button
    Friend WithEvents btnMag As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents BTNCHECKAVBL As System.Windows.Forms.Button
    Friend WithEvents tbpcmc As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbAlloted As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbplannedmc As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSeewingPlanner))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnMag = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnprev = New System.Windows.Forms.Button
        Me.tbGarshed = New System.Windows.Forms.TextBox
        Me.btncancel = New System.Windows.Forms.Button
        Me.dtpcurr = New System.Windows.Forms.DateTimePicker
        Me.axdates = New AxFPSpreadADO.AxfpSpread
        Me.grd1 = New AxFPSpreadADO.AxfpSpread
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbplannedmc = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbAlloted = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbpcmc = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtendDt = New System.Windows.Forms.DateTimePicker
        Me.txtstartdt = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtreqdays = New System.Windows.Forms.TextBox
        Me.BTNCHECKAVBL = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.lblgarment = New System.Windows.Forms.Label
        Me.txtGarDesc = New System.Windows.Forms.TextBox
        Me.txtwqty = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnCanceld = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.axdates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.ForeColor = System.Drawing.Color.Linen
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 584)
        Me.Panel1.TabIndex = 142
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.AntiqueWhite
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.btnMag)
        Me.GroupBox1.Controls.Add(Me.btnNext)
        Me.GroupBox1.Controls.Add(Me.btnprev)
        Me.GroupBox1.Controls.Add(Me.tbGarshed)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.dtpcurr)
        Me.GroupBox1.Controls.Add(Me.axdates)
        Me.GroupBox1.Controls.Add(Me.grd1)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtStyle)
        Me.GroupBox1.Controls.Add(Me.lblgarment)
        Me.GroupBox1.Controls.Add(Me.txtGarDesc)
        Me.GroupBox1.Controls.Add(Me.txtwqty)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btnExport)
        Me.GroupBox1.Controls.Add(Me.btnCanceld)
        Me.GroupBox1.Controls.Add(Me.btnOK)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(792, 565)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(45, 304)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 17)
        Me.Label10.TabIndex = 155
        Me.Label10.Text = "Garment / Style"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(10, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(195, 17)
        Me.Label7.TabIndex = 154
        Me.Label7.Text = "AVAILABLE UNITS AND LINES"
        '
        'btnMag
        '
        Me.btnMag.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnMag.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.btnMag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMag.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnMag.Location = New System.Drawing.Point(14, 330)
        Me.btnMag.Name = "btnMag"
        Me.btnMag.Size = New System.Drawing.Size(21, 19)
        Me.btnMag.TabIndex = 153
        Me.btnMag.Text = "M"
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Silver
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnNext.Location = New System.Drawing.Point(651, 304)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(28, 18)
        Me.btnNext.TabIndex = 150
        Me.btnNext.Text = ">>"
        '
        'btnprev
        '
        Me.btnprev.BackColor = System.Drawing.Color.Silver
        Me.btnprev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnprev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnprev.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnprev.Location = New System.Drawing.Point(622, 304)
        Me.btnprev.Name = "btnprev"
        Me.btnprev.Size = New System.Drawing.Size(28, 18)
        Me.btnprev.TabIndex = 149
        Me.btnprev.Text = "<<"
        '
        'tbGarshed
        '
        Me.tbGarshed.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tbGarshed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGarshed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGarshed.Location = New System.Drawing.Point(162, 299)
        Me.tbGarshed.Multiline = True
        Me.tbGarshed.Name = "tbGarshed"
        Me.tbGarshed.ReadOnly = True
        Me.tbGarshed.Size = New System.Drawing.Size(386, 24)
        Me.tbGarshed.TabIndex = 148
        Me.tbGarshed.Text = ""
        '
        'btncancel
        '
        Me.btncancel.BackColor = System.Drawing.Color.Silver
        Me.btncancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btncancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btncancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncancel.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btncancel.Location = New System.Drawing.Point(565, 302)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(54, 20)
        Me.btncancel.TabIndex = 147
        Me.btncancel.Text = "Reset"
        '
        'dtpcurr
        '
        Me.dtpcurr.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpcurr.CustomFormat = "MMM - yyyy"
        Me.dtpcurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpcurr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpcurr.Location = New System.Drawing.Point(681, 303)
        Me.dtpcurr.Name = "dtpcurr"
        Me.dtpcurr.Size = New System.Drawing.Size(88, 20)
        Me.dtpcurr.TabIndex = 146
        '
        'axdates
        '
        Me.axdates.ContainingControl = Me
        Me.axdates.DataSource = Nothing
        Me.axdates.Location = New System.Drawing.Point(12, 328)
        Me.axdates.Name = "axdates"
        Me.axdates.OcxState = CType(resources.GetObject("axdates.OcxState"), System.Windows.Forms.AxHost.State)
        Me.axdates.Size = New System.Drawing.Size(768, 214)
        Me.axdates.TabIndex = 144
        '
        'grd1
        '
        Me.grd1.ContainingControl = Me
        Me.grd1.DataSource = Nothing
        Me.grd1.Location = New System.Drawing.Point(6, 31)
        Me.grd1.Name = "grd1"
        Me.grd1.OcxState = CType(resources.GetObject("grd1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grd1.Size = New System.Drawing.Size(549, 263)
        Me.grd1.TabIndex = 17
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.SeaShell
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.tbplannedmc)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.tbAlloted)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.tbpcmc)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtendDt)
        Me.GroupBox2.Controls.Add(Me.txtstartdt)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtreqdays)
        Me.GroupBox2.Controls.Add(Me.BTNCHECKAVBL)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox2.Location = New System.Drawing.Point(558, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(221, 197)
        Me.GroupBox2.TabIndex = 143
        Me.GroupBox2.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(20, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 16)
        Me.Label11.TabIndex = 159
        Me.Label11.Text = "Planned MC"
        '
        'tbplannedmc
        '
        Me.tbplannedmc.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tbplannedmc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbplannedmc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbplannedmc.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.tbplannedmc.Location = New System.Drawing.Point(93, 9)
        Me.tbplannedmc.Name = "tbplannedmc"
        Me.tbplannedmc.ReadOnly = True
        Me.tbplannedmc.Size = New System.Drawing.Size(97, 21)
        Me.tbplannedmc.TabIndex = 158
        Me.tbplannedmc.TabStop = False
        Me.tbplannedmc.Text = ""
        Me.tbplannedmc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(21, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 17)
        Me.Label3.TabIndex = 157
        Me.Label3.Text = "Alloted Machines"
        '
        'tbAlloted
        '
        Me.tbAlloted.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tbAlloted.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAlloted.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAlloted.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.tbAlloted.Location = New System.Drawing.Point(136, 57)
        Me.tbAlloted.Name = "tbAlloted"
        Me.tbAlloted.ReadOnly = True
        Me.tbAlloted.Size = New System.Drawing.Size(54, 21)
        Me.tbAlloted.TabIndex = 156
        Me.tbAlloted.TabStop = False
        Me.tbAlloted.Text = ""
        Me.tbAlloted.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(22, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 16)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "PC/MC"
        '
        'tbpcmc
        '
        Me.tbpcmc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbpcmc.Location = New System.Drawing.Point(72, 32)
        Me.tbpcmc.Name = "tbpcmc"
        Me.tbpcmc.Size = New System.Drawing.Size(118, 20)
        Me.tbpcmc.TabIndex = 154
        Me.tbpcmc.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(24, 142)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 16)
        Me.Label6.TabIndex = 88
        Me.Label6.Text = "End Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(24, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 16)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "Start Date"
        '
        'txtendDt
        '
        Me.txtendDt.AllowDrop = True
        Me.txtendDt.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtendDt.CustomFormat = "dd/MM/yyyy"
        Me.txtendDt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtendDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtendDt.Location = New System.Drawing.Point(90, 138)
        Me.txtendDt.Name = "txtendDt"
        Me.txtendDt.Size = New System.Drawing.Size(100, 21)
        Me.txtendDt.TabIndex = 10
        Me.txtendDt.Value = New Date(2006, 3, 9, 11, 27, 11, 914)
        '
        'txtstartdt
        '
        Me.txtstartdt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtstartdt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstartdt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstartdt.Location = New System.Drawing.Point(89, 114)
        Me.txtstartdt.Name = "txtstartdt"
        Me.txtstartdt.ReadOnly = True
        Me.txtstartdt.Size = New System.Drawing.Size(101, 21)
        Me.txtstartdt.TabIndex = 79
        Me.txtstartdt.TabStop = False
        Me.txtstartdt.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(23, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 17)
        Me.Label5.TabIndex = 83
        Me.Label5.Text = "Required Days"
        '
        'txtreqdays
        '
        Me.txtreqdays.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtreqdays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtreqdays.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtreqdays.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtreqdays.Location = New System.Drawing.Point(124, 86)
        Me.txtreqdays.Name = "txtreqdays"
        Me.txtreqdays.Size = New System.Drawing.Size(66, 21)
        Me.txtreqdays.TabIndex = 84
        Me.txtreqdays.TabStop = False
        Me.txtreqdays.Text = ""
        Me.txtreqdays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BTNCHECKAVBL
        '
        Me.BTNCHECKAVBL.BackColor = System.Drawing.Color.SteelBlue
        Me.BTNCHECKAVBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNCHECKAVBL.ForeColor = System.Drawing.Color.Black
        Me.BTNCHECKAVBL.Location = New System.Drawing.Point(24, 163)
        Me.BTNCHECKAVBL.Name = "BTNCHECKAVBL"
        Me.BTNCHECKAVBL.Size = New System.Drawing.Size(184, 26)
        Me.BTNCHECKAVBL.TabIndex = 153
        Me.BTNCHECKAVBL.Text = "CHECK FOR AVAILABILITY"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(223, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 17)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Style/Art No"
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStyle.Location = New System.Drawing.Point(313, 8)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.ReadOnly = True
        Me.txtStyle.Size = New System.Drawing.Size(321, 23)
        Me.txtStyle.TabIndex = 6
        Me.txtStyle.Text = ""
        '
        'lblgarment
        '
        Me.lblgarment.AutoSize = True
        Me.lblgarment.BackColor = System.Drawing.Color.Transparent
        Me.lblgarment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblgarment.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgarment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblgarment.Location = New System.Drawing.Point(557, 45)
        Me.lblgarment.Name = "lblgarment"
        Me.lblgarment.Size = New System.Drawing.Size(59, 17)
        Me.lblgarment.TabIndex = 36
        Me.lblgarment.Text = "Garment"
        '
        'txtGarDesc
        '
        Me.txtGarDesc.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGarDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarDesc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGarDesc.Location = New System.Drawing.Point(619, 43)
        Me.txtGarDesc.Name = "txtGarDesc"
        Me.txtGarDesc.ReadOnly = True
        Me.txtGarDesc.Size = New System.Drawing.Size(166, 21)
        Me.txtGarDesc.TabIndex = 2
        Me.txtGarDesc.Text = ""
        '
        'txtwqty
        '
        Me.txtwqty.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtwqty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtwqty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwqty.Location = New System.Drawing.Point(698, 66)
        Me.txtwqty.MaxLength = 7
        Me.txtwqty.Name = "txtwqty"
        Me.txtwqty.ReadOnly = True
        Me.txtwqty.Size = New System.Drawing.Size(85, 21)
        Me.txtwqty.TabIndex = 14
        Me.txtwqty.Text = ""
        Me.txtwqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(663, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 17)
        Me.Label4.TabIndex = 81
        Me.Label4.Text = "Qty"
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnExport.Location = New System.Drawing.Point(646, 12)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(42, 19)
        Me.btnExport.TabIndex = 152
        Me.btnExport.Text = "Print"
        '
        'btnCanceld
        '
        Me.btnCanceld.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnCanceld.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCanceld.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCanceld.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnCanceld.Location = New System.Drawing.Point(694, 12)
        Me.btnCanceld.Name = "btnCanceld"
        Me.btnCanceld.Size = New System.Drawing.Size(53, 19)
        Me.btnCanceld.TabIndex = 151
        Me.btnCanceld.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnOK.Location = New System.Drawing.Point(750, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(36, 19)
        Me.btnOK.TabIndex = 145
        Me.btnOK.Text = "Ok"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(560, 77)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 16)
        Me.Label9.TabIndex = 86
        Me.Label9.Text = "Sewing Details"
        '
        'frmSeewingPlanner
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(804, 585)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "frmSeewingPlanner"
        Me.Text = "Sewing Planner"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.axdates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
