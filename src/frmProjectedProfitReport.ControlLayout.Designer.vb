Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProjectedProfitReport))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBoxWithLCReceDt = New System.Windows.Forms.CheckBox
        Me.CheckBoxWithIPO = New System.Windows.Forms.CheckBox
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.rbtnClosedYes = New System.Windows.Forms.RadioButton
        Me.rbtnClosedNo = New System.Windows.Forms.RadioButton
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lblClosed = New System.Windows.Forms.Label
        Me.CboDiv = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.PnlBOR = New System.Windows.Forms.Panel
        Me.cmborderby = New System.Windows.Forms.ComboBox
        Me.lblOrderby = New System.Windows.Forms.Label
        Me.cboShipType = New System.Windows.Forms.ComboBox
        Me.txtBGroup = New System.Windows.Forms.TextBox
        Me.lblBuyerGroup = New System.Windows.Forms.Label
        Me.lblReportType = New System.Windows.Forms.Label
        Me.supress = New System.Windows.Forms.CheckBox
        Me.cmbStyle = New System.Windows.Forms.ComboBox
        Me.cboShipMode = New System.Windows.Forms.ComboBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.radSDDes = New System.Windows.Forms.RadioButton
        Me.radSDAsc = New System.Windows.Forms.RadioButton
        Me.cmbgartype = New System.Windows.Forms.ComboBox
        Me.lblgrmtype = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblStyle = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.chkPending = New System.Windows.Forms.CheckBox
        Me.lblCountry = New System.Windows.Forms.Label
        Me.butShow = New System.Windows.Forms.Button
        Me.BtnGraph = New System.Windows.Forms.Button
        Me.chkStyle = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.rdoCancelB = New System.Windows.Forms.RadioButton
        Me.rdoCancelN = New System.Windows.Forms.RadioButton
        Me.rdoCancelY = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnColumn = New System.Windows.Forms.Button
        Me.chkDateFilter = New System.Windows.Forms.CheckBox
        Me.butExit = New System.Windows.Forms.Button
        Me.dtShipTo = New System.Windows.Forms.DateTimePicker
        Me.dtShipFrom = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.butClear = New System.Windows.Forms.Button
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtIPONO = New System.Windows.Forms.TextBox
        Me.txtOrdNo = New System.Windows.Forms.TextBox
        Me.txtCurrency = New System.Windows.Forms.TextBox
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblOrdNo = New System.Windows.Forms.Label
        Me.lblIPONO = New System.Windows.Forms.Label
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.lblGarment = New System.Windows.Forms.Label
        Me.lblSeason = New System.Windows.Forms.Label
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.GrpCustomize = New System.Windows.Forms.GroupBox
        Me.BtnPack = New System.Windows.Forms.Button
        Me.ChkLstCol = New System.Windows.Forms.CheckedListBox
        Me.lblReport = New System.Windows.Forms.Label
        Me.chkRate = New System.Windows.Forms.CheckBox
        Me.chkSuppress = New System.Windows.Forms.CheckBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PnlFieldSelector = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdClear = New System.Windows.Forms.Button
        Me.CmdOk = New System.Windows.Forms.Button
        Me.FldColumn = New TC1.FieldSelector()
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.GrdDetails = New AxFPUSpreadADO.AxfpSpread
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.ButtonPrint = New System.Windows.Forms.Button
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.LblHeading = New System.Windows.Forms.Label
        Me.ButtonExportToXl = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.PnlBOR.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GrpCustomize.SuspendLayout()
        Me.PnlFieldSelector.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.GrdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CheckBoxWithLCReceDt)
        Me.Panel1.Controls.Add(Me.CheckBoxWithIPO)
        Me.Panel1.Controls.Add(Me.txtGarment)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.CboDiv)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtCountry)
        Me.Panel1.Controls.Add(Me.PnlBOR)
        Me.Panel1.Controls.Add(Me.cboShipType)
        Me.Panel1.Controls.Add(Me.txtBGroup)
        Me.Panel1.Controls.Add(Me.lblBuyerGroup)
        Me.Panel1.Controls.Add(Me.lblReportType)
        Me.Panel1.Controls.Add(Me.supress)
        Me.Panel1.Controls.Add(Me.cmbStyle)
        Me.Panel1.Controls.Add(Me.cboShipMode)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.cmbgartype)
        Me.Panel1.Controls.Add(Me.lblgrmtype)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.lblStyle)
        Me.Panel1.Controls.Add(Me.txtStyle)
        Me.Panel1.Controls.Add(Me.chkPending)
        Me.Panel1.Controls.Add(Me.lblCountry)
        Me.Panel1.Controls.Add(Me.butShow)
        Me.Panel1.Controls.Add(Me.BtnGraph)
        Me.Panel1.Controls.Add(Me.chkStyle)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.btnColumn)
        Me.Panel1.Controls.Add(Me.chkDateFilter)
        Me.Panel1.Controls.Add(Me.butExit)
        Me.Panel1.Controls.Add(Me.dtShipTo)
        Me.Panel1.Controls.Add(Me.dtShipFrom)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.butClear)
        Me.Panel1.Controls.Add(Me.cboType)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtIPONO)
        Me.Panel1.Controls.Add(Me.txtOrdNo)
        Me.Panel1.Controls.Add(Me.txtCurrency)
        Me.Panel1.Controls.Add(Me.txtSeason)
        Me.Panel1.Controls.Add(Me.txtBuyer)
        Me.Panel1.Controls.Add(Me.txtCompany)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.lblOrdNo)
        Me.Panel1.Controls.Add(Me.lblIPONO)
        Me.Panel1.Controls.Add(Me.lblCurrency)
        Me.Panel1.Controls.Add(Me.lblGarment)
        Me.Panel1.Controls.Add(Me.lblSeason)
        Me.Panel1.Controls.Add(Me.lblBuyer)
        Me.Panel1.Controls.Add(Me.lblCompany)
        Me.Panel1.Controls.Add(Me.GrpCustomize)
        Me.Panel1.Controls.Add(Me.chkRate)
        Me.Panel1.Controls.Add(Me.chkSuppress)
        Me.Panel1.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(8, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(937, 98)
        Me.Panel1.TabIndex = 0
        '
        'CheckBoxWithLCReceDt
        '
        Me.CheckBoxWithLCReceDt.AutoSize = True
        Me.CheckBoxWithLCReceDt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithLCReceDt.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxWithLCReceDt.Location = New System.Drawing.Point(568, 73)
        Me.CheckBoxWithLCReceDt.Name = "CheckBoxWithLCReceDt"
        Me.CheckBoxWithLCReceDt.Size = New System.Drawing.Size(135, 17)
        Me.CheckBoxWithLCReceDt.TabIndex = 98
        Me.CheckBoxWithLCReceDt.Text = "With LC Rec Date"
        Me.CheckBoxWithLCReceDt.UseVisualStyleBackColor = True
        '
        'CheckBoxWithIPO
        '
        Me.CheckBoxWithIPO.AutoSize = True
        Me.CheckBoxWithIPO.Location = New System.Drawing.Point(322, 23)
        Me.CheckBoxWithIPO.Name = "CheckBoxWithIPO"
        Me.CheckBoxWithIPO.Size = New System.Drawing.Size(47, 17)
        Me.CheckBoxWithIPO.TabIndex = 97
        Me.CheckBoxWithIPO.Text = "IPO"
        Me.CheckBoxWithIPO.UseVisualStyleBackColor = True
        '
        'txtGarment
        '
        Me.txtGarment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarment.Location = New System.Drawing.Point(375, 46)
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.Size = New System.Drawing.Size(129, 20)
        Me.txtGarment.TabIndex = 17
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.rbtnClosedYes)
        Me.GroupBox1.Controls.Add(Me.rbtnClosedNo)
        Me.GroupBox1.Location = New System.Drawing.Point(281, 62)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(164, 32)
        Me.GroupBox1.TabIndex = 96
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Closed"
        '
        'RadioButton4
        '
        Me.RadioButton4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButton4.Location = New System.Drawing.Point(106, 11)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(55, 18)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "Both"
        '
        'rbtnClosedYes
        '
        Me.rbtnClosedYes.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbtnClosedYes.Location = New System.Drawing.Point(6, 12)
        Me.rbtnClosedYes.Name = "rbtnClosedYes"
        Me.rbtnClosedYes.Size = New System.Drawing.Size(48, 16)
        Me.rbtnClosedYes.TabIndex = 1
        Me.rbtnClosedYes.Text = "Yes"
        '
        'rbtnClosedNo
        '
        Me.rbtnClosedNo.Checked = True
        Me.rbtnClosedNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbtnClosedNo.Location = New System.Drawing.Point(60, 12)
        Me.rbtnClosedNo.Name = "rbtnClosedNo"
        Me.rbtnClosedNo.Size = New System.Drawing.Size(40, 17)
        Me.rbtnClosedNo.TabIndex = 2
        Me.rbtnClosedNo.TabStop = True
        Me.rbtnClosedNo.Text = "No"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.lblClosed)
        Me.Panel7.Location = New System.Drawing.Point(391, 263)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(258, 24)
        Me.Panel7.TabIndex = 61
        '
        'lblClosed
        '
        Me.lblClosed.AutoSize = True
        Me.lblClosed.Location = New System.Drawing.Point(7, 5)
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Size = New System.Drawing.Size(46, 13)
        Me.lblClosed.TabIndex = 0
        Me.lblClosed.Text = "Closed"
        '
        'CboDiv
        '
        Me.CboDiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDiv.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboDiv.Location = New System.Drawing.Point(568, 25)
        Me.CboDiv.Name = "CboDiv"
        Me.CboDiv.Size = New System.Drawing.Size(102, 22)
        Me.CboDiv.TabIndex = 84
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(508, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "Division"
        '
        'txtCountry
        '
        Me.txtCountry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCountry.Location = New System.Drawing.Point(144, 192)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(102, 20)
        Me.txtCountry.TabIndex = 18
        '
        'PnlBOR
        '
        Me.PnlBOR.Controls.Add(Me.cmborderby)
        Me.PnlBOR.Controls.Add(Me.lblOrderby)
        Me.PnlBOR.Location = New System.Drawing.Point(8, 288)
        Me.PnlBOR.Name = "PnlBOR"
        Me.PnlBOR.Size = New System.Drawing.Size(85, 64)
        Me.PnlBOR.TabIndex = 94
        '
        'cmborderby
        '
        Me.cmborderby.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmborderby.Items.AddRange(New Object() {"ShipDt", "Style", "OrderNo", "IPONO"})
        Me.cmborderby.Location = New System.Drawing.Point(8, 40)
        Me.cmborderby.Name = "cmborderby"
        Me.cmborderby.Size = New System.Drawing.Size(72, 21)
        Me.cmborderby.TabIndex = 2
        Me.cmborderby.Visible = False
        '
        'lblOrderby
        '
        Me.lblOrderby.Location = New System.Drawing.Point(14, 24)
        Me.lblOrderby.Name = "lblOrderby"
        Me.lblOrderby.Size = New System.Drawing.Size(58, 16)
        Me.lblOrderby.TabIndex = 3
        Me.lblOrderby.Text = "Order by"
        '
        'cboShipType
        '
        Me.cboShipType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShipType.Items.AddRange(New Object() {"ShipDt", "DelDt"})
        Me.cboShipType.Location = New System.Drawing.Point(712, 3)
        Me.cboShipType.Name = "cboShipType"
        Me.cboShipType.Size = New System.Drawing.Size(101, 21)
        Me.cboShipType.TabIndex = 93
        '
        'txtBGroup
        '
        Me.txtBGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBGroup.Location = New System.Drawing.Point(92, 24)
        Me.txtBGroup.Name = "txtBGroup"
        Me.txtBGroup.Size = New System.Drawing.Size(186, 20)
        Me.txtBGroup.TabIndex = 91
        '
        'lblBuyerGroup
        '
        Me.lblBuyerGroup.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyerGroup.ForeColor = System.Drawing.Color.Navy
        Me.lblBuyerGroup.Location = New System.Drawing.Point(5, 23)
        Me.lblBuyerGroup.Name = "lblBuyerGroup"
        Me.lblBuyerGroup.Size = New System.Drawing.Size(88, 20)
        Me.lblBuyerGroup.TabIndex = 90
        Me.lblBuyerGroup.Text = "Buyer Group"
        '
        'lblReportType
        '
        Me.lblReportType.ForeColor = System.Drawing.Color.Black
        Me.lblReportType.Location = New System.Drawing.Point(248, 252)
        Me.lblReportType.Name = "lblReportType"
        Me.lblReportType.Size = New System.Drawing.Size(88, 16)
        Me.lblReportType.TabIndex = 89
        Me.lblReportType.Text = "Report Type"
        '
        'supress
        '
        Me.supress.ForeColor = System.Drawing.Color.Black
        Me.supress.Location = New System.Drawing.Point(248, 292)
        Me.supress.Name = "supress"
        Me.supress.Size = New System.Drawing.Size(72, 16)
        Me.supress.TabIndex = 88
        Me.supress.Text = "Supress"
        '
        'cmbStyle
        '
        Me.cmbStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStyle.Items.AddRange(New Object() {"Order", "Color", "Size", "Style"})
        Me.cmbStyle.Location = New System.Drawing.Point(248, 268)
        Me.cmbStyle.Name = "cmbStyle"
        Me.cmbStyle.Size = New System.Drawing.Size(72, 21)
        Me.cmbStyle.TabIndex = 87
        '
        'cboShipMode
        '
        Me.cboShipMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShipMode.Items.AddRange(New Object() {"All", "Sea", "Sea/Air", "Air", "Air/Sea", "Other"})
        Me.cboShipMode.Location = New System.Drawing.Point(92, 69)
        Me.cboShipMode.Name = "cboShipMode"
        Me.cboShipMode.Size = New System.Drawing.Size(80, 21)
        Me.cboShipMode.TabIndex = 26
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.radSDDes)
        Me.Panel3.Controls.Add(Me.radSDAsc)
        Me.Panel3.Location = New System.Drawing.Point(5, 360)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(64, 54)
        Me.Panel3.TabIndex = 54
        '
        'radSDDes
        '
        Me.radSDDes.Checked = True
        Me.radSDDes.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.radSDDes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radSDDes.ForeColor = System.Drawing.Color.Black
        Me.radSDDes.Location = New System.Drawing.Point(7, 30)
        Me.radSDDes.Name = "radSDDes"
        Me.radSDDes.Size = New System.Drawing.Size(56, 16)
        Me.radSDDes.TabIndex = 43
        Me.radSDDes.TabStop = True
        Me.radSDDes.Text = "Desc"
        '
        'radSDAsc
        '
        Me.radSDAsc.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.radSDAsc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radSDAsc.ForeColor = System.Drawing.Color.Black
        Me.radSDAsc.Location = New System.Drawing.Point(7, 8)
        Me.radSDAsc.Name = "radSDAsc"
        Me.radSDAsc.Size = New System.Drawing.Size(48, 16)
        Me.radSDAsc.TabIndex = 42
        Me.radSDAsc.Text = "Asc"
        '
        'cmbgartype
        '
        Me.cmbgartype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbgartype.Items.AddRange(New Object() {"All", "Woven", "Knitted", "Leather", "Others"})
        Me.cmbgartype.Location = New System.Drawing.Point(108, 232)
        Me.cmbgartype.Name = "cmbgartype"
        Me.cmbgartype.Size = New System.Drawing.Size(78, 21)
        Me.cmbgartype.TabIndex = 86
        '
        'lblgrmtype
        '
        Me.lblgrmtype.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgrmtype.ForeColor = System.Drawing.Color.Navy
        Me.lblgrmtype.Location = New System.Drawing.Point(8, 232)
        Me.lblgrmtype.Name = "lblgrmtype"
        Me.lblgrmtype.Size = New System.Drawing.Size(96, 20)
        Me.lblgrmtype.TabIndex = 85
        Me.lblgrmtype.Text = "Garment Type"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.RadioButton7)
        Me.Panel6.Controls.Add(Me.RadioButton8)
        Me.Panel6.Controls.Add(Me.RadioButton9)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Location = New System.Drawing.Point(122, 330)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(216, 24)
        Me.Panel6.TabIndex = 64
        '
        'RadioButton7
        '
        Me.RadioButton7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButton7.Location = New System.Drawing.Point(160, 7)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton7.TabIndex = 3
        Me.RadioButton7.Text = "Both"
        '
        'RadioButton8
        '
        Me.RadioButton8.Checked = True
        Me.RadioButton8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButton8.Location = New System.Drawing.Point(120, 8)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(40, 11)
        Me.RadioButton8.TabIndex = 2
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "No"
        '
        'RadioButton9
        '
        Me.RadioButton9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButton9.Location = New System.Drawing.Point(73, 5)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton9.TabIndex = 1
        Me.RadioButton9.Text = "Yes"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Cancelled"
        '
        'lblStyle
        '
        Me.lblStyle.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStyle.ForeColor = System.Drawing.Color.Navy
        Me.lblStyle.Location = New System.Drawing.Point(281, 24)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(45, 20)
        Me.lblStyle.TabIndex = 63
        Me.lblStyle.Text = "Style"
        '
        'txtStyle
        '
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Location = New System.Drawing.Point(375, 24)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(129, 20)
        Me.txtStyle.TabIndex = 62
        '
        'chkPending
        '
        Me.chkPending.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPending.ForeColor = System.Drawing.Color.Navy
        Me.chkPending.Location = New System.Drawing.Point(224, 272)
        Me.chkPending.Name = "chkPending"
        Me.chkPending.Size = New System.Drawing.Size(128, 24)
        Me.chkPending.TabIndex = 2
        Me.chkPending.Text = "Pending Orders"
        Me.chkPending.Visible = False
        '
        'lblCountry
        '
        Me.lblCountry.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.ForeColor = System.Drawing.Color.Navy
        Me.lblCountry.Location = New System.Drawing.Point(78, 192)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(66, 20)
        Me.lblCountry.TabIndex = 4
        Me.lblCountry.Text = "Country"
        '
        'butShow
        '
        Me.butShow.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.butShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.butShow.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butShow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.butShow.Location = New System.Drawing.Point(821, 5)
        Me.butShow.Name = "butShow"
        Me.butShow.Size = New System.Drawing.Size(98, 20)
        Me.butShow.TabIndex = 37
        Me.butShow.Text = "&View"
        Me.butShow.UseVisualStyleBackColor = False
        '
        'BtnGraph
        '
        Me.BtnGraph.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.BtnGraph.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnGraph.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGraph.ForeColor = System.Drawing.Color.White
        Me.BtnGraph.Location = New System.Drawing.Point(728, 107)
        Me.BtnGraph.Name = "BtnGraph"
        Me.BtnGraph.Size = New System.Drawing.Size(98, 20)
        Me.BtnGraph.TabIndex = 38
        Me.BtnGraph.Text = "&View"
        Me.BtnGraph.UseVisualStyleBackColor = False
        '
        'chkStyle
        '
        Me.chkStyle.Location = New System.Drawing.Point(13, 421)
        Me.chkStyle.Name = "chkStyle"
        Me.chkStyle.Size = New System.Drawing.Size(72, 16)
        Me.chkStyle.TabIndex = 61
        Me.chkStyle.Text = "Style"
        Me.chkStyle.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Location = New System.Drawing.Point(121, 360)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(216, 30)
        Me.Panel2.TabIndex = 60
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.rdoCancelB)
        Me.Panel4.Controls.Add(Me.rdoCancelN)
        Me.Panel4.Controls.Add(Me.rdoCancelY)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Location = New System.Drawing.Point(0, 2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(216, 24)
        Me.Panel4.TabIndex = 61
        '
        'rdoCancelB
        '
        Me.rdoCancelB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdoCancelB.Location = New System.Drawing.Point(160, 4)
        Me.rdoCancelB.Name = "rdoCancelB"
        Me.rdoCancelB.Size = New System.Drawing.Size(48, 16)
        Me.rdoCancelB.TabIndex = 3
        Me.rdoCancelB.Text = "Both"
        '
        'rdoCancelN
        '
        Me.rdoCancelN.Checked = True
        Me.rdoCancelN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdoCancelN.Location = New System.Drawing.Point(113, 4)
        Me.rdoCancelN.Name = "rdoCancelN"
        Me.rdoCancelN.Size = New System.Drawing.Size(40, 16)
        Me.rdoCancelN.TabIndex = 2
        Me.rdoCancelN.TabStop = True
        Me.rdoCancelN.Text = "No"
        '
        'rdoCancelY
        '
        Me.rdoCancelY.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdoCancelY.Location = New System.Drawing.Point(73, 4)
        Me.rdoCancelY.Name = "rdoCancelY"
        Me.rdoCancelY.Size = New System.Drawing.Size(48, 16)
        Me.rdoCancelY.TabIndex = 1
        Me.rdoCancelY.Text = "Yes"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Cancelled"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(670, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 18)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "From"
        '
        'btnColumn
        '
        Me.btnColumn.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnColumn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnColumn.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColumn.ForeColor = System.Drawing.Color.White
        Me.btnColumn.Location = New System.Drawing.Point(2, 416)
        Me.btnColumn.Name = "btnColumn"
        Me.btnColumn.Size = New System.Drawing.Size(342, 24)
        Me.btnColumn.TabIndex = 59
        Me.btnColumn.Text = "Customize Title"
        Me.btnColumn.UseVisualStyleBackColor = False
        '
        'chkDateFilter
        '
        Me.chkDateFilter.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkDateFilter.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDateFilter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkDateFilter.Location = New System.Drawing.Point(677, 4)
        Me.chkDateFilter.Name = "chkDateFilter"
        Me.chkDateFilter.Size = New System.Drawing.Size(18, 16)
        Me.chkDateFilter.TabIndex = 57
        Me.chkDateFilter.Text = "Ship Date"
        '
        'butExit
        '
        Me.butExit.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.butExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.butExit.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butExit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.butExit.Location = New System.Drawing.Point(821, 71)
        Me.butExit.Name = "butExit"
        Me.butExit.Size = New System.Drawing.Size(98, 20)
        Me.butExit.TabIndex = 56
        Me.butExit.Text = "E&xit"
        Me.butExit.UseVisualStyleBackColor = False
        '
        'dtShipTo
        '
        Me.dtShipTo.CustomFormat = "dd/mm/yyyy"
        Me.dtShipTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtShipTo.Location = New System.Drawing.Point(712, 48)
        Me.dtShipTo.Name = "dtShipTo"
        Me.dtShipTo.Size = New System.Drawing.Size(101, 20)
        Me.dtShipTo.TabIndex = 50
        Me.dtShipTo.Value = New Date(2005, 6, 3, 0, 0, 0, 0)
        '
        'dtShipFrom
        '
        Me.dtShipFrom.CustomFormat = "dd/mm/yyyy"
        Me.dtShipFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtShipFrom.Location = New System.Drawing.Point(712, 26)
        Me.dtShipFrom.Name = "dtShipFrom"
        Me.dtShipFrom.Size = New System.Drawing.Size(101, 20)
        Me.dtShipFrom.TabIndex = 49
        Me.dtShipFrom.Value = New Date(2005, 6, 3, 0, 0, 0, 0)
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(670, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 12)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "To"
        '
        'butClear
        '
        Me.butClear.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.butClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.butClear.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.butClear.Location = New System.Drawing.Point(821, 38)
        Me.butClear.Name = "butClear"
        Me.butClear.Size = New System.Drawing.Size(98, 20)
        Me.butClear.TabIndex = 36
        Me.butClear.Text = "C&lear"
        Me.butClear.UseVisualStyleBackColor = False
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Items.AddRange(New Object() {"Bulk", "Sample", "Job Order"})
        Me.cboType.Location = New System.Drawing.Point(568, 2)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(102, 21)
        Me.cboType.TabIndex = 35
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(508, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 20)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Type"
        '
        'txtIPONO
        '
        Me.txtIPONO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIPONO.Location = New System.Drawing.Point(540, 104)
        Me.txtIPONO.Name = "txtIPONO"
        Me.txtIPONO.Size = New System.Drawing.Size(101, 20)
        Me.txtIPONO.TabIndex = 29
        Me.txtIPONO.Visible = False
        '
        'txtOrdNo
        '
        Me.txtOrdNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdNo.Location = New System.Drawing.Point(568, 48)
        Me.txtOrdNo.Name = "txtOrdNo"
        Me.txtOrdNo.Size = New System.Drawing.Size(102, 20)
        Me.txtOrdNo.TabIndex = 20
        '
        'txtCurrency
        '
        Me.txtCurrency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrency.Location = New System.Drawing.Point(324, 194)
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(102, 20)
        Me.txtCurrency.TabIndex = 19
        '
        'txtSeason
        '
        Me.txtSeason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeason.Location = New System.Drawing.Point(375, 2)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(129, 20)
        Me.txtSeason.TabIndex = 16
        '
        'txtBuyer
        '
        Me.txtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyer.Location = New System.Drawing.Point(92, 46)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(186, 20)
        Me.txtBuyer.TabIndex = 15
        '
        'txtCompany
        '
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(92, 2)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(186, 20)
        Me.txtCompany.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(3, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Ship Mode"
        '
        'lblOrdNo
        '
        Me.lblOrdNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdNo.ForeColor = System.Drawing.Color.Navy
        Me.lblOrdNo.Location = New System.Drawing.Point(508, 48)
        Me.lblOrdNo.Name = "lblOrdNo"
        Me.lblOrdNo.Size = New System.Drawing.Size(52, 20)
        Me.lblOrdNo.TabIndex = 7
        Me.lblOrdNo.Text = "OrdNo"
        '
        'lblIPONO
        '
        Me.lblIPONO.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPONO.ForeColor = System.Drawing.Color.Navy
        Me.lblIPONO.Location = New System.Drawing.Point(480, 104)
        Me.lblIPONO.Name = "lblIPONO"
        Me.lblIPONO.Size = New System.Drawing.Size(64, 20)
        Me.lblIPONO.TabIndex = 6
        Me.lblIPONO.Text = "IPO NO"
        Me.lblIPONO.Visible = False
        '
        'lblCurrency
        '
        Me.lblCurrency.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrency.ForeColor = System.Drawing.Color.Navy
        Me.lblCurrency.Location = New System.Drawing.Point(260, 194)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(70, 20)
        Me.lblCurrency.TabIndex = 5
        Me.lblCurrency.Text = "Currency"
        '
        'lblGarment
        '
        Me.lblGarment.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGarment.ForeColor = System.Drawing.Color.Navy
        Me.lblGarment.Location = New System.Drawing.Point(281, 44)
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.Size = New System.Drawing.Size(64, 20)
        Me.lblGarment.TabIndex = 3
        Me.lblGarment.Text = "Garment"
        '
        'lblSeason
        '
        Me.lblSeason.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeason.ForeColor = System.Drawing.Color.Navy
        Me.lblSeason.Location = New System.Drawing.Point(281, 2)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(56, 20)
        Me.lblSeason.TabIndex = 2
        Me.lblSeason.Text = "Season"
        '
        'lblBuyer
        '
        Me.lblBuyer.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.Navy
        Me.lblBuyer.Location = New System.Drawing.Point(5, 46)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(48, 20)
        Me.lblBuyer.TabIndex = 1
        Me.lblBuyer.Text = "Buyer"
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Navy
        Me.lblCompany.Location = New System.Drawing.Point(5, 3)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(72, 20)
        Me.lblCompany.TabIndex = 0
        Me.lblCompany.Text = "Company"
        '
        'GrpCustomize
        '
        Me.GrpCustomize.Controls.Add(Me.BtnPack)
        Me.GrpCustomize.Controls.Add(Me.ChkLstCol)
        Me.GrpCustomize.Controls.Add(Me.lblReport)
        Me.GrpCustomize.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpCustomize.ForeColor = System.Drawing.Color.Green
        Me.GrpCustomize.Location = New System.Drawing.Point(2, 399)
        Me.GrpCustomize.Name = "GrpCustomize"
        Me.GrpCustomize.Size = New System.Drawing.Size(344, 10)
        Me.GrpCustomize.TabIndex = 58
        Me.GrpCustomize.TabStop = False
        Me.GrpCustomize.Text = "Report Headers"
        Me.GrpCustomize.Visible = False
        '
        'BtnPack
        '
        Me.BtnPack.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnPack.Location = New System.Drawing.Point(135, 344)
        Me.BtnPack.Name = "BtnPack"
        Me.BtnPack.Size = New System.Drawing.Size(75, 20)
        Me.BtnPack.TabIndex = 37
        Me.BtnPack.Text = "Back"
        '
        'ChkLstCol
        '
        Me.ChkLstCol.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkLstCol.CheckOnClick = True
        Me.ChkLstCol.Location = New System.Drawing.Point(16, 24)
        Me.ChkLstCol.MultiColumn = True
        Me.ChkLstCol.Name = "ChkLstCol"
        Me.ChkLstCol.Size = New System.Drawing.Size(304, 289)
        Me.ChkLstCol.TabIndex = 0
        Me.ChkLstCol.ThreeDCheckBoxes = True
        '
        'lblReport
        '
        Me.lblReport.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReport.ForeColor = System.Drawing.Color.Navy
        Me.lblReport.Location = New System.Drawing.Point(10, 2)
        Me.lblReport.Name = "lblReport"
        Me.lblReport.Size = New System.Drawing.Size(328, 23)
        Me.lblReport.TabIndex = 55
        Me.lblReport.Text = "Ship Mode"
        Me.lblReport.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkRate
        '
        Me.chkRate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkRate.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRate.ForeColor = System.Drawing.Color.Navy
        Me.chkRate.Location = New System.Drawing.Point(8, 232)
        Me.chkRate.Name = "chkRate"
        Me.chkRate.Size = New System.Drawing.Size(78, 32)
        Me.chkRate.TabIndex = 33
        Me.chkRate.Text = "FOB Required"
        Me.chkRate.Visible = False
        '
        'chkSuppress
        '
        Me.chkSuppress.Location = New System.Drawing.Point(232, 293)
        Me.chkSuppress.Name = "chkSuppress"
        Me.chkSuppress.Size = New System.Drawing.Size(168, 16)
        Me.chkSuppress.TabIndex = 38
        Me.chkSuppress.Text = "Suppress"
        '
        'PnlFieldSelector
        '
        Me.PnlFieldSelector.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlFieldSelector.Controls.Add(Me.Panel5)
        Me.PnlFieldSelector.Controls.Add(Me.FldColumn)
        Me.PnlFieldSelector.Location = New System.Drawing.Point(408, 159)
        Me.PnlFieldSelector.Name = "PnlFieldSelector"
        Me.PnlFieldSelector.Size = New System.Drawing.Size(328, 336)
        Me.PnlFieldSelector.TabIndex = 1
        Me.PnlFieldSelector.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.CmdExit)
        Me.Panel5.Controls.Add(Me.CmdClear)
        Me.Panel5.Controls.Add(Me.CmdOk)
        Me.Panel5.Location = New System.Drawing.Point(32, 216)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(272, 104)
        Me.Panel5.TabIndex = 2
        '
        'CmdExit
        '
        Me.CmdExit.Dock = System.Windows.Forms.DockStyle.Top
        Me.CmdExit.Location = New System.Drawing.Point(0, 0)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(270, 24)
        Me.CmdExit.TabIndex = 2
        Me.CmdExit.Text = "Exit"
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(102, 8)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(80, 24)
        Me.CmdClear.TabIndex = 1
        Me.CmdClear.Text = "Clear"
        '
        'CmdOk
        '
        Me.CmdOk.Location = New System.Drawing.Point(9, 8)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(80, 24)
        Me.CmdOk.TabIndex = 0
        Me.CmdOk.Text = "Ok"
        '
        'FldColumn
        '
        Me.FldColumn.AutoScroll = True
        Me.FldColumn.ColumnGap = 5
        Me.FldColumn.ColumnWidth = 100
        Me.FldColumn.DesignTImeAddFilds = New String() {Nothing}
        Me.FldColumn.ForeColor = System.Drawing.Color.Blue
        Me.FldColumn.LeftMargin = 10
        Me.FldColumn.Location = New System.Drawing.Point(8, 8)
        Me.FldColumn.MaxCount = -1
        Me.FldColumn.MaxRows = 5
        Me.FldColumn.Name = "FldColumn"
        Me.FldColumn.RowGap = 5
        Me.FldColumn.RowHeight = 18
        Me.FldColumn.Size = New System.Drawing.Size(312, 272)
        Me.FldColumn.TabIndex = 1
        Me.FldColumn.TopMargin = 10
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(842, 7)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 145
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.GrdDetails)
        Me.Panel8.Location = New System.Drawing.Point(8, 122)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(984, 494)
        Me.Panel8.TabIndex = 146
        '
        'GrdDetails
        '
        Me.GrdDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdDetails.DataSource = Nothing
        Me.GrdDetails.Location = New System.Drawing.Point(0, 0)
        Me.GrdDetails.Name = "GrdDetails"
        Me.GrdDetails.OcxState = CType(resources.GetObject("GrdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdDetails.Size = New System.Drawing.Size(982, 493)
        Me.GrdDetails.TabIndex = 0
        '
        'ButtonExit
        '
        Me.ButtonExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExit.ForeColor = System.Drawing.Color.Navy
        Me.ButtonExit.Location = New System.Drawing.Point(866, 624)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 25)
        Me.ButtonExit.TabIndex = 148
        Me.ButtonExit.Text = "Exit"
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPrint.ForeColor = System.Drawing.Color.Navy
        Me.ButtonPrint.Location = New System.Drawing.Point(782, 624)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(82, 25)
        Me.ButtonPrint.TabIndex = 147
        Me.ButtonPrint.Text = "Print"
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.LblHeading)
        Me.Panel9.Location = New System.Drawing.Point(8, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(982, 21)
        Me.Panel9.TabIndex = 149
        '
        'LblHeading
        '
        Me.LblHeading.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.LblHeading.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHeading.ForeColor = System.Drawing.Color.Navy
        Me.LblHeading.Location = New System.Drawing.Point(398, 1)
        Me.LblHeading.Name = "LblHeading"
        Me.LblHeading.Size = New System.Drawing.Size(170, 16)
        Me.LblHeading.TabIndex = 0
        Me.LblHeading.Text = "Projected Profit Report"
        Me.LblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonExportToXl
        '
        Me.ButtonExportToXl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExportToXl.ForeColor = System.Drawing.Color.Navy
        Me.ButtonExportToXl.Location = New System.Drawing.Point(682, 625)
        Me.ButtonExportToXl.Name = "ButtonExportToXl"
        Me.ButtonExportToXl.Size = New System.Drawing.Size(97, 25)
        Me.ButtonExportToXl.TabIndex = 150
        Me.ButtonExportToXl.Text = "Export To XL"
        '
        'frmProjectedProfitReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(995, 661)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonExportToXl)
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PnlFieldSelector)
        Me.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmProjectedProfitReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Selection"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.PnlBOR.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GrpCustomize.ResumeLayout(False)
        Me.PnlFieldSelector.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        CType(Me.GrdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
