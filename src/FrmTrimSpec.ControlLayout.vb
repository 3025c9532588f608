Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Partial Public Class FrmTrimSpec
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmTrimSpec))
        Me.PanelBorder = New System.Windows.Forms.Panel
        Me.RdoCost = New System.Windows.Forms.RadioButton
        Me.RdoMaster = New System.Windows.Forms.RadioButton
        Me.RdoSample = New System.Windows.Forms.RadioButton
        Me.GrpOrder = New System.Windows.Forms.GroupBox
        Me.ChkSameColor = New System.Windows.Forms.CheckBox
        Me.chkSameSize = New System.Windows.Forms.CheckBox
        Me.chkVaries = New System.Windows.Forms.CheckBox
        Me.RdoGColSize = New System.Windows.Forms.RadioButton
        Me.RdoGColor = New System.Windows.Forms.RadioButton
        Me.RdoGSize = New System.Windows.Forms.RadioButton
        Me.RdoNoOpt = New System.Windows.Forms.RadioButton
        Me.ChkClear = New System.Windows.Forms.CheckBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.DtReqDt = New System.Windows.Forms.DateTimePicker
        Me.ChkInsert = New System.Windows.Forms.CheckBox
        Me.GrpConsCalc = New System.Windows.Forms.GroupBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.txtCEstqty = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtCqtyper = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtCCons = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCtotqty = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.BtnInsert = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ChkProcess = New System.Windows.Forms.CheckBox
        Me.TxtProcess = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.grdTrimDetails = New AxFPSpread.AxvaSpread
        Me.GrpCons = New System.Windows.Forms.GroupBox
        Me.LstSize = New System.Windows.Forms.CheckedListBox
        Me.LstDesign = New System.Windows.Forms.CheckedListBox
        Me.txtAllow = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtCons = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblSize = New System.Windows.Forms.Label
        Me.lblDesign = New System.Windows.Forms.Label
        Me.GrpItem = New System.Windows.Forms.GroupBox
        Me.txtSupplier = New System.Windows.Forms.TextBox
        Me.CboSource = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblContent = New System.Windows.Forms.Label
        Me.txtContent = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtItStyle = New System.Windows.Forms.TextBox
        Me.lblItStyle = New System.Windows.Forms.Label
        Me.txtITColor = New System.Windows.Forms.TextBox
        Me.lblItColor = New System.Windows.Forms.Label
        Me.txtItSize = New System.Windows.Forms.TextBox
        Me.lblItSize = New System.Windows.Forms.Label
        Me.txtItdesc = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtItem = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtItCode = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.GrpHeader = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkRepeat = New System.Windows.Forms.CheckBox
        Me.TxtRepeatno = New System.Windows.Forms.TextBox
        Me.lblRepeat = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtOrderno = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtIpono = New System.Windows.Forms.TextBox
        Me.lblIpono = New System.Windows.Forms.Label
        Me.TxtBuyer = New System.Windows.Forms.TextBox
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.GrpSize = New System.Windows.Forms.GroupBox
        Me.txtdiv = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboUnit = New System.Windows.Forms.ComboBox
        Me.lblMinus = New System.Windows.Forms.Label
        Me.btnSizeSub = New System.Windows.Forms.Button
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.TxtTotqty = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCaption = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCompany = New System.Windows.Forms.LinkLabel
        Me.Label11 = New System.Windows.Forms.Label
        Me.PanelBorder.SuspendLayout()
        Me.GrpOrder.SuspendLayout()
        Me.GrpConsCalc.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.grdTrimDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCons.SuspendLayout()
        Me.GrpItem.SuspendLayout()
        Me.GrpHeader.SuspendLayout()
        Me.GrpSize.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBorder
        '
        Me.PanelBorder.BackColor = System.Drawing.Color.Linen
        Me.PanelBorder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBorder.Controls.Add(Me.RdoCost)
        Me.PanelBorder.Controls.Add(Me.RdoMaster)
        Me.PanelBorder.Controls.Add(Me.RdoSample)
        Me.PanelBorder.Controls.Add(Me.GrpOrder)
        Me.PanelBorder.Controls.Add(Me.ChkClear)
        Me.PanelBorder.Controls.Add(Me.Label25)
        Me.PanelBorder.Controls.Add(Me.DtReqDt)
        Me.PanelBorder.Controls.Add(Me.ChkInsert)
        Me.PanelBorder.Controls.Add(Me.GrpConsCalc)
        Me.PanelBorder.Controls.Add(Me.Label26)
        Me.PanelBorder.Controls.Add(Me.BtnInsert)
        Me.PanelBorder.Controls.Add(Me.GroupBox5)
        Me.PanelBorder.Controls.Add(Me.grdTrimDetails)
        Me.PanelBorder.Controls.Add(Me.GrpCons)
        Me.PanelBorder.Controls.Add(Me.GrpItem)
        Me.PanelBorder.Controls.Add(Me.GrpHeader)
        Me.PanelBorder.Controls.Add(Me.GrpSize)
        Me.PanelBorder.Location = New System.Drawing.Point(0, 50)
        Me.PanelBorder.Name = "PanelBorder"
        Me.PanelBorder.Size = New System.Drawing.Size(784, 470)
        Me.PanelBorder.TabIndex = 0
        '
        'RdoCost
        '
        Me.RdoCost.ForeColor = System.Drawing.Color.Blue
        Me.RdoCost.Location = New System.Drawing.Point(4, 72)
        Me.RdoCost.Name = "RdoCost"
        Me.RdoCost.Size = New System.Drawing.Size(67, 16)
        Me.RdoCost.TabIndex = 134
        Me.RdoCost.Text = "Costing"
        '
        'RdoMaster
        '
        Me.RdoMaster.Checked = True
        Me.RdoMaster.ForeColor = System.Drawing.Color.Blue
        Me.RdoMaster.Location = New System.Drawing.Point(4, 104)
        Me.RdoMaster.Name = "RdoMaster"
        Me.RdoMaster.Size = New System.Drawing.Size(59, 16)
        Me.RdoMaster.TabIndex = 136
        Me.RdoMaster.TabStop = True
        Me.RdoMaster.Text = "Master"
        '
        'RdoSample
        '
        Me.RdoSample.ForeColor = System.Drawing.Color.Blue
        Me.RdoSample.Location = New System.Drawing.Point(4, 88)
        Me.RdoSample.Name = "RdoSample"
        Me.RdoSample.Size = New System.Drawing.Size(67, 16)
        Me.RdoSample.TabIndex = 135
        Me.RdoSample.Text = "Sample"
        '
        'GrpOrder
        '
        Me.GrpOrder.Controls.Add(Me.ChkSameColor)
        Me.GrpOrder.Controls.Add(Me.chkSameSize)
        Me.GrpOrder.Controls.Add(Me.chkVaries)
        Me.GrpOrder.Controls.Add(Me.RdoGColSize)
        Me.GrpOrder.Controls.Add(Me.RdoGColor)
        Me.GrpOrder.Controls.Add(Me.RdoGSize)
        Me.GrpOrder.Controls.Add(Me.RdoNoOpt)
        Me.GrpOrder.Location = New System.Drawing.Point(325, 123)
        Me.GrpOrder.Name = "GrpOrder"
        Me.GrpOrder.Size = New System.Drawing.Size(266, 93)
        Me.GrpOrder.TabIndex = 3
        Me.GrpOrder.TabStop = False
        '
        'ChkSameColor
        '
        Me.ChkSameColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSameColor.ForeColor = System.Drawing.Color.Maroon
        Me.ChkSameColor.Location = New System.Drawing.Point(16, 75)
        Me.ChkSameColor.Name = "ChkSameColor"
        Me.ChkSameColor.Size = New System.Drawing.Size(120, 16)
        Me.ChkSameColor.TabIndex = 13
        Me.ChkSameColor.Text = "ItColor=GrColor"
        '
        'chkSameSize
        '
        Me.chkSameSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSameSize.ForeColor = System.Drawing.Color.Maroon
        Me.chkSameSize.Location = New System.Drawing.Point(154, 75)
        Me.chkSameSize.Name = "chkSameSize"
        Me.chkSameSize.Size = New System.Drawing.Size(96, 16)
        Me.chkSameSize.TabIndex = 16
        Me.chkSameSize.Text = "ItSize=GrSize"
        '
        'chkVaries
        '
        Me.chkVaries.ForeColor = System.Drawing.Color.Purple
        Me.chkVaries.Location = New System.Drawing.Point(176, 24)
        Me.chkVaries.Name = "chkVaries"
        Me.chkVaries.Size = New System.Drawing.Size(88, 40)
        Me.chkVaries.TabIndex = ColUnit
        Me.chkVaries.Text = "Varies For Specific Combination"
        '
        'RdoGColSize
        '
        Me.RdoGColSize.ForeColor = System.Drawing.Color.Purple
        Me.RdoGColSize.Location = New System.Drawing.Point(8, 59)
        Me.RdoGColSize.Name = "RdoGColSize"
        Me.RdoGColSize.Size = New System.Drawing.Size(192, 16)
        Me.RdoGColSize.TabIndex = ColEstQty
        Me.RdoGColSize.Text = "Order Garment Colors and Sizes "
        '
        'RdoGColor
        '
        Me.RdoGColor.ForeColor = System.Drawing.Color.Purple
        Me.RdoGColor.Location = New System.Drawing.Point(8, 43)
        Me.RdoGColor.Name = "RdoGColor"
        Me.RdoGColor.Size = New System.Drawing.Size(144, 16)
        Me.RdoGColor.TabIndex = 13
        Me.RdoGColor.Text = "Order Garment Colors"
        '
        'RdoGSize
        '
        Me.RdoGSize.ForeColor = System.Drawing.Color.Purple
        Me.RdoGSize.Location = New System.Drawing.Point(8, 27)
        Me.RdoGSize.Name = "RdoGSize"
        Me.RdoGSize.Size = New System.Drawing.Size(136, 16)
        Me.RdoGSize.TabIndex = 11
        Me.RdoGSize.Text = "Order Garment Sizes"
        '
        'RdoNoOpt
        '
        Me.RdoNoOpt.ForeColor = System.Drawing.Color.Purple
        Me.RdoNoOpt.Location = New System.Drawing.Point(8, 11)
        Me.RdoNoOpt.Name = "RdoNoOpt"
        Me.RdoNoOpt.Size = New System.Drawing.Size(96, 16)
        Me.RdoNoOpt.TabIndex = 11
        Me.RdoNoOpt.Text = "No Options"
        '
        'ChkClear
        '
        Me.ChkClear.ForeColor = System.Drawing.Color.Blue
        Me.ChkClear.Location = New System.Drawing.Point(392, 218)
        Me.ChkClear.Name = "ChkClear"
        Me.ChkClear.Size = New System.Drawing.Size(192, 16)
        Me.ChkClear.TabIndex = 133
        Me.ChkClear.Text = "After Insert Clear  Selected item"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Linen
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(590, 175)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(64, 35)
        Me.Label25.TabIndex = 132
        Me.Label25.Text = "Required Dt."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DtReqDt
        '
        Me.DtReqDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtReqDt.Location = New System.Drawing.Point(653, 179)
        Me.DtReqDt.Name = "DtReqDt"
        Me.DtReqDt.ShowCheckBox = True
        Me.DtReqDt.Size = New System.Drawing.Size(107, 20)
        Me.DtReqDt.TabIndex = 130
        '
        'ChkInsert
        '
        Me.ChkInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkInsert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkInsert.ForeColor = System.Drawing.Color.Black
        Me.ChkInsert.Location = New System.Drawing.Point(ColEstQty, 219)
        Me.ChkInsert.Name = "ChkInsert"
        Me.ChkInsert.Size = New System.Drawing.Size(130, 16)
        Me.ChkInsert.TabIndex = 129
        Me.ChkInsert.Tag = "Insert Active Row"
        Me.ChkInsert.Text = "Insert between Row"
        '
        'GrpConsCalc
        '
        Me.GrpConsCalc.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GrpConsCalc.Controls.Add(Me.btnClose)
        Me.GrpConsCalc.Controls.Add(Me.txtCEstqty)
        Me.GrpConsCalc.Controls.Add(Me.Label17)
        Me.GrpConsCalc.Controls.Add(Me.txtCqtyper)
        Me.GrpConsCalc.Controls.Add(Me.Label14)
        Me.GrpConsCalc.Controls.Add(Me.txtCCons)
        Me.GrpConsCalc.Controls.Add(Me.Label13)
        Me.GrpConsCalc.Controls.Add(Me.txtCtotqty)
        Me.GrpConsCalc.Controls.Add(Me.Label1)
        Me.GrpConsCalc.Location = New System.Drawing.Point(192, 264)
        Me.GrpConsCalc.Name = "GrpConsCalc"
        Me.GrpConsCalc.Size = New System.Drawing.Size(256, 96)
        Me.GrpConsCalc.TabIndex = 128
        Me.GrpConsCalc.TabStop = False
        Me.GrpConsCalc.Text = "Cons. Calculation"
        Me.GrpConsCalc.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnClose.Location = New System.Drawing.Point(58, 69)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(152, 24)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "&Close Window"
        '
        'txtCEstqty
        '
        Me.txtCEstqty.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCEstqty.Location = New System.Drawing.Point(184, 40)
        Me.txtCEstqty.Name = "txtCEstqty"
        Me.txtCEstqty.Size = New System.Drawing.Size(64, 20)
        Me.txtCEstqty.TabIndex = 7
        Me.txtCEstqty.Text = ""
        Me.txtCEstqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(120, 43)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 16)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Est. Qty"
        '
        'txtCqtyper
        '
        Me.txtCqtyper.BackColor = System.Drawing.Color.White
        Me.txtCqtyper.Location = New System.Drawing.Point(184, 16)
        Me.txtCqtyper.Name = "txtCqtyper"
        Me.txtCqtyper.Size = New System.Drawing.Size(64, 20)
        Me.txtCqtyper.TabIndex = 5
        Me.txtCqtyper.Text = ""
        Me.txtCqtyper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(117, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 32)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Qty Per Ctn/Polybag"
        '
        'txtCCons
        '
        Me.txtCCons.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCCons.Location = New System.Drawing.Point(56, 40)
        Me.txtCCons.Name = "txtCCons"
        Me.txtCCons.Size = New System.Drawing.Size(59, 20)
        Me.txtCCons.TabIndex = 3
        Me.txtCCons.Text = ""
        Me.txtCCons.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 16)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Act. Cons"
        '
        'txtCtotqty
        '
        Me.txtCtotqty.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCtotqty.Location = New System.Drawing.Point(56, 16)
        Me.txtCtotqty.Name = "txtCtotqty"
        Me.txtCtotqty.Size = New System.Drawing.Size(59, 20)
        Me.txtCtotqty.TabIndex = 1
        Me.txtCtotqty.Text = ""
        Me.txtCtotqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, ColNomVendor)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tot Qty"
        '
        'Label26
        '
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(633, 213)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 16)
        Me.Label26.TabIndex = 127
        Me.Label26.Text = "Insert Item"
        '
        'BtnInsert
        '
        Me.BtnInsert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte), True)
        Me.BtnInsert.ImageList = Me.ImageList1
        Me.BtnInsert.Location = New System.Drawing.Point(600, 210)
        Me.BtnInsert.Name = "BtnInsert"
        Me.BtnInsert.Size = New System.Drawing.Size(144, ColTspno)
        Me.BtnInsert.TabIndex = 20
        Me.BtnInsert.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ChkProcess)
        Me.GroupBox5.Controls.Add(Me.TxtProcess)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Location = New System.Drawing.Point(589, 123)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(171, 53)
        Me.GroupBox5.TabIndex = ColNomVendor
        Me.GroupBox5.TabStop = False
        '
        'ChkProcess
        '
        Me.ChkProcess.Location = New System.Drawing.Point(16, 8)
        Me.ChkProcess.Name = "ChkProcess"
        Me.ChkProcess.Size = New System.Drawing.Size(16, 16)
        Me.ChkProcess.TabIndex = 60
        '
        'TxtProcess
        '
        Me.TxtProcess.Location = New System.Drawing.Point(8, 27)
        Me.TxtProcess.MaxLength = 50
        Me.TxtProcess.Name = "TxtProcess"
        Me.TxtProcess.Size = New System.Drawing.Size(144, 20)
        Me.TxtProcess.TabIndex = 59
        Me.TxtProcess.Text = ""
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Linen
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(29, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(99, 13)
        Me.Label16.TabIndex = 58
        Me.Label16.Text = "if any Process   "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grdTrimDetails
        '
        Me.grdTrimDetails.ContainingControl = Me
        Me.grdTrimDetails.Location = New System.Drawing.Point(6, 238)
        Me.grdTrimDetails.Name = "grdTrimDetails"
        Me.grdTrimDetails.OcxState = CType(resources.GetObject("grdTrimDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdTrimDetails.Size = New System.Drawing.Size(770, 228)
        Me.grdTrimDetails.TabIndex = 21
        '
        'GrpCons
        '
        Me.GrpCons.Controls.Add(Me.LstSize)
        Me.GrpCons.Controls.Add(Me.LstDesign)
        Me.GrpCons.Controls.Add(Me.txtAllow)
        Me.GrpCons.Controls.Add(Me.Label21)
        Me.GrpCons.Controls.Add(Me.Label22)
        Me.GrpCons.Controls.Add(Me.txtCons)
        Me.GrpCons.Controls.Add(Me.Label20)
        Me.GrpCons.Controls.Add(Me.Label19)
        Me.GrpCons.Controls.Add(Me.lblSize)
        Me.GrpCons.Controls.Add(Me.lblDesign)
        Me.GrpCons.Location = New System.Drawing.Point(6, 123)
        Me.GrpCons.Name = "GrpCons"
        Me.GrpCons.Size = New System.Drawing.Size(322, 77)
        Me.GrpCons.TabIndex = 2
        Me.GrpCons.TabStop = False
        '
        'LstSize
        '
        Me.LstSize.BackColor = System.Drawing.Color.Cornsilk
        Me.LstSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstSize.Enabled = False
        Me.LstSize.Location = New System.Drawing.Point(121, 29)
        Me.LstSize.Name = "LstSize"
        Me.LstSize.Size = New System.Drawing.Size(64, 47)
        Me.LstSize.TabIndex = 69
        '
        'LstDesign
        '
        Me.LstDesign.BackColor = System.Drawing.Color.Cornsilk
        Me.LstDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstDesign.Enabled = False
        Me.LstDesign.Location = New System.Drawing.Point(COlItStyle, 29)
        Me.LstDesign.Name = "LstDesign"
        Me.LstDesign.Size = New System.Drawing.Size(112, 47)
        Me.LstDesign.TabIndex = 68
        '
        'txtAllow
        '
        Me.txtAllow.BackColor = System.Drawing.Color.Cornsilk
        Me.txtAllow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAllow.ForeColor = System.Drawing.Color.Blue
        Me.txtAllow.Location = New System.Drawing.Point(247, 56)
        Me.txtAllow.Name = "txtAllow"
        Me.txtAllow.Size = New System.Drawing.Size(64, 20)
        Me.txtAllow.TabIndex = ColRemarks
        Me.txtAllow.Text = ""
        Me.txtAllow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Lavender
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(247, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 24)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "%"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Lavender
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(247, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 29)
        Me.Label22.TabIndex = 65
        Me.Label22.Text = "Allowance."
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCons
        '
        Me.txtCons.BackColor = System.Drawing.Color.Cornsilk
        Me.txtCons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCons.ForeColor = System.Drawing.Color.Blue
        Me.txtCons.Location = New System.Drawing.Point(184, 56)
        Me.txtCons.Name = "txtCons"
        Me.txtCons.Size = New System.Drawing.Size(64, 20)
        Me.txtCons.TabIndex = ColNomVendor
        Me.txtCons.Text = ""
        Me.txtCons.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Lavender
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Location = New System.Drawing.Point(184, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 24)
        Me.Label20.TabIndex = 63
        Me.Label20.Text = "/  Garment"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Lavender
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(184, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 29)
        Me.Label19.TabIndex = 62
        Me.Label19.Text = "Cons."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSize
        '
        Me.lblSize.BackColor = System.Drawing.Color.Lavender
        Me.lblSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSize.Location = New System.Drawing.Point(121, 11)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(64, 20)
        Me.lblSize.TabIndex = 60
        Me.lblSize.Text = "Size"
        Me.lblSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesign
        '
        Me.lblDesign.BackColor = System.Drawing.Color.Lavender
        Me.lblDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDesign.Location = New System.Drawing.Point(COlItStyle, 11)
        Me.lblDesign.Name = "lblDesign"
        Me.lblDesign.Size = New System.Drawing.Size(112, 20)
        Me.lblDesign.TabIndex = 0
        Me.lblDesign.Text = "Designs"
        Me.lblDesign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpItem
        '
        Me.GrpItem.Controls.Add(Me.txtSupplier)
        Me.GrpItem.Controls.Add(Me.CboSource)
        Me.GrpItem.Controls.Add(Me.Label24)
        Me.GrpItem.Controls.Add(Me.lblContent)
        Me.GrpItem.Controls.Add(Me.txtContent)
        Me.GrpItem.Controls.Add(Me.Label15)
        Me.GrpItem.Controls.Add(Me.txtItStyle)
        Me.GrpItem.Controls.Add(Me.lblItStyle)
        Me.GrpItem.Controls.Add(Me.txtITColor)
        Me.GrpItem.Controls.Add(Me.lblItColor)
        Me.GrpItem.Controls.Add(Me.txtItSize)
        Me.GrpItem.Controls.Add(Me.lblItSize)
        Me.GrpItem.Controls.Add(Me.txtItdesc)
        Me.GrpItem.Controls.Add(Me.Label12)
        Me.GrpItem.Controls.Add(Me.txtItem)
        Me.GrpItem.Controls.Add(Me.Label9)
        Me.GrpItem.Controls.Add(Me.TxtItCode)
        Me.GrpItem.Controls.Add(Me.Label10)
        Me.GrpItem.Controls.Add(Me.Label23)
        Me.GrpItem.Location = New System.Drawing.Point(72, 68)
        Me.GrpItem.Name = "GrpItem"
        Me.GrpItem.Size = New System.Drawing.Size(704, 56)
        Me.GrpItem.TabIndex = 1
        Me.GrpItem.TabStop = False
        '
        'txtSupplier
        '
        Me.txtSupplier.AcceptsReturn = True
        Me.txtSupplier.AutoSize = False
        Me.txtSupplier.BackColor = System.Drawing.SystemColors.Window
        Me.txtSupplier.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSupplier.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupplier.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSupplier.Location = New System.Drawing.Point(576, 11)
        Me.txtSupplier.MaxLength = 50
        Me.txtSupplier.Name = "txtSupplier"
        Me.txtSupplier.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSupplier.Size = New System.Drawing.Size(120, 20)
        Me.txtSupplier.TabIndex = 69
        Me.txtSupplier.Text = ""
        '
        'CboSource
        '
        Me.CboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSource.Items.AddRange(New Object() {"Local", "Import", "Buyer"})
        Me.CboSource.Location = New System.Drawing.Point(633, 32)
        Me.CboSource.Name = "CboSource"
        Me.CboSource.Size = New System.Drawing.Size(63, 21)
        Me.CboSource.TabIndex = 68
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(585, 33)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 20)
        Me.Label24.TabIndex = 67
        Me.Label24.Text = "Source"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblContent
        '
        Me.lblContent.AutoSize = True
        Me.lblContent.BackColor = System.Drawing.Color.Linen
        Me.lblContent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblContent.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContent.ForeColor = System.Drawing.Color.Navy
        Me.lblContent.Location = New System.Drawing.Point(4, 33)
        Me.lblContent.Name = "lblContent"
        Me.lblContent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblContent.Size = New System.Drawing.Size(54, 13)
        Me.lblContent.TabIndex = 60
        Me.lblContent.Text = "Content"
        '
        'txtContent
        '
        Me.txtContent.AcceptsReturn = True
        Me.txtContent.AutoSize = False
        Me.txtContent.BackColor = System.Drawing.SystemColors.Window
        Me.txtContent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtContent.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtContent.Location = New System.Drawing.Point(62, 31)
        Me.txtContent.MaxLength = 50
        Me.txtContent.Name = "txtContent"
        Me.txtContent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtContent.TabIndex = 4
        Me.txtContent.Text = ""
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Location = New System.Drawing.Point(570, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(3, 51)
        Me.Label15.TabIndex = 56
        '
        'txtItStyle
        '
        Me.txtItStyle.AcceptsReturn = True
        Me.txtItStyle.AutoSize = False
        Me.txtItStyle.BackColor = System.Drawing.SystemColors.Window
        Me.txtItStyle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItStyle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItStyle.Location = New System.Drawing.Point(480, 31)
        Me.txtItStyle.MaxLength = ColReqDt
        Me.txtItStyle.Name = "txtItStyle"
        Me.txtItStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItStyle.Size = New System.Drawing.Size(85, 20)
        Me.txtItStyle.TabIndex = 9
        Me.txtItStyle.Text = ""
        '
        'lblItStyle
        '
        Me.lblItStyle.AutoSize = True
        Me.lblItStyle.BackColor = System.Drawing.Color.Linen
        Me.lblItStyle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblItStyle.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItStyle.ForeColor = System.Drawing.Color.Navy
        Me.lblItStyle.Location = New System.Drawing.Point(438, 33)
        Me.lblItStyle.Name = "lblItStyle"
        Me.lblItStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItStyle.Size = New System.Drawing.Size(36, 13)
        Me.lblItStyle.TabIndex = 55
        Me.lblItStyle.Text = "Style"
        '
        'txtITColor
        '
        Me.txtITColor.AcceptsReturn = True
        Me.txtITColor.AutoSize = False
        Me.txtITColor.BackColor = System.Drawing.SystemColors.Window
        Me.txtITColor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtITColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITColor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtITColor.Location = New System.Drawing.Point(480, 8)
        Me.txtITColor.MaxLength = ColReqDt
        Me.txtITColor.Name = "txtITColor"
        Me.txtITColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtITColor.Size = New System.Drawing.Size(85, 20)
        Me.txtITColor.TabIndex = 8
        Me.txtITColor.Text = ""
        '
        'lblItColor
        '
        Me.lblItColor.AutoSize = True
        Me.lblItColor.BackColor = System.Drawing.Color.Linen
        Me.lblItColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblItColor.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItColor.ForeColor = System.Drawing.Color.Navy
        Me.lblItColor.Location = New System.Drawing.Point(438, COlItStyle)
        Me.lblItColor.Name = "lblItColor"
        Me.lblItColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItColor.Size = New System.Drawing.Size(37, 13)
        Me.lblItColor.TabIndex = 53
        Me.lblItColor.Text = "Color"
        Me.lblItColor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtItSize
        '
        Me.txtItSize.AcceptsReturn = True
        Me.txtItSize.AutoSize = False
        Me.txtItSize.BackColor = System.Drawing.SystemColors.Window
        Me.txtItSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItSize.Location = New System.Drawing.Point(349, 8)
        Me.txtItSize.MaxLength = ColReqDt
        Me.txtItSize.Name = "txtItSize"
        Me.txtItSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItSize.Size = New System.Drawing.Size(88, 20)
        Me.txtItSize.TabIndex = 7
        Me.txtItSize.Text = ""
        '
        'lblItSize
        '
        Me.lblItSize.AutoSize = True
        Me.lblItSize.BackColor = System.Drawing.Color.Linen
        Me.lblItSize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblItSize.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItSize.ForeColor = System.Drawing.Color.Navy
        Me.lblItSize.Location = New System.Drawing.Point(314, COlItStyle)
        Me.lblItSize.Name = "lblItSize"
        Me.lblItSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItSize.Size = New System.Drawing.Size(30, 13)
        Me.lblItSize.TabIndex = 51
        Me.lblItSize.Text = "Size"
        '
        'txtItdesc
        '
        Me.txtItdesc.AcceptsReturn = True
        Me.txtItdesc.AutoSize = False
        Me.txtItdesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtItdesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItdesc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItdesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItdesc.Location = New System.Drawing.Point(240, 31)
        Me.txtItdesc.MaxLength = 50
        Me.txtItdesc.Name = "txtItdesc"
        Me.txtItdesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItdesc.Size = New System.Drawing.Size(197, 20)
        Me.txtItdesc.TabIndex = 6
        Me.txtItdesc.Text = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Linen
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(164, 33)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Item Desc"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtItem
        '
        Me.txtItem.AcceptsReturn = True
        Me.txtItem.AutoSize = False
        Me.txtItem.BackColor = System.Drawing.SystemColors.Window
        Me.txtItem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItem.Location = New System.Drawing.Point(62, 8)
        Me.txtItem.MaxLength = 50
        Me.txtItem.Name = "txtItem"
        Me.txtItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItem.TabIndex = 3
        Me.txtItem.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Linen
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(4, COlItStyle)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Item"
        '
        'TxtItCode
        '
        Me.TxtItCode.AcceptsReturn = True
        Me.TxtItCode.AutoSize = False
        Me.TxtItCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtItCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtItCode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtItCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtItCode.Location = New System.Drawing.Point(240, 8)
        Me.TxtItCode.MaxLength = 50
        Me.TxtItCode.Name = "TxtItCode"
        Me.TxtItCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtItCode.Size = New System.Drawing.Size(72, 20)
        Me.TxtItCode.TabIndex = 5
        Me.TxtItCode.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Linen
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(164, COlItStyle)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "Item Code"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label23
        '
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(556, -2)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(141, 16)
        Me.Label23.TabIndex = 70
        Me.Label23.Text = "Nominated Supplier"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GrpHeader
        '
        Me.GrpHeader.Controls.Add(Me.Label8)
        Me.GrpHeader.Controls.Add(Me.Label7)
        Me.GrpHeader.Controls.Add(Me.txtGarment)
        Me.GrpHeader.Controls.Add(Me.Label6)
        Me.GrpHeader.Controls.Add(Me.chkRepeat)
        Me.GrpHeader.Controls.Add(Me.TxtRepeatno)
        Me.GrpHeader.Controls.Add(Me.lblRepeat)
        Me.GrpHeader.Controls.Add(Me.txtStyle)
        Me.GrpHeader.Controls.Add(Me.Label2)
        Me.GrpHeader.Controls.Add(Me.TxtOrderno)
        Me.GrpHeader.Controls.Add(Me.Label3)
        Me.GrpHeader.Controls.Add(Me.txtIpono)
        Me.GrpHeader.Controls.Add(Me.lblIpono)
        Me.GrpHeader.Controls.Add(Me.TxtBuyer)
        Me.GrpHeader.Controls.Add(Me.lblBuyer)
        Me.GrpHeader.Location = New System.Drawing.Point(0, 4)
        Me.GrpHeader.Name = "GrpHeader"
        Me.GrpHeader.Size = New System.Drawing.Size(776, 64)
        Me.GrpHeader.TabIndex = 0
        Me.GrpHeader.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(219, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(3, 56)
        Me.Label8.TabIndex = 56
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(615, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(3, 58)
        Me.Label7.TabIndex = 55
        '
        'txtGarment
        '
        Me.txtGarment.AcceptsReturn = True
        Me.txtGarment.AutoSize = False
        Me.txtGarment.BackColor = System.Drawing.SystemColors.Window
        Me.txtGarment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGarment.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGarment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGarment.Location = New System.Drawing.Point(506, 11)
        Me.txtGarment.MaxLength = 50
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.ReadOnly = True
        Me.txtGarment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGarment.Size = New System.Drawing.Size(101, 20)
        Me.txtGarment.TabIndex = 53
        Me.txtGarment.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Linen
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(440, ColEstQty)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "Garment"
        '
        'chkRepeat
        '
        Me.chkRepeat.Location = New System.Drawing.Point(624, 29)
        Me.chkRepeat.Name = "chkRepeat"
        Me.chkRepeat.Size = New System.Drawing.Size(16, 24)
        Me.chkRepeat.TabIndex = 52
        Me.chkRepeat.Text = "Exact"
        '
        'TxtRepeatno
        '
        Me.TxtRepeatno.AcceptsReturn = True
        Me.TxtRepeatno.AutoSize = False
        Me.TxtRepeatno.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRepeatno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRepeatno.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRepeatno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRepeatno.Location = New System.Drawing.Point(642, 31)
        Me.TxtRepeatno.MaxLength = 50
        Me.TxtRepeatno.Name = "TxtRepeatno"
        Me.TxtRepeatno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRepeatno.Size = New System.Drawing.Size(96, 20)
        Me.TxtRepeatno.TabIndex = 48
        Me.TxtRepeatno.Text = ""
        '
        'lblRepeat
        '
        Me.lblRepeat.AutoSize = True
        Me.lblRepeat.BackColor = System.Drawing.Color.Linen
        Me.lblRepeat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRepeat.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepeat.ForeColor = System.Drawing.Color.Navy
        Me.lblRepeat.Location = New System.Drawing.Point(624, 8)
        Me.lblRepeat.Name = "lblRepeat"
        Me.lblRepeat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRepeat.Size = New System.Drawing.Size(112, 13)
        Me.lblRepeat.TabIndex = 49
        Me.lblRepeat.Text = "Repeat TrimSpec"
        '
        'txtStyle
        '
        Me.txtStyle.AcceptsReturn = True
        Me.txtStyle.AutoSize = False
        Me.txtStyle.BackColor = System.Drawing.SystemColors.Window
        Me.txtStyle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStyle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStyle.Location = New System.Drawing.Point(317, 37)
        Me.txtStyle.MaxLength = 50
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.ReadOnly = True
        Me.txtStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStyle.Size = New System.Drawing.Size(123, 20)
        Me.txtStyle.TabIndex = 46
        Me.txtStyle.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Linen
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(224, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Style/Article"
        '
        'TxtOrderno
        '
        Me.TxtOrderno.AcceptsReturn = True
        Me.TxtOrderno.AutoSize = False
        Me.TxtOrderno.BackColor = System.Drawing.SystemColors.Window
        Me.TxtOrderno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtOrderno.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOrderno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtOrderno.Location = New System.Drawing.Point(317, 11)
        Me.TxtOrderno.MaxLength = 50
        Me.TxtOrderno.Name = "TxtOrderno"
        Me.TxtOrderno.ReadOnly = True
        Me.TxtOrderno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtOrderno.Size = New System.Drawing.Size(123, 20)
        Me.TxtOrderno.TabIndex = 44
        Me.TxtOrderno.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Linen
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(224, ColEstQty)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "OrderNo"
        '
        'txtIpono
        '
        Me.txtIpono.AcceptsReturn = True
        Me.txtIpono.AutoSize = False
        Me.txtIpono.BackColor = System.Drawing.SystemColors.Window
        Me.txtIpono.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIpono.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIpono.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIpono.Location = New System.Drawing.Point(56, 37)
        Me.txtIpono.MaxLength = 50
        Me.txtIpono.Name = "txtIpono"
        Me.txtIpono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIpono.Size = New System.Drawing.Size(160, 20)
        Me.txtIpono.TabIndex = 2
        Me.txtIpono.Text = ""
        '
        'lblIpono
        '
        Me.lblIpono.AutoSize = True
        Me.lblIpono.BackColor = System.Drawing.Color.Linen
        Me.lblIpono.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIpono.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIpono.ForeColor = System.Drawing.Color.Navy
        Me.lblIpono.Location = New System.Drawing.Point(7, 39)
        Me.lblIpono.Name = "lblIpono"
        Me.lblIpono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIpono.Size = New System.Drawing.Size(42, 13)
        Me.lblIpono.TabIndex = 43
        Me.lblIpono.Text = "Ipono"
        '
        'TxtBuyer
        '
        Me.TxtBuyer.AcceptsReturn = True
        Me.TxtBuyer.AutoSize = False
        Me.TxtBuyer.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBuyer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtBuyer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBuyer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtBuyer.Location = New System.Drawing.Point(56, 11)
        Me.TxtBuyer.MaxLength = 50
        Me.TxtBuyer.Name = "TxtBuyer"
        Me.TxtBuyer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtBuyer.Size = New System.Drawing.Size(160, 20)
        Me.TxtBuyer.TabIndex = 1
        Me.TxtBuyer.Text = ""
        '
        'lblBuyer
        '
        Me.lblBuyer.AutoSize = True
        Me.lblBuyer.BackColor = System.Drawing.Color.Linen
        Me.lblBuyer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.Navy
        Me.lblBuyer.Location = New System.Drawing.Point(7, 13)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBuyer.Size = New System.Drawing.Size(41, 13)
        Me.lblBuyer.TabIndex = 41
        Me.lblBuyer.Text = "Buyer"
        '
        'GrpSize
        '
        Me.GrpSize.Controls.Add(Me.txtdiv)
        Me.GrpSize.Controls.Add(Me.Label18)
        Me.GrpSize.Controls.Add(Me.cboUnit)
        Me.GrpSize.Controls.Add(Me.lblMinus)
        Me.GrpSize.Controls.Add(Me.btnSizeSub)
        Me.GrpSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrpSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrpSize.Location = New System.Drawing.Point(6, 194)
        Me.GrpSize.Name = "GrpSize"
        Me.GrpSize.Size = New System.Drawing.Size(322, 46)
        Me.GrpSize.TabIndex = 126
        Me.GrpSize.TabStop = False
        '
        'txtdiv
        '
        Me.txtdiv.Location = New System.Drawing.Point(197, ColEstQty)
        Me.txtdiv.Name = "txtdiv"
        Me.txtdiv.Size = New System.Drawing.Size(51, 20)
        Me.txtdiv.TabIndex = 72
        Me.txtdiv.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(135, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 27)
        Me.Label18.TabIndex = 73
        Me.Label18.Text = "Est Qty Divide by /"
        '
        'cboUnit
        '
        Me.cboUnit.Items.AddRange(New Object() {"Nos", "Cones", "Tubes", "Gross", "Grams", "Mtrs"})
        Me.cboUnit.Location = New System.Drawing.Point(248, ColEstQty)
        Me.cboUnit.Name = "cboUnit"
        Me.cboUnit.Size = New System.Drawing.Size(72, 21)
        Me.cboUnit.TabIndex = 74
        '
        'lblMinus
        '
        Me.lblMinus.AutoSize = True
        Me.lblMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinus.ForeColor = System.Drawing.Color.Black
        Me.lblMinus.Location = New System.Drawing.Point(30, 8)
        Me.lblMinus.Name = "lblMinus"
        Me.lblMinus.Size = New System.Drawing.Size(97, 16)
        Me.lblMinus.TabIndex = ColTspno
        Me.lblMinus.Text = "Delete Active Row"
        '
        'btnSizeSub
        '
        Me.btnSizeSub.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSizeSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSizeSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSizeSub.ImageIndex = 1
        Me.btnSizeSub.ImageList = Me.ImageList1
        Me.btnSizeSub.Location = New System.Drawing.Point(1, 3)
        Me.btnSizeSub.Name = "btnSizeSub"
        Me.btnSizeSub.Size = New System.Drawing.Size(24, ColPostatus)
        Me.btnSizeSub.TabIndex = 1
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(792, 42)
        Me.tbrGeneral.TabIndex = 107
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Add New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Modify"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete Records"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Tag = ""
        Me.ToolBarButton4.Visible = False
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        Me.ToolBarButton5.ToolTipText = "Save Record"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "Cancel"
        Me.ToolBarButton6.ToolTipText = "Cancel"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Tag = ""
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Exit"
        Me.ToolBarButton8.ToolTipText = "Exit"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Tag = ""
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search"
        Me.ToolBarButton9.Visible = False
        '
        'TxtTotqty
        '
        Me.TxtTotqty.AcceptsReturn = True
        Me.TxtTotqty.AutoSize = False
        Me.TxtTotqty.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTotqty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTotqty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotqty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTotqty.Location = New System.Drawing.Point(515, 94)
        Me.TxtTotqty.MaxLength = 50
        Me.TxtTotqty.Name = "TxtTotqty"
        Me.TxtTotqty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTotqty.Size = New System.Drawing.Size(101, 20)
        Me.TxtTotqty.TabIndex = 108
        Me.TxtTotqty.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Linen
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(452, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "Total Qty"
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = True
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.Yellow
        Me.lblCaption.Location = New System.Drawing.Point(620, 16)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(151, ColTspno)
        Me.lblCaption.TabIndex = 110
        Me.lblCaption.Text = "Trims Specification"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.RoyalBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblCompany)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Location = New System.Drawing.Point(0, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(784, 20)
        Me.Panel2.TabIndex = 142
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Yellow
        Me.lblCompany.LinkColor = System.Drawing.Color.Yellow
        Me.lblCompany.Location = New System.Drawing.Point(448, 3)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(304, 11)
        Me.lblCompany.TabIndex = 2
        Me.lblCompany.TabStop = True
        Me.lblCompany.Text = "Company"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Yellow
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(-4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(212, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "          NORTHWIND - Trims Specification"
        '
        'FrmTrimSpec
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(792, 533)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TxtTotqty)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.PanelBorder)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "FrmTrimSpec"
        Me.Text = "Trims Specification"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelBorder.ResumeLayout(False)
        Me.GrpOrder.ResumeLayout(False)
        Me.GrpConsCalc.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.grdTrimDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCons.ResumeLayout(False)
        Me.GrpItem.ResumeLayout(False)
        Me.GrpHeader.ResumeLayout(False)
        Me.GrpSize.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
