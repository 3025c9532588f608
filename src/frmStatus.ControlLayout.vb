Partial Public Class frmStatus
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CboUnit = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.todt = New System.Windows.Forms.DateTimePicker
        Me.frmdt = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtdselc = New System.Windows.Forms.ComboBox
        Me.txtunit = New System.Windows.Forms.TextBox
        Me.lblunit = New System.Windows.Forms.Label
        Me.CboDiv = New System.Windows.Forms.ComboBox
        Me.cboIL = New System.Windows.Forms.ComboBox
        Me.lblTypeIL = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkOrdered = New System.Windows.Forms.CheckBox
        Me.txtType = New System.Windows.Forms.TextBox
        Me.lblType = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.lblStyle = New System.Windows.Forms.Label
        Me.txtItem = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbWise = New System.Windows.Forms.ComboBox
        Me.butExit = New System.Windows.Forms.Button
        Me.lblHeading = New System.Windows.Forms.Label
        Me.btnColumn = New System.Windows.Forms.Button
        Me.butShow = New System.Windows.Forms.Button
        Me.BtnGraph = New System.Windows.Forms.Button
        Me.chkStyle = New System.Windows.Forms.CheckBox
        Me.butClear = New System.Windows.Forms.Button
        Me.txtIPONO = New System.Windows.Forms.TextBox
        Me.lblIPONO = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblGarment = New System.Windows.Forms.Label
        Me.lblSeason = New System.Windows.Forms.Label
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.chkPending = New System.Windows.Forms.CheckBox
        Me.chkSuppress = New System.Windows.Forms.CheckBox
        Me.cmbgartype = New System.Windows.Forms.ComboBox
        Me.lblgrmtype = New System.Windows.Forms.Label
        Me.chpendingissue = New System.Windows.Forms.CheckBox
        Me.RbtnNone = New System.Windows.Forms.RadioButton
        Me.PnlRadio = New System.Windows.Forms.Panel
        Me.RbtnBaltosup = New System.Windows.Forms.RadioButton
        Me.RbtnExcess = New System.Windows.Forms.RadioButton
        Me.txtSty = New System.Windows.Forms.TextBox
        Me.lblStyle1 = New System.Windows.Forms.Label
        Me.PnlFieldSelector = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.CmdExit = New System.Windows.Forms.Button
        Me.FldColumn = New TC1.FieldSelector
        Me.Panel1.SuspendLayout()
        Me.PnlRadio.SuspendLayout()
        Me.PnlFieldSelector.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SeaShell
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CboUnit)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.todt)
        Me.Panel1.Controls.Add(Me.frmdt)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.dtdselc)
        Me.Panel1.Controls.Add(Me.txtunit)
        Me.Panel1.Controls.Add(Me.lblunit)
        Me.Panel1.Controls.Add(Me.CboDiv)
        Me.Panel1.Controls.Add(Me.cboIL)
        Me.Panel1.Controls.Add(Me.lblTypeIL)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.chkOrdered)
        Me.Panel1.Controls.Add(Me.txtType)
        Me.Panel1.Controls.Add(Me.lblType)
        Me.Panel1.Controls.Add(Me.txtStyle)
        Me.Panel1.Controls.Add(Me.lblStyle)
        Me.Panel1.Controls.Add(Me.txtItem)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cmbWise)
        Me.Panel1.Controls.Add(Me.butExit)
        Me.Panel1.Controls.Add(Me.lblHeading)
        Me.Panel1.Controls.Add(Me.btnColumn)
        Me.Panel1.Controls.Add(Me.butShow)
        Me.Panel1.Controls.Add(Me.BtnGraph)
        Me.Panel1.Controls.Add(Me.chkStyle)
        Me.Panel1.Controls.Add(Me.butClear)
        Me.Panel1.Controls.Add(Me.txtIPONO)
        Me.Panel1.Controls.Add(Me.lblIPONO)
        Me.Panel1.Controls.Add(Me.cboType)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtGarment)
        Me.Panel1.Controls.Add(Me.txtSeason)
        Me.Panel1.Controls.Add(Me.txtBuyer)
        Me.Panel1.Controls.Add(Me.txtCompany)
        Me.Panel1.Controls.Add(Me.lblGarment)
        Me.Panel1.Controls.Add(Me.lblSeason)
        Me.Panel1.Controls.Add(Me.lblBuyer)
        Me.Panel1.Controls.Add(Me.lblCompany)
        Me.Panel1.Controls.Add(Me.chkPending)
        Me.Panel1.Controls.Add(Me.chkSuppress)
        Me.Panel1.Controls.Add(Me.cmbgartype)
        Me.Panel1.Controls.Add(Me.lblgrmtype)
        Me.Panel1.Controls.Add(Me.chpendingissue)
        Me.Panel1.Controls.Add(Me.PnlRadio)
        Me.Panel1.Location = New System.Drawing.Point(192, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(424, 432)
        Me.Panel1.TabIndex = 0
        '
        'CboUnit
        '
        Me.CboUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboUnit.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboUnit.Items.AddRange(New Object() {"None", "WoUnit"})
        Me.CboUnit.Location = New System.Drawing.Point(104, 216)
        Me.CboUnit.Name = "CboUnit"
        Me.CboUnit.Size = New System.Drawing.Size(128, 22)
        Me.CboUnit.TabIndex = 96
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(272, 288)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 20)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "To"
        '
        'todt
        '
        Me.todt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.todt.Location = New System.Drawing.Point(296, 288)
        Me.todt.Name = "todt"
        Me.todt.Size = New System.Drawing.Size(80, 20)
        Me.todt.TabIndex = 94
        '
        'frmdt
        '
        Me.frmdt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.frmdt.Location = New System.Drawing.Point(192, 288)
        Me.frmdt.Name = "frmdt"
        Me.frmdt.Size = New System.Drawing.Size(80, 20)
        Me.frmdt.TabIndex = 93
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(24, 288)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 20)
        Me.Label5.TabIndex = 92
        Me.Label5.Text = "Date"
        '
        'dtdselc
        '
        Me.dtdselc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dtdselc.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtdselc.Items.AddRange(New Object() {"None", "ShipDt", "FacDelDt", "WoDelDt"})
        Me.dtdselc.Location = New System.Drawing.Point(104, 288)
        Me.dtdselc.Name = "dtdselc"
        Me.dtdselc.Size = New System.Drawing.Size(88, 22)
        Me.dtdselc.TabIndex = 91
        '
        'txtunit
        '
        Me.txtunit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtunit.Location = New System.Drawing.Point(240, 217)
        Me.txtunit.Name = "txtunit"
        Me.txtunit.Size = New System.Drawing.Size(152, 20)
        Me.txtunit.TabIndex = 90
        Me.txtunit.Text = ""
        '
        'lblunit
        '
        Me.lblunit.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblunit.ForeColor = System.Drawing.Color.Navy
        Me.lblunit.Location = New System.Drawing.Point(24, 216)
        Me.lblunit.Name = "lblunit"
        Me.lblunit.Size = New System.Drawing.Size(56, 20)
        Me.lblunit.TabIndex = 89
        Me.lblunit.Text = "Unit"
        '
        'CboDiv
        '
        Me.CboDiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDiv.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboDiv.Location = New System.Drawing.Point(104, 112)
        Me.CboDiv.Name = "CboDiv"
        Me.CboDiv.Size = New System.Drawing.Size(104, 22)
        Me.CboDiv.TabIndex = 8
        '
        'cboIL
        '
        Me.cboIL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIL.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIL.Items.AddRange(New Object() {"All", "Local", "Imported"})
        Me.cboIL.Location = New System.Drawing.Point(280, 192)
        Me.cboIL.Name = "cboIL"
        Me.cboIL.Size = New System.Drawing.Size(112, 22)
        Me.cboIL.TabIndex = 16
        '
        'lblTypeIL
        '
        Me.lblTypeIL.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeIL.ForeColor = System.Drawing.Color.Navy
        Me.lblTypeIL.Location = New System.Drawing.Point(224, 192)
        Me.lblTypeIL.Name = "lblTypeIL"
        Me.lblTypeIL.Size = New System.Drawing.Size(56, 20)
        Me.lblTypeIL.TabIndex = 80
        Me.lblTypeIL.Text = "Source"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(24, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 20)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "Division"
        '
        'chkOrdered
        '
        Me.chkOrdered.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkOrdered.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOrdered.ForeColor = System.Drawing.Color.Navy
        Me.chkOrdered.Location = New System.Drawing.Point(208, 344)
        Me.chkOrdered.Name = "chkOrdered"
        Me.chkOrdered.Size = New System.Drawing.Size(112, 24)
        Me.chkOrdered.TabIndex = 23
        Me.chkOrdered.Text = "Ordered Orders"
        '
        'txtType
        '
        Me.txtType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtType.Location = New System.Drawing.Point(104, 240)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(288, 20)
        Me.txtType.TabIndex = 18
        Me.txtType.Text = ""
        '
        'lblType
        '
        Me.lblType.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.Color.Navy
        Me.lblType.Location = New System.Drawing.Point(24, 240)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(48, 20)
        Me.lblType.TabIndex = 17
        Me.lblType.Text = "Type"
        '
        'txtStyle
        '
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Location = New System.Drawing.Point(104, 140)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(288, 20)
        Me.txtStyle.TabIndex = 11
        Me.txtStyle.Text = ""
        '
        'lblStyle
        '
        Me.lblStyle.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStyle.ForeColor = System.Drawing.Color.Navy
        Me.lblStyle.Location = New System.Drawing.Point(24, 140)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(80, 20)
        Me.lblStyle.TabIndex = 10
        Me.lblStyle.Text = "Style"
        '
        'txtItem
        '
        Me.txtItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItem.Location = New System.Drawing.Point(104, 264)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(288, 20)
        Me.txtItem.TabIndex = 20
        Me.txtItem.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(24, 264)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 20)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Item"
        '
        'cmbWise
        '
        Me.cmbWise.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWise.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWise.Items.AddRange(New Object() {"None", "Stylewise", "Itemwise"})
        Me.cmbWise.Location = New System.Drawing.Point(8, 376)
        Me.cmbWise.Name = "cmbWise"
        Me.cmbWise.Size = New System.Drawing.Size(136, 22)
        Me.cmbWise.TabIndex = 24
        '
        'butExit
        '
        Me.butExit.BackColor = System.Drawing.Color.SteelBlue
        Me.butExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.butExit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butExit.Location = New System.Drawing.Point(384, 0)
        Me.butExit.Name = "butExit"
        Me.butExit.Size = New System.Drawing.Size(40, 24)
        Me.butExit.TabIndex = 65
        Me.butExit.Text = "E&xit"
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.SteelBlue
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Location = New System.Drawing.Point(-1, -1)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(425, 25)
        Me.lblHeading.TabIndex = 68
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnColumn
        '
        Me.btnColumn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnColumn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColumn.Location = New System.Drawing.Point(64, 400)
        Me.btnColumn.Name = "btnColumn"
        Me.btnColumn.Size = New System.Drawing.Size(296, 24)
        Me.btnColumn.TabIndex = 27
        Me.btnColumn.Text = "Customize Title"
        '
        'butShow
        '
        Me.butShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.butShow.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butShow.Location = New System.Drawing.Point(240, 376)
        Me.butShow.Name = "butShow"
        Me.butShow.Size = New System.Drawing.Size(64, 20)
        Me.butShow.TabIndex = 25
        Me.butShow.Text = "&Report"
        '
        'BtnGraph
        '
        Me.BtnGraph.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnGraph.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGraph.Location = New System.Drawing.Point(160, 376)
        Me.BtnGraph.Name = "BtnGraph"
        Me.BtnGraph.Size = New System.Drawing.Size(72, 20)
        Me.BtnGraph.TabIndex = 25
        Me.BtnGraph.Text = "&Sheet"
        '
        'chkStyle
        '
        Me.chkStyle.Location = New System.Drawing.Point(56, 376)
        Me.chkStyle.Name = "chkStyle"
        Me.chkStyle.Size = New System.Drawing.Size(48, 16)
        Me.chkStyle.TabIndex = 66
        Me.chkStyle.Text = "Style"
        '
        'butClear
        '
        Me.butClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.butClear.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClear.Location = New System.Drawing.Point(312, 376)
        Me.butClear.Name = "butClear"
        Me.butClear.Size = New System.Drawing.Size(64, 20)
        Me.butClear.TabIndex = 26
        Me.butClear.Text = "C&lear"
        '
        'txtIPONO
        '
        Me.txtIPONO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIPONO.Location = New System.Drawing.Point(104, 190)
        Me.txtIPONO.Name = "txtIPONO"
        Me.txtIPONO.Size = New System.Drawing.Size(104, 20)
        Me.txtIPONO.TabIndex = 15
        Me.txtIPONO.Text = ""
        '
        'lblIPONO
        '
        Me.lblIPONO.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPONO.ForeColor = System.Drawing.Color.Navy
        Me.lblIPONO.Location = New System.Drawing.Point(24, 188)
        Me.lblIPONO.Name = "lblIPONO"
        Me.lblIPONO.Size = New System.Drawing.Size(88, 20)
        Me.lblIPONO.TabIndex = 14
        Me.lblIPONO.Text = "IPO NO"
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.Items.AddRange(New Object() {"Bulk", "Sample", "JobOrder"})
        Me.cboType.Location = New System.Drawing.Point(304, 88)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(88, 22)
        Me.cboType.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(232, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 24)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Ord.Type"
        '
        'txtGarment
        '
        Me.txtGarment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarment.Location = New System.Drawing.Point(104, 165)
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.Size = New System.Drawing.Size(288, 20)
        Me.txtGarment.TabIndex = 13
        Me.txtGarment.Text = ""
        '
        'txtSeason
        '
        Me.txtSeason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeason.Location = New System.Drawing.Point(104, 90)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(104, 20)
        Me.txtSeason.TabIndex = 6
        Me.txtSeason.Text = ""
        '
        'txtBuyer
        '
        Me.txtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyer.Location = New System.Drawing.Point(104, 65)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(288, 20)
        Me.txtBuyer.TabIndex = 4
        Me.txtBuyer.Text = ""
        '
        'txtCompany
        '
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(104, 40)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(288, 20)
        Me.txtCompany.TabIndex = 2
        Me.txtCompany.Text = ""
        '
        'lblGarment
        '
        Me.lblGarment.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGarment.ForeColor = System.Drawing.Color.Navy
        Me.lblGarment.Location = New System.Drawing.Point(24, 164)
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.Size = New System.Drawing.Size(80, 20)
        Me.lblGarment.TabIndex = 12
        Me.lblGarment.Text = "Garment"
        '
        'lblSeason
        '
        Me.lblSeason.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeason.ForeColor = System.Drawing.Color.Navy
        Me.lblSeason.Location = New System.Drawing.Point(24, 92)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(56, 20)
        Me.lblSeason.TabIndex = 5
        Me.lblSeason.Text = "Season"
        '
        'lblBuyer
        '
        Me.lblBuyer.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.Navy
        Me.lblBuyer.Location = New System.Drawing.Point(24, 68)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(48, 20)
        Me.lblBuyer.TabIndex = 3
        Me.lblBuyer.Text = "Buyer"
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Navy
        Me.lblCompany.Location = New System.Drawing.Point(24, 40)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(80, 24)
        Me.lblCompany.TabIndex = 1
        Me.lblCompany.Text = "Company"
        '
        'chkPending
        '
        Me.chkPending.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkPending.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPending.ForeColor = System.Drawing.Color.Navy
        Me.chkPending.Location = New System.Drawing.Point(96, 344)
        Me.chkPending.Name = "chkPending"
        Me.chkPending.Size = New System.Drawing.Size(112, 24)
        Me.chkPending.TabIndex = 22
        Me.chkPending.Text = "Pending Orders"
        '
        'chkSuppress
        '
        Me.chkSuppress.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkSuppress.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSuppress.ForeColor = System.Drawing.Color.SaddleBrown
        Me.chkSuppress.Location = New System.Drawing.Point(8, 344)
        Me.chkSuppress.Name = "chkSuppress"
        Me.chkSuppress.Size = New System.Drawing.Size(88, 32)
        Me.chkSuppress.TabIndex = 21
        Me.chkSuppress.Text = "Suppress Duplicates"
        '
        'cmbgartype
        '
        Me.cmbgartype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbgartype.Items.AddRange(New Object() {"All", "Woven", "Knitted", "Leather", "Others"})
        Me.cmbgartype.Location = New System.Drawing.Point(304, 112)
        Me.cmbgartype.Name = "cmbgartype"
        Me.cmbgartype.Size = New System.Drawing.Size(88, 21)
        Me.cmbgartype.TabIndex = 9
        '
        'lblgrmtype
        '
        Me.lblgrmtype.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgrmtype.ForeColor = System.Drawing.Color.Navy
        Me.lblgrmtype.Location = New System.Drawing.Point(208, 112)
        Me.lblgrmtype.Name = "lblgrmtype"
        Me.lblgrmtype.Size = New System.Drawing.Size(96, 20)
        Me.lblgrmtype.TabIndex = 87
        Me.lblgrmtype.Text = "Garment Type"
        '
        'chpendingissue
        '
        Me.chpendingissue.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chpendingissue.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chpendingissue.ForeColor = System.Drawing.Color.Navy
        Me.chpendingissue.Location = New System.Drawing.Point(320, 344)
        Me.chpendingissue.Name = "chpendingissue"
        Me.chpendingissue.TabIndex = 88
        Me.chpendingissue.Text = "Pending Issue"
        '
        'RbtnNone
        '
        Me.RbtnNone.AccessibleName = ""
        Me.RbtnNone.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtnNone.ForeColor = System.Drawing.Color.Maroon
        Me.RbtnNone.Location = New System.Drawing.Point(8, 8)
        Me.RbtnNone.Name = "RbtnNone"
        Me.RbtnNone.Size = New System.Drawing.Size(56, 16)
        Me.RbtnNone.TabIndex = 0
        Me.RbtnNone.Text = "None"
        '
        'PnlRadio
        '
        Me.PnlRadio.Controls.Add(Me.RbtnBaltosup)
        Me.PnlRadio.Controls.Add(Me.RbtnExcess)
        Me.PnlRadio.Controls.Add(Me.RbtnNone)
        Me.PnlRadio.Location = New System.Drawing.Point(104, 312)
        Me.PnlRadio.Name = "PnlRadio"
        Me.PnlRadio.Size = New System.Drawing.Size(280, 32)
        Me.PnlRadio.TabIndex = 97
        '
        'RbtnBaltosup
        '
        Me.RbtnBaltosup.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtnBaltosup.ForeColor = System.Drawing.Color.Maroon
        Me.RbtnBaltosup.Location = New System.Drawing.Point(192, 8)
        Me.RbtnBaltosup.Name = "RbtnBaltosup"
        Me.RbtnBaltosup.Size = New System.Drawing.Size(80, 16)
        Me.RbtnBaltosup.TabIndex = 99
        Me.RbtnBaltosup.Text = "BaltoSupp"
        '
        'RbtnExcess
        '
        Me.RbtnExcess.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtnExcess.ForeColor = System.Drawing.Color.Maroon
        Me.RbtnExcess.Location = New System.Drawing.Point(88, 8)
        Me.RbtnExcess.Name = "RbtnExcess"
        Me.RbtnExcess.Size = New System.Drawing.Size(96, 16)
        Me.RbtnExcess.TabIndex = 98
        Me.RbtnExcess.Text = "Excess Issued"
        '
        'txtSty
        '
        Me.txtSty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSty.Location = New System.Drawing.Point(120, 112)
        Me.txtSty.Name = "txtSty"
        Me.txtSty.Size = New System.Drawing.Size(230, 20)
        Me.txtSty.TabIndex = 46
        Me.txtSty.Text = ""
        Me.txtSty.Visible = False
        '
        'lblStyle1
        '
        Me.lblStyle1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStyle1.ForeColor = System.Drawing.Color.Navy
        Me.lblStyle1.Location = New System.Drawing.Point(24, 112)
        Me.lblStyle1.Name = "lblStyle1"
        Me.lblStyle1.Size = New System.Drawing.Size(96, 20)
        Me.lblStyle1.TabIndex = 45
        Me.lblStyle1.Text = "OrdNo/Style"
        Me.lblStyle1.Visible = False
        '
        'PnlFieldSelector
        '
        Me.PnlFieldSelector.BackColor = System.Drawing.Color.SeaShell
        Me.PnlFieldSelector.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlFieldSelector.Controls.Add(Me.Panel5)
        Me.PnlFieldSelector.Controls.Add(Me.FldColumn)
        Me.PnlFieldSelector.Location = New System.Drawing.Point(240, 88)
        Me.PnlFieldSelector.Name = "PnlFieldSelector"
        Me.PnlFieldSelector.Size = New System.Drawing.Size(328, 336)
        Me.PnlFieldSelector.TabIndex = 2
        Me.PnlFieldSelector.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.CmdExit)
        Me.Panel5.Location = New System.Drawing.Point(0, 296)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(328, 40)
        Me.Panel5.TabIndex = 2
        '
        'CmdExit
        '
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdExit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.Location = New System.Drawing.Point(120, 8)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(80, 24)
        Me.CmdExit.TabIndex = 2
        Me.CmdExit.Text = "Back"
        '
        'FldColumn
        '
        Me.FldColumn.AutoScroll = True
        Me.FldColumn.ColumnGap = 5
        Me.FldColumn.ColumnWidth = 100
        Me.FldColumn.DesignTImeAddFilds = New String() {Nothing}
        Me.FldColumn.ForeColor = System.Drawing.Color.Blue
        Me.FldColumn.LeftMargin = 10
        Me.FldColumn.Location = New System.Drawing.Point(8, 0)
        Me.FldColumn.MaxCount = -1
        Me.FldColumn.MaxRows = 5
        Me.FldColumn.Name = "FldColumn"
        Me.FldColumn.RowGap = 5
        Me.FldColumn.RowHeight = 18
        Me.FldColumn.Size = New System.Drawing.Size(312, 296)
        Me.FldColumn.TabIndex = 1
        Me.FldColumn.TopMargin = 10
        '
        'frmStatus
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(744, 469)
        Me.Controls.Add(Me.lblStyle1)
        Me.Controls.Add(Me.txtSty)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PnlFieldSelector)
        Me.Name = "frmStatus"
        Me.Text = "frmStatus"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.PnlRadio.ResumeLayout(False)
        Me.PnlFieldSelector.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
