Partial Public Class frmWorkOrder
    Inherits System.Windows.Forms.Form

    Public WithEvents txtFactoryUnit As System.Windows.Forms.TextBox
    Friend WithEvents txtDelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblTrimSpec As System.Windows.Forms.Label
    Friend WithEvents lblFabricSpec As System.Windows.Forms.Label
    Friend WithEvents fraWDDetails As System.Windows.Forms.GroupBox
    Friend WithEvents grdDetails As AxFPSpread.AxvaSpread
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents lblCompany As System.Windows.Forms.Label
    Public WithEvents txtGoodsFrom As System.Windows.Forms.TextBox
    Public WithEvents lblGoods As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Public WithEvents txtGoodFromT As System.Windows.Forms.TextBox
    Public WithEvents lblGoodsT As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LblCaption = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.grdWdDetails = New System.Windows.Forms.Panel
        Me.lblCompany = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me._lblBuyer_0 = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lblIpoNo = New System.Windows.Forms.Label
        Me.txtIpoNo = New System.Windows.Forms.TextBox
        Me.ChkStyle = New System.Windows.Forms.CheckBox
        Me.lblOrderNo = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.lblArtNo = New System.Windows.Forms.Label
        Me.txtArtNo = New System.Windows.Forms.TextBox
        Me.lblStyle = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtWoNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtWoDate = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtFactoryUnit = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDelDate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.DateTimePickerShipdate = New System.Windows.Forms.DateTimePicker
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCostPerPcs = New System.Windows.Forms.TextBox
        Me.LabelCostPerPcs_Curr = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCostFactPerPcs = New System.Windows.Forms.TextBox
        Me.LabelCostFactPerPcs_Curr = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCostBuyerPerPcs = New System.Windows.Forms.TextBox
        Me.LabelCostBuyerPerPcs_Curr = New System.Windows.Forms.Label
        Me.lblFabricSpec = New System.Windows.Forms.Label
        Me.lblGoods = New System.Windows.Forms.Label
        Me.txtGoodsFrom = New System.Windows.Forms.TextBox
        Me.lblTrimSpec = New System.Windows.Forms.Label
        Me.lblGoodsT = New System.Windows.Forms.Label
        Me.txtGoodFromT = New System.Windows.Forms.TextBox
        Me.fraWDDetails = New System.Windows.Forms.GroupBox
        Me.chkSetAutomatic = New System.Windows.Forms.CheckBox
        Me.grdDetails = New AxFPSpread.AxvaSpread
        Me.Panel2.SuspendLayout()
        Me.grdWdDetails.SuspendLayout()
        Me.fraWDDetails.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.ToolTipText = "Add New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.ToolTipText = "Modify"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Tag = ""
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Text = "Save"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.ToolTipText = "Save Record"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Text = "Cancel"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.ToolTipText = "Cancel"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Tag = ""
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
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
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
        Me.Panel2.Controls.Add(Me.LabelTrackChanges)
        Me.Panel2.Controls.Add(Me.lblStatus)
        Me.Panel2.Controls.Add(Me.LblCaption)
        Me.Panel2.Location = New System.Drawing.Point(0, 44)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(940, 26)
        Me.Panel2.TabIndex = 3
        '
        'LblCaption
        '
        Me.LblCaption.Font = New System.Drawing.Font("Trebuchet MS", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCaption.ForeColor = System.Drawing.Color.Yellow
        Me.LblCaption.Location = New System.Drawing.Point(6, 1)
        Me.LblCaption.Name = "LblCaption"
        Me.LblCaption.Size = New System.Drawing.Size(360, 22)
        Me.LblCaption.TabIndex = 0
        Me.LblCaption.Text = "Factory Order Sheet"
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Yellow
        Me.lblStatus.Location = New System.Drawing.Point(330, 4)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(480, 16)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.White
        Me.LabelTrackChanges.Location = New System.Drawing.Point(830, 4)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(100, 16)
        Me.LabelTrackChanges.TabIndex = 2
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'grdWdDetails
        '
        Me.grdWdDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdWdDetails.Controls.Add(Me.txtGoodFromT)
        Me.grdWdDetails.Controls.Add(Me.lblGoodsT)
        Me.grdWdDetails.Controls.Add(Me.lblTrimSpec)
        Me.grdWdDetails.Controls.Add(Me.txtGoodsFrom)
        Me.grdWdDetails.Controls.Add(Me.lblGoods)
        Me.grdWdDetails.Controls.Add(Me.lblFabricSpec)
        Me.grdWdDetails.Controls.Add(Me.LabelCostBuyerPerPcs_Curr)
        Me.grdWdDetails.Controls.Add(Me.txtCostBuyerPerPcs)
        Me.grdWdDetails.Controls.Add(Me.Label10)
        Me.grdWdDetails.Controls.Add(Me.LabelCostFactPerPcs_Curr)
        Me.grdWdDetails.Controls.Add(Me.txtCostFactPerPcs)
        Me.grdWdDetails.Controls.Add(Me.Label9)
        Me.grdWdDetails.Controls.Add(Me.LabelCostPerPcs_Curr)
        Me.grdWdDetails.Controls.Add(Me.txtCostPerPcs)
        Me.grdWdDetails.Controls.Add(Me.Label1)
        Me.grdWdDetails.Controls.Add(Me.txtTotal)
        Me.grdWdDetails.Controls.Add(Me.Label12)
        Me.grdWdDetails.Controls.Add(Me.DateTimePickerShipdate)
        Me.grdWdDetails.Controls.Add(Me.Label5)
        Me.grdWdDetails.Controls.Add(Me.txtDelDate)
        Me.grdWdDetails.Controls.Add(Me.Label8)
        Me.grdWdDetails.Controls.Add(Me.txtFactoryUnit)
        Me.grdWdDetails.Controls.Add(Me.Label6)
        Me.grdWdDetails.Controls.Add(Me.txtWoDate)
        Me.grdWdDetails.Controls.Add(Me.Label7)
        Me.grdWdDetails.Controls.Add(Me.txtWoNo)
        Me.grdWdDetails.Controls.Add(Me.Label3)
        Me.grdWdDetails.Controls.Add(Me.txtGarment)
        Me.grdWdDetails.Controls.Add(Me.Label2)
        Me.grdWdDetails.Controls.Add(Me.txtSeason)
        Me.grdWdDetails.Controls.Add(Me.Label4)
        Me.grdWdDetails.Controls.Add(Me.txtStyle)
        Me.grdWdDetails.Controls.Add(Me.lblStyle)
        Me.grdWdDetails.Controls.Add(Me.txtArtNo)
        Me.grdWdDetails.Controls.Add(Me.lblArtNo)
        Me.grdWdDetails.Controls.Add(Me.txtOrderNo)
        Me.grdWdDetails.Controls.Add(Me.lblOrderNo)
        Me.grdWdDetails.Controls.Add(Me.ChkStyle)
        Me.grdWdDetails.Controls.Add(Me.txtIpoNo)
        Me.grdWdDetails.Controls.Add(Me.lblIpoNo)
        Me.grdWdDetails.Controls.Add(Me.txtBuyer)
        Me.grdWdDetails.Controls.Add(Me._lblBuyer_0)
        Me.grdWdDetails.Controls.Add(Me.txtCompany)
        Me.grdWdDetails.Controls.Add(Me.lblCompany)
        Me.grdWdDetails.Location = New System.Drawing.Point(8, 76)
        Me.grdWdDetails.Name = "grdWdDetails"
        Me.grdWdDetails.Size = New System.Drawing.Size(924, 212)
        Me.grdWdDetails.TabIndex = 1
        '
        'lblCompany
        '
        Me.lblCompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCompany.Location = New System.Drawing.Point(8, 10)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(96, 16)
        Me.lblCompany.TabIndex = 0
        Me.lblCompany.Text = "Company"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(106, 7)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(200, 20)
        Me.txtCompany.TabIndex = 1
        '
        '_lblBuyer_0
        '
        Me._lblBuyer_0.Cursor = System.Windows.Forms.Cursors.Hand
        Me._lblBuyer_0.Location = New System.Drawing.Point(8, 35)
        Me._lblBuyer_0.Name = "_lblBuyer_0"
        Me._lblBuyer_0.Size = New System.Drawing.Size(96, 16)
        Me._lblBuyer_0.TabIndex = 2
        Me._lblBuyer_0.Text = "Buyer"
        '
        'txtBuyer
        '
        Me.txtBuyer.Location = New System.Drawing.Point(106, 32)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(200, 20)
        Me.txtBuyer.TabIndex = 3
        '
        'lblIpoNo
        '
        Me.lblIpoNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIpoNo.Location = New System.Drawing.Point(8, 60)
        Me.lblIpoNo.Name = "lblIpoNo"
        Me.lblIpoNo.Size = New System.Drawing.Size(96, 16)
        Me.lblIpoNo.TabIndex = 4
        Me.lblIpoNo.Text = "IPO No"
        '
        'txtIpoNo
        '
        Me.txtIpoNo.Location = New System.Drawing.Point(106, 57)
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.Size = New System.Drawing.Size(100, 20)
        Me.txtIpoNo.TabIndex = 5
        '
        'ChkStyle
        '
        Me.ChkStyle.Location = New System.Drawing.Point(214, 57)
        Me.ChkStyle.Name = "ChkStyle"
        Me.ChkStyle.Size = New System.Drawing.Size(100, 20)
        Me.ChkStyle.TabIndex = 6
        Me.ChkStyle.Text = "Style"
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Location = New System.Drawing.Point(8, 85)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(96, 16)
        Me.lblOrderNo.TabIndex = 7
        Me.lblOrderNo.Text = "Order No"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.ReadOnly = True
        Me.txtOrderNo.TabStop = False
        Me.txtOrderNo.Location = New System.Drawing.Point(106, 82)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(200, 20)
        Me.txtOrderNo.TabIndex = 8
        '
        'lblArtNo
        '
        Me.lblArtNo.Location = New System.Drawing.Point(8, 110)
        Me.lblArtNo.Name = "lblArtNo"
        Me.lblArtNo.Size = New System.Drawing.Size(96, 16)
        Me.lblArtNo.TabIndex = 9
        Me.lblArtNo.Text = "Art No"
        '
        'txtArtNo
        '
        Me.txtArtNo.ReadOnly = True
        Me.txtArtNo.TabStop = False
        Me.txtArtNo.Location = New System.Drawing.Point(106, 107)
        Me.txtArtNo.Name = "txtArtNo"
        Me.txtArtNo.Size = New System.Drawing.Size(200, 20)
        Me.txtArtNo.TabIndex = 10
        '
        'lblStyle
        '
        Me.lblStyle.Location = New System.Drawing.Point(8, 135)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(96, 16)
        Me.lblStyle.TabIndex = 11
        Me.lblStyle.Text = "Style"
        '
        'txtStyle
        '
        Me.txtStyle.ReadOnly = True
        Me.txtStyle.TabStop = False
        Me.txtStyle.Location = New System.Drawing.Point(106, 132)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(200, 20)
        Me.txtStyle.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Season"
        '
        'txtSeason
        '
        Me.txtSeason.ReadOnly = True
        Me.txtSeason.TabStop = False
        Me.txtSeason.Location = New System.Drawing.Point(106, 157)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(200, 20)
        Me.txtSeason.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Garment"
        '
        'txtGarment
        '
        Me.txtGarment.ReadOnly = True
        Me.txtGarment.TabStop = False
        Me.txtGarment.Location = New System.Drawing.Point(106, 182)
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.Size = New System.Drawing.Size(200, 20)
        Me.txtGarment.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Location = New System.Drawing.Point(318, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "FOS No"
        '
        'txtWoNo
        '
        Me.txtWoNo.Location = New System.Drawing.Point(420, 7)
        Me.txtWoNo.Name = "txtWoNo"
        Me.txtWoNo.Size = New System.Drawing.Size(100, 20)
        Me.txtWoNo.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(318, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 16)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "FOS Date"
        '
        'txtWoDate
        '
        Me.txtWoDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtWoDate.Location = New System.Drawing.Point(420, 32)
        Me.txtWoDate.Name = "txtWoDate"
        Me.txtWoDate.Size = New System.Drawing.Size(100, 20)
        Me.txtWoDate.TabIndex = 20
        '
        'Label6
        '
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.Location = New System.Drawing.Point(318, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Factory Unit"
        '
        'txtFactoryUnit
        '
        Me.txtFactoryUnit.Location = New System.Drawing.Point(420, 57)
        Me.txtFactoryUnit.Name = "txtFactoryUnit"
        Me.txtFactoryUnit.Size = New System.Drawing.Size(180, 20)
        Me.txtFactoryUnit.TabIndex = 22
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(318, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 16)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Delivery Date"
        '
        'txtDelDate
        '
        Me.txtDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDelDate.Location = New System.Drawing.Point(420, 82)
        Me.txtDelDate.Name = "txtDelDate"
        Me.txtDelDate.Size = New System.Drawing.Size(100, 20)
        Me.txtDelDate.TabIndex = 24
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(318, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Ship Date"
        '
        'DateTimePickerShipdate
        '
        Me.DateTimePickerShipdate.Enabled = False
        Me.DateTimePickerShipdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerShipdate.Location = New System.Drawing.Point(420, 107)
        Me.DateTimePickerShipdate.Name = "DateTimePickerShipdate"
        Me.DateTimePickerShipdate.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePickerShipdate.TabIndex = 26
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(318, 135)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 16)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Total Qty"
        '
        'txtTotal
        '
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.TabStop = False
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal.Location = New System.Drawing.Point(420, 132)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(100, 20)
        Me.txtTotal.TabIndex = 28
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(612, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 16)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "FOS Cost / Pcs"
        '
        'txtCostPerPcs
        '
        Me.txtCostPerPcs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCostPerPcs.Location = New System.Drawing.Point(724, 7)
        Me.txtCostPerPcs.Name = "txtCostPerPcs"
        Me.txtCostPerPcs.Size = New System.Drawing.Size(110, 20)
        Me.txtCostPerPcs.TabIndex = 30
        '
        'LabelCostPerPcs_Curr
        '
        Me.LabelCostPerPcs_Curr.Location = New System.Drawing.Point(838, 10)
        Me.LabelCostPerPcs_Curr.Name = "LabelCostPerPcs_Curr"
        Me.LabelCostPerPcs_Curr.Size = New System.Drawing.Size(60, 16)
        Me.LabelCostPerPcs_Curr.TabIndex = 31
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(612, 35)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 16)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Factory Cost / Pcs"
        '
        'txtCostFactPerPcs
        '
        Me.txtCostFactPerPcs.ReadOnly = True
        Me.txtCostFactPerPcs.TabStop = False
        Me.txtCostFactPerPcs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCostFactPerPcs.Location = New System.Drawing.Point(724, 32)
        Me.txtCostFactPerPcs.Name = "txtCostFactPerPcs"
        Me.txtCostFactPerPcs.Size = New System.Drawing.Size(110, 20)
        Me.txtCostFactPerPcs.TabIndex = 33
        '
        'LabelCostFactPerPcs_Curr
        '
        Me.LabelCostFactPerPcs_Curr.Location = New System.Drawing.Point(838, 35)
        Me.LabelCostFactPerPcs_Curr.Name = "LabelCostFactPerPcs_Curr"
        Me.LabelCostFactPerPcs_Curr.Size = New System.Drawing.Size(60, 16)
        Me.LabelCostFactPerPcs_Curr.TabIndex = 34
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(612, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 16)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "Buyer Price / Pcs"
        '
        'txtCostBuyerPerPcs
        '
        Me.txtCostBuyerPerPcs.ReadOnly = True
        Me.txtCostBuyerPerPcs.TabStop = False
        Me.txtCostBuyerPerPcs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCostBuyerPerPcs.Location = New System.Drawing.Point(724, 57)
        Me.txtCostBuyerPerPcs.Name = "txtCostBuyerPerPcs"
        Me.txtCostBuyerPerPcs.Size = New System.Drawing.Size(110, 20)
        Me.txtCostBuyerPerPcs.TabIndex = 36
        '
        'LabelCostBuyerPerPcs_Curr
        '
        Me.LabelCostBuyerPerPcs_Curr.Location = New System.Drawing.Point(838, 60)
        Me.LabelCostBuyerPerPcs_Curr.Name = "LabelCostBuyerPerPcs_Curr"
        Me.LabelCostBuyerPerPcs_Curr.Size = New System.Drawing.Size(60, 16)
        Me.LabelCostBuyerPerPcs_Curr.TabIndex = 37
        '
        'lblFabricSpec
        '
        Me.lblFabricSpec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFabricSpec.Location = New System.Drawing.Point(612, 110)
        Me.lblFabricSpec.Name = "lblFabricSpec"
        Me.lblFabricSpec.Size = New System.Drawing.Size(200, 16)
        Me.lblFabricSpec.TabIndex = 38
        Me.lblFabricSpec.Text = "Fabric Spec"
        '
        'lblGoods
        '
        Me.lblGoods.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGoods.Location = New System.Drawing.Point(612, 135)
        Me.lblGoods.Name = "lblGoods"
        Me.lblGoods.Size = New System.Drawing.Size(110, 16)
        Me.lblGoods.TabIndex = 39
        Me.lblGoods.Text = "Goods From"
        '
        'txtGoodsFrom
        '
        Me.txtGoodsFrom.Location = New System.Drawing.Point(724, 132)
        Me.txtGoodsFrom.Name = "txtGoodsFrom"
        Me.txtGoodsFrom.Size = New System.Drawing.Size(190, 20)
        Me.txtGoodsFrom.TabIndex = 40
        '
        'lblTrimSpec
        '
        Me.lblTrimSpec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrimSpec.Location = New System.Drawing.Point(612, 160)
        Me.lblTrimSpec.Name = "lblTrimSpec"
        Me.lblTrimSpec.Size = New System.Drawing.Size(200, 16)
        Me.lblTrimSpec.TabIndex = 41
        Me.lblTrimSpec.Text = "Trim Spec"
        '
        'lblGoodsT
        '
        Me.lblGoodsT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGoodsT.Location = New System.Drawing.Point(612, 185)
        Me.lblGoodsT.Name = "lblGoodsT"
        Me.lblGoodsT.Size = New System.Drawing.Size(110, 16)
        Me.lblGoodsT.TabIndex = 42
        Me.lblGoodsT.Text = "Goods From"
        '
        'txtGoodFromT
        '
        Me.txtGoodFromT.Location = New System.Drawing.Point(724, 182)
        Me.txtGoodFromT.Name = "txtGoodFromT"
        Me.txtGoodFromT.Size = New System.Drawing.Size(190, 20)
        Me.txtGoodFromT.TabIndex = 43
        '
        'fraWDDetails
        '
        Me.fraWDDetails.Controls.Add(Me.grdDetails)
        Me.fraWDDetails.Controls.Add(Me.chkSetAutomatic)
        Me.fraWDDetails.Location = New System.Drawing.Point(8, 292)
        Me.fraWDDetails.Name = "fraWDDetails"
        Me.fraWDDetails.Size = New System.Drawing.Size(924, 360)
        Me.fraWDDetails.TabIndex = 2
        Me.fraWDDetails.Text = "Work Order Details"
        '
        'chkSetAutomatic
        '
        Me.chkSetAutomatic.Location = New System.Drawing.Point(770, 0)
        Me.chkSetAutomatic.Name = "chkSetAutomatic"
        Me.chkSetAutomatic.Size = New System.Drawing.Size(146, 16)
        Me.chkSetAutomatic.TabIndex = 0
        Me.chkSetAutomatic.Visible = False
        Me.chkSetAutomatic.Text = "Set Automatic"
        '
        'grdDetails
        '
        Me.grdDetails.Location = New System.Drawing.Point(8, 18)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.Size = New System.Drawing.Size(908, 334)
        Me.grdDetails.TabIndex = 1
        '
        'frmWorkOrder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(940, 660)
        Me.Controls.Add(Me.fraWDDetails)
        Me.Controls.Add(Me.grdWdDetails)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "frmWorkOrder"
        Me.Text = "Factory Order Sheet"
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grdWdDetails.ResumeLayout(False)
        Me.grdWdDetails.PerformLayout()
        Me.fraWDDetails.ResumeLayout(False)
        Me.fraWDDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
