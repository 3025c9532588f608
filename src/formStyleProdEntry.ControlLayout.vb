Imports System.Data.SqlClient
Imports ADODB

Partial Public Class formStyleProdEntry
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblProcess = New System.Windows.Forms.Label
        Me.lblMode = New System.Windows.Forms.Label
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lblSeason = New System.Windows.Forms.Label
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.lblProdUnit = New System.Windows.Forms.Label
        Me.txtProdUnit = New System.Windows.Forms.TextBox
        Me.chkHold = New System.Windows.Forms.CheckBox
        Me.Lbprocess = New System.Windows.Forms.Label
        Me.TxtProcess = New System.Windows.Forms.TextBox
        Me.Lbstyle = New System.Windows.Forms.Label
        Me.TxtStyleh = New System.Windows.Forms.TextBox
        Me.lblIpoNo = New System.Windows.Forms.Label
        Me.txtIpoNo = New System.Windows.Forms.TextBox
        Me.BtnExecute = New System.Windows.Forms.Button
        Me.grpWoNo = New System.Windows.Forms.GroupBox
        Me.lstWono = New System.Windows.Forms.ListView
        Me.grpTop = New System.Windows.Forms.GroupBox
        Me.lblIpoNo2 = New System.Windows.Forms.LinkLabel
        Me.txtIpoNo2 = New System.Windows.Forms.TextBox
        Me.lblOrderNo = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.lblWoDt = New System.Windows.Forms.Label
        Me.txtWoDate = New System.Windows.Forms.TextBox
        Me.lblGarment = New System.Windows.Forms.Label
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.lblArtNo = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.lblUnit = New System.Windows.Forms.LinkLabel
        Me.txtUnit = New System.Windows.Forms.TextBox
        Me.gptMid = New System.Windows.Forms.GroupBox
        Me.lblPoNo = New System.Windows.Forms.LinkLabel
        Me.txtProdNo = New System.Windows.Forms.TextBox
        Me.lblPoDt = New System.Windows.Forms.Label
        Me.dtpProdDt = New System.Windows.Forms.DateTimePicker
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optSize = New System.Windows.Forms.RadioButton
        Me.optColor = New System.Windows.Forms.RadioButton
        Me.optRegular = New System.Windows.Forms.RadioButton
        Me.OptAdditional = New System.Windows.Forms.RadioButton
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.lblpresent = New System.Windows.Forms.Label
        Me.TxtPresent = New System.Windows.Forms.TextBox
        Me.lblabsent = New System.Windows.Forms.Label
        Me.Txtabsent = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCurrUnit = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtIssUnit = New System.Windows.Forms.TextBox
        Me.chkAuto = New System.Windows.Forms.CheckBox
        Me.lblEnterQty = New System.Windows.Forms.Label
        Me.txtEnterQty = New System.Windows.Forms.TextBox
        Me.lblRetQty = New System.Windows.Forms.Label
        Me.txtRetQty = New System.Windows.Forms.TextBox
        Me.grdDetails = New AxFPSpread.AxvaSpread
        Me.Panel2.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.grpWoNo.SuspendLayout()
        Me.grpTop.SuspendLayout()
        Me.gptMid.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.ImageIndex = 0
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Text = "New"
        Me.ToolBarButton7.Tag = "Add"
        Me.ToolBarButton7.ToolTipText = "Add New Record"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 1
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Text = "Edit"
        Me.ToolBarButton1.Tag = "Edit"
        Me.ToolBarButton1.ToolTipText = "Modify"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 2
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Text = "Delete"
        Me.ToolBarButton2.Tag = "Delete"
        Me.ToolBarButton2.ToolTipText = "Delete"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = ""
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.ImageIndex = 3
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Text = "Save"
        Me.ToolBarButton4.Tag = "Save"
        Me.ToolBarButton4.ToolTipText = "Save Record"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 4
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Text = "Cancel"
        Me.ToolBarButton5.Tag = "Mode"
        Me.ToolBarButton5.ToolTipText = "Cancel"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = ""
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Text = "Close"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.ToolTipText = "Exit"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Text = "Print"
        Me.ToolBarButton9.Tag = "Print"
        Me.ToolBarButton9.ToolTipText = "Print"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = ""
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton7, Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(44, 35)
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.Size = New System.Drawing.Size(940, 42)
        Me.tbrGeneral.TabIndex = 0
        Me.tbrGeneral.ShowToolTips = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblMode)
        Me.Panel2.Controls.Add(Me.lblProcess)
        Me.Panel2.Location = New System.Drawing.Point(0, 44)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(940, 26)
        Me.Panel2.TabIndex = 5
        '
        'lblProcess
        '
        Me.lblProcess.Font = New System.Drawing.Font("Trebuchet MS", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcess.ForeColor = System.Drawing.Color.Yellow
        Me.lblProcess.Location = New System.Drawing.Point(6, 1)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.Size = New System.Drawing.Size(400, 22)
        Me.lblProcess.TabIndex = 0
        Me.lblProcess.Text = "Production Entry"
        '
        'lblMode
        '
        Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.White
        Me.lblMode.Location = New System.Drawing.Point(530, 4)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(400, 16)
        Me.lblMode.TabIndex = 1
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMode.Text = "Mode"
        '
        'pnlTop
        '
        Me.pnlTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTop.Controls.Add(Me.BtnExecute)
        Me.pnlTop.Controls.Add(Me.txtIpoNo)
        Me.pnlTop.Controls.Add(Me.lblIpoNo)
        Me.pnlTop.Controls.Add(Me.TxtStyleh)
        Me.pnlTop.Controls.Add(Me.Lbstyle)
        Me.pnlTop.Controls.Add(Me.TxtProcess)
        Me.pnlTop.Controls.Add(Me.Lbprocess)
        Me.pnlTop.Controls.Add(Me.chkHold)
        Me.pnlTop.Controls.Add(Me.txtProdUnit)
        Me.pnlTop.Controls.Add(Me.lblProdUnit)
        Me.pnlTop.Controls.Add(Me.txtSeason)
        Me.pnlTop.Controls.Add(Me.lblSeason)
        Me.pnlTop.Controls.Add(Me.txtBuyer)
        Me.pnlTop.Controls.Add(Me.lblBuyer)
        Me.pnlTop.Location = New System.Drawing.Point(8, 74)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(924, 60)
        Me.pnlTop.TabIndex = 1
        '
        'lblBuyer
        '
        Me.lblBuyer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBuyer.Location = New System.Drawing.Point(8, 9)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(64, 16)
        Me.lblBuyer.TabIndex = 0
        Me.lblBuyer.Text = "Buyer"
        '
        'txtBuyer
        '
        Me.txtBuyer.Location = New System.Drawing.Point(76, 6)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(200, 20)
        Me.txtBuyer.TabIndex = 1
        '
        'lblSeason
        '
        Me.lblSeason.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSeason.Location = New System.Drawing.Point(290, 9)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(56, 16)
        Me.lblSeason.TabIndex = 2
        Me.lblSeason.Text = "Season"
        '
        'txtSeason
        '
        Me.txtSeason.Location = New System.Drawing.Point(350, 6)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(150, 20)
        Me.txtSeason.TabIndex = 3
        '
        'lblProdUnit
        '
        Me.lblProdUnit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProdUnit.Location = New System.Drawing.Point(516, 9)
        Me.lblProdUnit.Name = "lblProdUnit"
        Me.lblProdUnit.Size = New System.Drawing.Size(64, 16)
        Me.lblProdUnit.TabIndex = 4
        Me.lblProdUnit.Text = "Prod. Unit"
        '
        'txtProdUnit
        '
        Me.txtProdUnit.Location = New System.Drawing.Point(584, 6)
        Me.txtProdUnit.Name = "txtProdUnit"
        Me.txtProdUnit.Size = New System.Drawing.Size(200, 20)
        Me.txtProdUnit.TabIndex = 5
        '
        'chkHold
        '
        Me.chkHold.Location = New System.Drawing.Point(820, 6)
        Me.chkHold.Name = "chkHold"
        Me.chkHold.Size = New System.Drawing.Size(90, 20)
        Me.chkHold.TabIndex = 6
        Me.chkHold.Text = "Hold"
        '
        'Lbprocess
        '
        Me.Lbprocess.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbprocess.Location = New System.Drawing.Point(8, 35)
        Me.Lbprocess.Name = "Lbprocess"
        Me.Lbprocess.Size = New System.Drawing.Size(64, 16)
        Me.Lbprocess.TabIndex = 7
        Me.Lbprocess.Text = "Process"
        '
        'TxtProcess
        '
        Me.TxtProcess.Location = New System.Drawing.Point(76, 32)
        Me.TxtProcess.Name = "TxtProcess"
        Me.TxtProcess.Size = New System.Drawing.Size(200, 20)
        Me.TxtProcess.TabIndex = 8
        '
        'Lbstyle
        '
        Me.Lbstyle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbstyle.Location = New System.Drawing.Point(290, 35)
        Me.Lbstyle.Name = "Lbstyle"
        Me.Lbstyle.Size = New System.Drawing.Size(56, 16)
        Me.Lbstyle.TabIndex = 9
        Me.Lbstyle.Text = "Style"
        '
        'TxtStyleh
        '
        Me.TxtStyleh.Location = New System.Drawing.Point(350, 32)
        Me.TxtStyleh.Name = "TxtStyleh"
        Me.TxtStyleh.Size = New System.Drawing.Size(150, 20)
        Me.TxtStyleh.TabIndex = 10
        '
        'lblIpoNo
        '
        Me.lblIpoNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIpoNo.Location = New System.Drawing.Point(516, 35)
        Me.lblIpoNo.Name = "lblIpoNo"
        Me.lblIpoNo.Size = New System.Drawing.Size(64, 16)
        Me.lblIpoNo.TabIndex = 11
        Me.lblIpoNo.Text = "IPO No"
        '
        'txtIpoNo
        '
        Me.txtIpoNo.Location = New System.Drawing.Point(584, 32)
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.Size = New System.Drawing.Size(100, 20)
        Me.txtIpoNo.TabIndex = 12
        '
        'BtnExecute
        '
        Me.BtnExecute.Location = New System.Drawing.Point(820, 30)
        Me.BtnExecute.Name = "BtnExecute"
        Me.BtnExecute.Size = New System.Drawing.Size(90, 24)
        Me.BtnExecute.TabIndex = 13
        Me.BtnExecute.Text = "Execute"
        '
        'grpWoNo
        '
        Me.grpWoNo.Controls.Add(Me.lstWono)
        Me.grpWoNo.Location = New System.Drawing.Point(8, 138)
        Me.grpWoNo.Name = "grpWoNo"
        Me.grpWoNo.Size = New System.Drawing.Size(142, 232)
        Me.grpWoNo.TabIndex = 2
        Me.grpWoNo.Text = "Wo No"
        '
        'lstWono
        '
        Me.lstWono.FullRowSelect = True
        Me.lstWono.HideSelection = False
        Me.lstWono.MultiSelect = False
        Me.lstWono.Location = New System.Drawing.Point(8, 18)
        Me.lstWono.Name = "lstWono"
        Me.lstWono.Size = New System.Drawing.Size(126, 206)
        Me.lstWono.TabIndex = 0
        Me.lstWono.View = System.Windows.Forms.View.Details
        '
        'grpTop
        '
        Me.grpTop.Controls.Add(Me.txtUnit)
        Me.grpTop.Controls.Add(Me.lblUnit)
        Me.grpTop.Controls.Add(Me.txtStyle)
        Me.grpTop.Controls.Add(Me.lblArtNo)
        Me.grpTop.Controls.Add(Me.txtGarment)
        Me.grpTop.Controls.Add(Me.lblGarment)
        Me.grpTop.Controls.Add(Me.txtWoDate)
        Me.grpTop.Controls.Add(Me.lblWoDt)
        Me.grpTop.Controls.Add(Me.txtOrderNo)
        Me.grpTop.Controls.Add(Me.lblOrderNo)
        Me.grpTop.Controls.Add(Me.txtIpoNo2)
        Me.grpTop.Controls.Add(Me.lblIpoNo2)
        Me.grpTop.Location = New System.Drawing.Point(156, 138)
        Me.grpTop.Name = "grpTop"
        Me.grpTop.Size = New System.Drawing.Size(776, 76)
        Me.grpTop.TabIndex = 3
        Me.grpTop.Text = "Work Order"
        '
        'lblIpoNo2
        '
        Me.lblIpoNo2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblIpoNo2.Location = New System.Drawing.Point(10, 23)
        Me.lblIpoNo2.Name = "lblIpoNo2"
        Me.lblIpoNo2.Size = New System.Drawing.Size(64, 16)
        Me.lblIpoNo2.TabIndex = 0
        Me.lblIpoNo2.Text = "IPO No"
        '
        'txtIpoNo2
        '
        Me.txtIpoNo2.ReadOnly = True
        Me.txtIpoNo2.TabStop = False
        Me.txtIpoNo2.Location = New System.Drawing.Point(78, 20)
        Me.txtIpoNo2.Name = "txtIpoNo2"
        Me.txtIpoNo2.Size = New System.Drawing.Size(120, 20)
        Me.txtIpoNo2.TabIndex = 1
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Location = New System.Drawing.Point(210, 23)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(60, 16)
        Me.lblOrderNo.TabIndex = 2
        Me.lblOrderNo.Text = "Order No"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.ReadOnly = True
        Me.txtOrderNo.TabStop = False
        Me.txtOrderNo.Location = New System.Drawing.Point(274, 20)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(170, 20)
        Me.txtOrderNo.TabIndex = 3
        '
        'lblWoDt
        '
        Me.lblWoDt.Location = New System.Drawing.Point(460, 23)
        Me.lblWoDt.Name = "lblWoDt"
        Me.lblWoDt.Size = New System.Drawing.Size(60, 16)
        Me.lblWoDt.TabIndex = 4
        Me.lblWoDt.Text = "WO Date"
        '
        'txtWoDate
        '
        Me.txtWoDate.ReadOnly = True
        Me.txtWoDate.TabStop = False
        Me.txtWoDate.Location = New System.Drawing.Point(524, 20)
        Me.txtWoDate.Name = "txtWoDate"
        Me.txtWoDate.Size = New System.Drawing.Size(120, 20)
        Me.txtWoDate.TabIndex = 5
        '
        'lblGarment
        '
        Me.lblGarment.Location = New System.Drawing.Point(10, 49)
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.Size = New System.Drawing.Size(64, 16)
        Me.lblGarment.TabIndex = 6
        Me.lblGarment.Text = "Garment"
        '
        'txtGarment
        '
        Me.txtGarment.ReadOnly = True
        Me.txtGarment.TabStop = False
        Me.txtGarment.Location = New System.Drawing.Point(78, 46)
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.Size = New System.Drawing.Size(120, 20)
        Me.txtGarment.TabIndex = 7
        '
        'lblArtNo
        '
        Me.lblArtNo.Location = New System.Drawing.Point(210, 49)
        Me.lblArtNo.Name = "lblArtNo"
        Me.lblArtNo.Size = New System.Drawing.Size(60, 16)
        Me.lblArtNo.TabIndex = 8
        Me.lblArtNo.Text = "Art No"
        '
        'txtStyle
        '
        Me.txtStyle.ReadOnly = True
        Me.txtStyle.TabStop = False
        Me.txtStyle.Location = New System.Drawing.Point(274, 46)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(170, 20)
        Me.txtStyle.TabIndex = 9
        '
        'lblUnit
        '
        Me.lblUnit.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblUnit.Location = New System.Drawing.Point(460, 49)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(60, 16)
        Me.lblUnit.TabIndex = 10
        Me.lblUnit.Text = "Unit"
        '
        'txtUnit
        '
        Me.txtUnit.ReadOnly = True
        Me.txtUnit.TabStop = False
        Me.txtUnit.Location = New System.Drawing.Point(524, 46)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(200, 20)
        Me.txtUnit.TabIndex = 11
        '
        'gptMid
        '
        Me.gptMid.Controls.Add(Me.txtRetQty)
        Me.gptMid.Controls.Add(Me.lblRetQty)
        Me.gptMid.Controls.Add(Me.txtEnterQty)
        Me.gptMid.Controls.Add(Me.lblEnterQty)
        Me.gptMid.Controls.Add(Me.chkAuto)
        Me.gptMid.Controls.Add(Me.txtIssUnit)
        Me.gptMid.Controls.Add(Me.Label2)
        Me.gptMid.Controls.Add(Me.txtCurrUnit)
        Me.gptMid.Controls.Add(Me.Label1)
        Me.gptMid.Controls.Add(Me.Txtabsent)
        Me.gptMid.Controls.Add(Me.lblabsent)
        Me.gptMid.Controls.Add(Me.TxtPresent)
        Me.gptMid.Controls.Add(Me.lblpresent)
        Me.gptMid.Controls.Add(Me.txtRemarks)
        Me.gptMid.Controls.Add(Me.lblRemarks)
        Me.gptMid.Controls.Add(Me.OptAdditional)
        Me.gptMid.Controls.Add(Me.optRegular)
        Me.gptMid.Controls.Add(Me.Panel1)
        Me.gptMid.Controls.Add(Me.dtpProdDt)
        Me.gptMid.Controls.Add(Me.lblPoDt)
        Me.gptMid.Controls.Add(Me.txtProdNo)
        Me.gptMid.Controls.Add(Me.lblPoNo)
        Me.gptMid.Location = New System.Drawing.Point(156, 218)
        Me.gptMid.Name = "gptMid"
        Me.gptMid.Size = New System.Drawing.Size(776, 152)
        Me.gptMid.TabIndex = 4
        Me.gptMid.Text = "Production"
        '
        'lblPoNo
        '
        Me.lblPoNo.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPoNo.Location = New System.Drawing.Point(10, 23)
        Me.lblPoNo.Name = "lblPoNo"
        Me.lblPoNo.Size = New System.Drawing.Size(96, 16)
        Me.lblPoNo.TabIndex = 0
        Me.lblPoNo.Text = "Production No"
        '
        'txtProdNo
        '
        Me.txtProdNo.Location = New System.Drawing.Point(110, 20)
        Me.txtProdNo.Name = "txtProdNo"
        Me.txtProdNo.Size = New System.Drawing.Size(100, 20)
        Me.txtProdNo.TabIndex = 1
        '
        'lblPoDt
        '
        Me.lblPoDt.Location = New System.Drawing.Point(224, 23)
        Me.lblPoDt.Name = "lblPoDt"
        Me.lblPoDt.Size = New System.Drawing.Size(36, 16)
        Me.lblPoDt.TabIndex = 2
        Me.lblPoDt.Text = "Date"
        '
        'dtpProdDt
        '
        Me.dtpProdDt.CustomFormat = "dd/MM/yyyy"
        Me.dtpProdDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpProdDt.Location = New System.Drawing.Point(264, 20)
        Me.dtpProdDt.Name = "dtpProdDt"
        Me.dtpProdDt.Size = New System.Drawing.Size(110, 20)
        Me.dtpProdDt.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optColor)
        Me.Panel1.Controls.Add(Me.optSize)
        Me.Panel1.Location = New System.Drawing.Point(388, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(150, 24)
        Me.Panel1.TabIndex = 4
        '
        'optSize
        '
        Me.optSize.Location = New System.Drawing.Point(4, 2)
        Me.optSize.Name = "optSize"
        Me.optSize.Size = New System.Drawing.Size(70, 20)
        Me.optSize.TabIndex = 0
        Me.optSize.Text = "Size"
        '
        'optColor
        '
        Me.optColor.Location = New System.Drawing.Point(76, 2)
        Me.optColor.Name = "optColor"
        Me.optColor.Size = New System.Drawing.Size(70, 20)
        Me.optColor.TabIndex = 1
        Me.optColor.Text = "Color"
        '
        'optRegular
        '
        Me.optRegular.Location = New System.Drawing.Point(550, 20)
        Me.optRegular.Name = "optRegular"
        Me.optRegular.Size = New System.Drawing.Size(90, 20)
        Me.optRegular.TabIndex = 5
        Me.optRegular.Text = "Regular"
        '
        'OptAdditional
        '
        Me.OptAdditional.Location = New System.Drawing.Point(644, 20)
        Me.OptAdditional.Name = "OptAdditional"
        Me.OptAdditional.Size = New System.Drawing.Size(110, 20)
        Me.OptAdditional.TabIndex = 6
        Me.OptAdditional.Text = "Additional"
        '
        'lblRemarks
        '
        Me.lblRemarks.Location = New System.Drawing.Point(10, 51)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(96, 16)
        Me.lblRemarks.TabIndex = 7
        Me.lblRemarks.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(110, 48)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(400, 20)
        Me.txtRemarks.TabIndex = 8
        '
        'lblpresent
        '
        Me.lblpresent.Location = New System.Drawing.Point(524, 51)
        Me.lblpresent.Name = "lblpresent"
        Me.lblpresent.Size = New System.Drawing.Size(52, 16)
        Me.lblpresent.TabIndex = 9
        Me.lblpresent.Text = "Present"
        '
        'TxtPresent
        '
        Me.TxtPresent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtPresent.Location = New System.Drawing.Point(580, 48)
        Me.TxtPresent.Name = "TxtPresent"
        Me.TxtPresent.Size = New System.Drawing.Size(50, 20)
        Me.TxtPresent.TabIndex = 10
        '
        'lblabsent
        '
        Me.lblabsent.Location = New System.Drawing.Point(640, 51)
        Me.lblabsent.Name = "lblabsent"
        Me.lblabsent.Size = New System.Drawing.Size(66, 16)
        Me.lblabsent.TabIndex = 11
        Me.lblabsent.Text = "Total Emp."
        '
        'Txtabsent
        '
        Me.Txtabsent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txtabsent.Location = New System.Drawing.Point(710, 48)
        Me.Txtabsent.Name = "Txtabsent"
        Me.Txtabsent.Size = New System.Drawing.Size(50, 20)
        Me.Txtabsent.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Location = New System.Drawing.Point(10, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Current Unit"
        '
        'txtCurrUnit
        '
        Me.txtCurrUnit.Location = New System.Drawing.Point(110, 76)
        Me.txtCurrUnit.Name = "txtCurrUnit"
        Me.txtCurrUnit.Size = New System.Drawing.Size(200, 20)
        Me.txtCurrUnit.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Location = New System.Drawing.Point(324, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Issued Unit"
        '
        'txtIssUnit
        '
        Me.txtIssUnit.Location = New System.Drawing.Point(404, 76)
        Me.txtIssUnit.Name = "txtIssUnit"
        Me.txtIssUnit.Size = New System.Drawing.Size(200, 20)
        Me.txtIssUnit.TabIndex = 16
        '
        'chkAuto
        '
        Me.chkAuto.Location = New System.Drawing.Point(620, 76)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(120, 20)
        Me.chkAuto.TabIndex = 17
        Me.chkAuto.Text = "Auto"
        '
        'lblEnterQty
        '
        Me.lblEnterQty.Location = New System.Drawing.Point(10, 107)
        Me.lblEnterQty.Name = "lblEnterQty"
        Me.lblEnterQty.Size = New System.Drawing.Size(96, 16)
        Me.lblEnterQty.TabIndex = 18
        Me.lblEnterQty.Text = "Entered Qty"
        '
        'txtEnterQty
        '
        Me.txtEnterQty.ReadOnly = True
        Me.txtEnterQty.TabStop = False
        Me.txtEnterQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEnterQty.Location = New System.Drawing.Point(110, 104)
        Me.txtEnterQty.Name = "txtEnterQty"
        Me.txtEnterQty.Size = New System.Drawing.Size(100, 20)
        Me.txtEnterQty.TabIndex = 19
        '
        'lblRetQty
        '
        Me.lblRetQty.Location = New System.Drawing.Point(324, 107)
        Me.lblRetQty.Name = "lblRetQty"
        Me.lblRetQty.Size = New System.Drawing.Size(76, 16)
        Me.lblRetQty.TabIndex = 20
        Me.lblRetQty.Text = "Return Qty"
        '
        'txtRetQty
        '
        Me.txtRetQty.ReadOnly = True
        Me.txtRetQty.TabStop = False
        Me.txtRetQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRetQty.Location = New System.Drawing.Point(404, 104)
        Me.txtRetQty.Name = "txtRetQty"
        Me.txtRetQty.Size = New System.Drawing.Size(100, 20)
        Me.txtRetQty.TabIndex = 21
        '
        'grdDetails
        '
        Me.grdDetails.Location = New System.Drawing.Point(8, 376)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.Size = New System.Drawing.Size(924, 316)
        Me.grdDetails.TabIndex = 6
        '
        'formStyleProdEntry
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(940, 700)
        Me.Controls.Add(Me.grdDetails)
        Me.Controls.Add(Me.gptMid)
        Me.Controls.Add(Me.grpTop)
        Me.Controls.Add(Me.grpWoNo)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "formStyleProdEntry"
        Me.Text = "Production Entry"
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.grpWoNo.ResumeLayout(False)
        Me.grpWoNo.PerformLayout()
        Me.grpTop.ResumeLayout(False)
        Me.grpTop.PerformLayout()
        Me.gptMid.ResumeLayout(False)
        Me.gptMid.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
