<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDaySchedule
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDaySchedule))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabeltotalPcs = New System.Windows.Forms.Label
        Me.SpDtl = New AxFPSpread.AxvaSpread
        Me.lblShipon = New System.Windows.Forms.Label
        Me.sp = New AxFPSpread.AxvaSpread
        Me.mthC1 = New System.Windows.Forms.MonthCalendar
        Me.pre = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.TxtMerch = New System.Windows.Forms.TextBox
        Me.RbtnAll = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.RbtnPartial = New System.Windows.Forms.RadioButton
        Me.RbtnShipped = New System.Windows.Forms.RadioButton
        Me.RbtnToBe = New System.Windows.Forms.RadioButton
        Me.BtnRefresh = New System.Windows.Forms.Button
        Me.LLblMerch = New System.Windows.Forms.LinkLabel
        Me.BtnExcel = New System.Windows.Forms.Button
        Me.LblTxt = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LLblBuyer = New System.Windows.Forms.LinkLabel
        Me.TxtBuyer = New System.Windows.Forms.TextBox
        Me.LblHoli = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.LblHead = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.LblYear = New System.Windows.Forms.Label
        Me.SpMth = New AxFPSpread.AxvaSpread
        Me.PnlHoliday = New System.Windows.Forms.Panel
        Me.PnlPie = New System.Windows.Forms.Panel
        Me.LblYelSum = New System.Windows.Forms.Label
        Me.LblRedSum = New System.Windows.Forms.Label
        Me.LblGrnsum = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabeltotPcs = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.SpDtl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pre.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.SpMth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlHoliday.SuspendLayout()
        Me.PnlPie.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LabeltotalPcs)
        Me.Panel1.Controls.Add(Me.SpDtl)
        Me.Panel1.Controls.Add(Me.lblShipon)
        Me.Panel1.Location = New System.Drawing.Point(26, 80)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(524, 208)
        Me.Panel1.TabIndex = 8
        '
        'LabeltotalPcs
        '
        Me.LabeltotalPcs.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabeltotalPcs.ForeColor = System.Drawing.Color.Blue
        Me.LabeltotalPcs.Location = New System.Drawing.Point(242, 8)
        Me.LabeltotalPcs.Name = "LabeltotalPcs"
        Me.LabeltotalPcs.Size = New System.Drawing.Size(178, 16)
        Me.LabeltotalPcs.TabIndex = 10
        Me.LabeltotalPcs.Text = "Total Pcs :"
        '
        'SpDtl
        '
        Me.SpDtl.Location = New System.Drawing.Point(8, 32)
        Me.SpDtl.Name = "SpDtl"
        Me.SpDtl.OcxState = CType(resources.GetObject("SpDtl.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SpDtl.Size = New System.Drawing.Size(504, 168)
        Me.SpDtl.TabIndex = 9
        '
        'lblShipon
        '
        Me.lblShipon.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShipon.ForeColor = System.Drawing.Color.Blue
        Me.lblShipon.Location = New System.Drawing.Point(-1, 8)
        Me.lblShipon.Name = "lblShipon"
        Me.lblShipon.Size = New System.Drawing.Size(238, 16)
        Me.lblShipon.TabIndex = 8
        Me.lblShipon.Text = "Shipment On"
        '
        'sp
        '
        Me.sp.Location = New System.Drawing.Point(16, 48)
        Me.sp.Name = "sp"
        Me.sp.OcxState = CType(resources.GetObject("sp.OcxState"), System.Windows.Forms.AxHost.State)
        Me.sp.Size = New System.Drawing.Size(288, 160)
        Me.sp.TabIndex = 0
        '
        'mthC1
        '
        Me.mthC1.BackColor = System.Drawing.Color.White
        Me.mthC1.ForeColor = System.Drawing.Color.White
        Me.mthC1.Location = New System.Drawing.Point(16, 16)
        Me.mthC1.Name = "mthC1"
        Me.mthC1.TabIndex = 4
        Me.mthC1.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mthC1.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.mthC1.TrailingForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'pre
        '
        Me.pre.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pre.Controls.Add(Me.sp)
        Me.pre.Controls.Add(Me.Panel2)
        Me.pre.Controls.Add(Me.mthC1)
        Me.pre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pre.Location = New System.Drawing.Point(114, 64)
        Me.pre.Name = "pre"
        Me.pre.Size = New System.Drawing.Size(312, 216)
        Me.pre.TabIndex = 2
        Me.pre.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(16, 48)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(288, 160)
        Me.Panel2.TabIndex = 5
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.TxtMerch)
        Me.Panel4.Controls.Add(Me.RbtnAll)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.RbtnPartial)
        Me.Panel4.Controls.Add(Me.RbtnShipped)
        Me.Panel4.Controls.Add(Me.RbtnToBe)
        Me.Panel4.Controls.Add(Me.BtnRefresh)
        Me.Panel4.Controls.Add(Me.LLblMerch)
        Me.Panel4.Controls.Add(Me.BtnExcel)
        Me.Panel4.Controls.Add(Me.LblTxt)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.LLblBuyer)
        Me.Panel4.Controls.Add(Me.TxtBuyer)
        Me.Panel4.Location = New System.Drawing.Point(106, 32)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(444, 256)
        Me.Panel4.TabIndex = 11
        '
        'TxtMerch
        '
        Me.TxtMerch.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TxtMerch.Location = New System.Drawing.Point(296, 8)
        Me.TxtMerch.Name = "TxtMerch"
        Me.TxtMerch.Size = New System.Drawing.Size(128, 20)
        Me.TxtMerch.TabIndex = 14
        '
        'RbtnAll
        '
        Me.RbtnAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RbtnAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RbtnAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RbtnAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtnAll.ForeColor = System.Drawing.Color.Navy
        Me.RbtnAll.Location = New System.Drawing.Point(317, 96)
        Me.RbtnAll.Name = "RbtnAll"
        Me.RbtnAll.Size = New System.Drawing.Size(24, 16)
        Me.RbtnAll.TabIndex = 21
        Me.RbtnAll.TabStop = True
        Me.RbtnAll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnAll.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(344, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = " All"
        '
        'RbtnPartial
        '
        Me.RbtnPartial.BackColor = System.Drawing.Color.Lavender
        Me.RbtnPartial.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RbtnPartial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnPartial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtnPartial.ForeColor = System.Drawing.Color.Yellow
        Me.RbtnPartial.Location = New System.Drawing.Point(317, 168)
        Me.RbtnPartial.Name = "RbtnPartial"
        Me.RbtnPartial.Size = New System.Drawing.Size(24, 16)
        Me.RbtnPartial.TabIndex = 19
        Me.RbtnPartial.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnPartial.UseVisualStyleBackColor = False
        '
        'RbtnShipped
        '
        Me.RbtnShipped.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RbtnShipped.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RbtnShipped.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnShipped.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtnShipped.ForeColor = System.Drawing.Color.Green
        Me.RbtnShipped.Location = New System.Drawing.Point(317, 144)
        Me.RbtnShipped.Name = "RbtnShipped"
        Me.RbtnShipped.Size = New System.Drawing.Size(24, 16)
        Me.RbtnShipped.TabIndex = 18
        Me.RbtnShipped.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnShipped.UseVisualStyleBackColor = False
        '
        'RbtnToBe
        '
        Me.RbtnToBe.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RbtnToBe.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RbtnToBe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnToBe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtnToBe.ForeColor = System.Drawing.Color.Red
        Me.RbtnToBe.Location = New System.Drawing.Point(317, 120)
        Me.RbtnToBe.Name = "RbtnToBe"
        Me.RbtnToBe.Size = New System.Drawing.Size(24, 16)
        Me.RbtnToBe.TabIndex = 17
        Me.RbtnToBe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnToBe.UseVisualStyleBackColor = False
        '
        'BtnRefresh
        '
        Me.BtnRefresh.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.BtnRefresh.ForeColor = System.Drawing.Color.Navy
        Me.BtnRefresh.Location = New System.Drawing.Point(336, 56)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(96, 20)
        Me.BtnRefresh.TabIndex = 16
        Me.BtnRefresh.Text = "Refresh"
        Me.BtnRefresh.UseVisualStyleBackColor = False
        '
        'LLblMerch
        '
        Me.LLblMerch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLblMerch.LinkColor = System.Drawing.Color.Navy
        Me.LLblMerch.Location = New System.Drawing.Point(200, 7)
        Me.LLblMerch.Name = "LLblMerch"
        Me.LLblMerch.Size = New System.Drawing.Size(99, 23)
        Me.LLblMerch.TabIndex = 15
        Me.LLblMerch.TabStop = True
        Me.LLblMerch.Text = "Merchandiser"
        '
        'BtnExcel
        '
        Me.BtnExcel.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.BtnExcel.ForeColor = System.Drawing.Color.Navy
        Me.BtnExcel.Location = New System.Drawing.Point(336, 32)
        Me.BtnExcel.Name = "BtnExcel"
        Me.BtnExcel.Size = New System.Drawing.Size(96, 20)
        Me.BtnExcel.TabIndex = 13
        Me.BtnExcel.Text = "Excel Report"
        Me.BtnExcel.UseVisualStyleBackColor = False
        '
        'LblTxt
        '
        Me.LblTxt.Location = New System.Drawing.Point(320, 236)
        Me.LblTxt.Name = "LblTxt"
        Me.LblTxt.Size = New System.Drawing.Size(136, 16)
        Me.LblTxt.TabIndex = 12
        Me.LblTxt.Text = "Click the date for Details"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(331, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Color Indication"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Gold
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(320, 216)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Sunday"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Pink
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(320, 192)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 16)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Holiday"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightYellow
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(344, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = " Partial Shipment"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightGreen
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(344, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = " shipped"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSalmon
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(344, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = " To Be Shipped"
        '
        'LLblBuyer
        '
        Me.LLblBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLblBuyer.LinkColor = System.Drawing.Color.Navy
        Me.LLblBuyer.Location = New System.Drawing.Point(6, 5)
        Me.LLblBuyer.Name = "LLblBuyer"
        Me.LLblBuyer.Size = New System.Drawing.Size(52, 23)
        Me.LLblBuyer.TabIndex = 2
        Me.LLblBuyer.TabStop = True
        Me.LLblBuyer.Text = "Buyer"
        '
        'TxtBuyer
        '
        Me.TxtBuyer.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TxtBuyer.Location = New System.Drawing.Point(58, 8)
        Me.TxtBuyer.Name = "TxtBuyer"
        Me.TxtBuyer.Size = New System.Drawing.Size(134, 20)
        Me.TxtBuyer.TabIndex = 1
        '
        'LblHoli
        '
        Me.LblHoli.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHoli.Location = New System.Drawing.Point(144, 40)
        Me.LblHoli.Name = "LblHoli"
        Me.LblHoli.Size = New System.Drawing.Size(264, 24)
        Me.LblHoli.TabIndex = 14
        Me.LblHoli.Text = "Holiday For "
        Me.LblHoli.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.LabelTrackChanges)
        Me.Panel3.Controls.Add(Me.LblHead)
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.ForeColor = System.Drawing.Color.Navy
        Me.Panel3.Location = New System.Drawing.Point(26, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(524, 24)
        Me.Panel3.TabIndex = 12
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(409, 4)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 145
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'LblHead
        '
        Me.LblHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHead.ForeColor = System.Drawing.Color.Navy
        Me.LblHead.Location = New System.Drawing.Point(5, 3)
        Me.LblHead.Name = "LblHead"
        Me.LblHead.Size = New System.Drawing.Size(259, 16)
        Me.LblHead.TabIndex = 0
        Me.LblHead.Text = " Delivery Schedule on Calender"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.LblYear)
        Me.Panel5.Controls.Add(Me.SpMth)
        Me.Panel5.Location = New System.Drawing.Point(26, 32)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(120, 256)
        Me.Panel5.TabIndex = 13
        '
        'LblYear
        '
        Me.LblYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblYear.ForeColor = System.Drawing.Color.Blue
        Me.LblYear.Location = New System.Drawing.Point(7, 8)
        Me.LblYear.Name = "LblYear"
        Me.LblYear.Size = New System.Drawing.Size(65, 16)
        Me.LblYear.TabIndex = 3
        Me.LblYear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SpMth
        '
        Me.SpMth.Location = New System.Drawing.Point(6, 35)
        Me.SpMth.Name = "SpMth"
        Me.SpMth.OcxState = CType(resources.GetObject("SpMth.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SpMth.Size = New System.Drawing.Size(67, 211)
        Me.SpMth.TabIndex = 2
        '
        'PnlHoliday
        '
        Me.PnlHoliday.BackColor = System.Drawing.Color.DarkGray
        Me.PnlHoliday.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlHoliday.Controls.Add(Me.LblHoli)
        Me.PnlHoliday.Location = New System.Drawing.Point(26, 216)
        Me.PnlHoliday.Name = "PnlHoliday"
        Me.PnlHoliday.Size = New System.Drawing.Size(524, 72)
        Me.PnlHoliday.TabIndex = 14
        '
        'PnlPie
        '
        Me.PnlPie.BackColor = System.Drawing.Color.DarkGray
        Me.PnlPie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlPie.Controls.Add(Me.LblYelSum)
        Me.PnlPie.Controls.Add(Me.LblRedSum)
        Me.PnlPie.Controls.Add(Me.LblGrnsum)
        Me.PnlPie.Controls.Add(Me.Button2)
        Me.PnlPie.Location = New System.Drawing.Point(26, 120)
        Me.PnlPie.Name = "PnlPie"
        Me.PnlPie.Size = New System.Drawing.Size(524, 160)
        Me.PnlPie.TabIndex = 15
        '
        'LblYelSum
        '
        Me.LblYelSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblYelSum.ForeColor = System.Drawing.Color.Yellow
        Me.LblYelSum.Location = New System.Drawing.Point(312, 104)
        Me.LblYelSum.Name = "LblYelSum"
        Me.LblYelSum.Size = New System.Drawing.Size(100, 23)
        Me.LblYelSum.TabIndex = 3
        '
        'LblRedSum
        '
        Me.LblRedSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRedSum.ForeColor = System.Drawing.Color.Red
        Me.LblRedSum.Location = New System.Drawing.Point(312, 64)
        Me.LblRedSum.Name = "LblRedSum"
        Me.LblRedSum.Size = New System.Drawing.Size(100, 23)
        Me.LblRedSum.TabIndex = 2
        '
        'LblGrnsum
        '
        Me.LblGrnsum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGrnsum.ForeColor = System.Drawing.Color.DarkGreen
        Me.LblGrnsum.Location = New System.Drawing.Point(312, 16)
        Me.LblGrnsum.Name = "LblGrnsum"
        Me.LblGrnsum.Size = New System.Drawing.Size(100, 23)
        Me.LblGrnsum.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(432, 16)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Button2"
        '
        'ToolTip1
        '
        '
        'LabeltotPcs
        '
        Me.LabeltotPcs.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabeltotPcs.ForeColor = System.Drawing.Color.Blue
        Me.LabeltotPcs.Location = New System.Drawing.Point(242, 8)
        Me.LabeltotPcs.Name = "LabeltotPcs"
        Me.LabeltotPcs.Size = New System.Drawing.Size(178, 16)
        Me.LabeltotPcs.TabIndex = 10
        Me.LabeltotPcs.Text = "Total Pcs :"
        '
        'FrmDaySchedule
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(565, 327)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pre)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PnlHoliday)
        Me.Controls.Add(Me.PnlPie)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmDaySchedule"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Daily Delivery Schedule"
        Me.Panel1.ResumeLayout(False)
        CType(Me.SpDtl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pre.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        CType(Me.SpMth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHoliday.ResumeLayout(False)
        Me.PnlPie.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents sp As AxFPSpread.AxvaSpread
    Friend WithEvents pre As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TxtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents LblHead As System.Windows.Forms.Label
    Friend WithEvents LLblBuyer As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblShipon As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents SpMth As AxFPSpread.AxvaSpread
    Friend WithEvents LblYear As System.Windows.Forms.Label
    Friend WithEvents LblTxt As System.Windows.Forms.Label
    Friend WithEvents mthC1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents LblHoli As System.Windows.Forms.Label
    Friend WithEvents PnlHoliday As System.Windows.Forms.Panel
    Friend WithEvents SpDtl As AxFPSpread.AxvaSpread
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PnlPie As System.Windows.Forms.Panel
    Friend WithEvents LblGrnsum As System.Windows.Forms.Label
    Friend WithEvents LblRedSum As System.Windows.Forms.Label
    Friend WithEvents LblYelSum As System.Windows.Forms.Label
    Friend WithEvents BtnExcel As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TxtMerch As System.Windows.Forms.TextBox
    Friend WithEvents LLblMerch As System.Windows.Forms.LinkLabel
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents RbtnToBe As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnShipped As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPartial As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents LabeltotalPcs As System.Windows.Forms.Label
    Friend WithEvents LabeltotPcs As System.Windows.Forms.Label
    Friend WithEvents RbtnAll As System.Windows.Forms.RadioButton
End Class
