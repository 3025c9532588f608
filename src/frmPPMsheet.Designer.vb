Partial Class frmPPMsheet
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
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Friend WithEvents grddetails As AxFPSpreadADO.AxfpSpread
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
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Public WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents lblIpoNo As System.Windows.Forms.Label
    Friend WithEvents lblWoNo As System.Windows.Forms.Label
    Friend WithEvents lblShipDt As System.Windows.Forms.Label
    Friend WithEvents lblWoDate As System.Windows.Forms.Label
    Friend WithEvents lblFactory As System.Windows.Forms.Label
    Friend WithEvents lblOrdQty As System.Windows.Forms.Label
    Friend WithEvents lblDelvDt As System.Windows.Forms.Label
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtIpoNo As System.Windows.Forms.TextBox
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents txtWoNo As System.Windows.Forms.TextBox
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents dtpShipDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpWoDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFactory As System.Windows.Forms.TextBox
    Friend WithEvents txtOrdQty As System.Windows.Forms.TextBox
    Friend WithEvents dtpDelvDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblGarment As System.Windows.Forms.Label
    Friend WithEvents txtGarment As System.Windows.Forms.TextBox
    Friend WithEvents pnlDetail As System.Windows.Forms.Panel
    Friend WithEvents grpAddRem As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelRow As System.Windows.Forms.Button
    Friend WithEvents btnAddrow As System.Windows.Forms.Button
    Friend WithEvents tbcMain As System.Windows.Forms.TabControl
    Friend WithEvents TabGrdDetails As System.Windows.Forms.TabPage
    Friend WithEvents lblHide As System.Windows.Forms.Label
    Friend WithEvents TabRemarks As System.Windows.Forms.TabPage
    Friend WithEvents rtfRemarks1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtfRemarks2 As System.Windows.Forms.RichTextBox
    Friend WithEvents lblRemarks1 As System.Windows.Forms.Label
    Friend WithEvents lblRemarks2 As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblrepeatedipono As System.Windows.Forms.Label
    Friend WithEvents txtrepipono As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPPMsheet))
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.txtrepipono = New System.Windows.Forms.TextBox()
        Me.lblrepeatedipono = New System.Windows.Forms.Label()
        Me.txtGarment = New System.Windows.Forms.TextBox()
        Me.lblGarment = New System.Windows.Forms.Label()
        Me.dtpDelvDt = New System.Windows.Forms.DateTimePicker()
        Me.txtOrdQty = New System.Windows.Forms.TextBox()
        Me.txtFactory = New System.Windows.Forms.TextBox()
        Me.dtpWoDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpShipDt = New System.Windows.Forms.DateTimePicker()
        Me.lblOrderNo = New System.Windows.Forms.Label()
        Me.txtOrderNo = New System.Windows.Forms.TextBox()
        Me.txtWoNo = New System.Windows.Forms.TextBox()
        Me.txtStyle = New System.Windows.Forms.TextBox()
        Me.txtIpoNo = New System.Windows.Forms.TextBox()
        Me.txtBuyer = New System.Windows.Forms.TextBox()
        Me.lblDelvDt = New System.Windows.Forms.Label()
        Me.lblOrdQty = New System.Windows.Forms.Label()
        Me.lblFactory = New System.Windows.Forms.Label()
        Me.lblWoDate = New System.Windows.Forms.Label()
        Me.lblShipDt = New System.Windows.Forms.Label()
        Me.lblWoNo = New System.Windows.Forms.Label()
        Me.lblIpoNo = New System.Windows.Forms.Label()
        Me.lblStyle = New System.Windows.Forms.Label()
        Me.lblBuyer = New System.Windows.Forms.Label()
        Me.pnlDetail = New System.Windows.Forms.Panel()
        Me.lblHide = New System.Windows.Forms.Label()
        Me.tbcMain = New System.Windows.Forms.TabControl()
        Me.TabGrdDetails = New System.Windows.Forms.TabPage()
        Me.grddetails = New AxFPSpreadADO.AxfpSpread()
        Me.grpAddRem = New System.Windows.Forms.GroupBox()
        Me.btnDelRow = New System.Windows.Forms.Button()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAddrow = New System.Windows.Forms.Button()
        Me.TabRemarks = New System.Windows.Forms.TabPage()
        Me.lblRemarks2 = New System.Windows.Forms.Label()
        Me.lblRemarks1 = New System.Windows.Forms.Label()
        Me.rtfRemarks2 = New System.Windows.Forms.RichTextBox()
        Me.rtfRemarks1 = New System.Windows.Forms.RichTextBox()
        Me.tbrGeneral = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton()
        Me.lblHead = New System.Windows.Forms.Label()
        Me.PnlHeader.SuspendLayout()
        Me.pnlDetail.SuspendLayout()
        Me.tbcMain.SuspendLayout()
        Me.TabGrdDetails.SuspendLayout()
        CType(Me.grddetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAddRem.SuspendLayout()
        Me.TabRemarks.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlHeader
        '
        Me.PnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(237, Byte), CType(220, Byte), CType(220, Byte))
        Me.PnlHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlHeader.Controls.Add(Me.txtrepipono)
        Me.PnlHeader.Controls.Add(Me.lblrepeatedipono)
        Me.PnlHeader.Controls.Add(Me.txtGarment)
        Me.PnlHeader.Controls.Add(Me.lblGarment)
        Me.PnlHeader.Controls.Add(Me.dtpDelvDt)
        Me.PnlHeader.Controls.Add(Me.txtOrdQty)
        Me.PnlHeader.Controls.Add(Me.txtFactory)
        Me.PnlHeader.Controls.Add(Me.dtpWoDate)
        Me.PnlHeader.Controls.Add(Me.dtpShipDt)
        Me.PnlHeader.Controls.Add(Me.lblOrderNo)
        Me.PnlHeader.Controls.Add(Me.txtOrderNo)
        Me.PnlHeader.Controls.Add(Me.txtWoNo)
        Me.PnlHeader.Controls.Add(Me.txtStyle)
        Me.PnlHeader.Controls.Add(Me.txtIpoNo)
        Me.PnlHeader.Controls.Add(Me.txtBuyer)
        Me.PnlHeader.Controls.Add(Me.lblDelvDt)
        Me.PnlHeader.Controls.Add(Me.lblOrdQty)
        Me.PnlHeader.Controls.Add(Me.lblFactory)
        Me.PnlHeader.Controls.Add(Me.lblWoDate)
        Me.PnlHeader.Controls.Add(Me.lblShipDt)
        Me.PnlHeader.Controls.Add(Me.lblWoNo)
        Me.PnlHeader.Controls.Add(Me.lblIpoNo)
        Me.PnlHeader.Controls.Add(Me.lblStyle)
        Me.PnlHeader.Controls.Add(Me.lblBuyer)
        Me.PnlHeader.Location = New System.Drawing.Point(8, 72)
        Me.PnlHeader.Name = "PnlHeader"
        Me.PnlHeader.Size = New System.Drawing.Size(744, 88)
        Me.PnlHeader.TabIndex = 0
        '
        'txtrepipono
        '
        Me.txtrepipono.Location = New System.Drawing.Point(640, 32)
        Me.txtrepipono.Name = "txtrepipono"
        Me.txtrepipono.Size = New System.Drawing.Size(56, 20)
        Me.txtrepipono.TabIndex = 23
        Me.txtrepipono.Text = ""
        '
        'lblrepeatedipono
        '
        Me.lblrepeatedipono.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblrepeatedipono.Location = New System.Drawing.Point(544, 32)
        Me.lblrepeatedipono.Name = "lblrepeatedipono"
        Me.lblrepeatedipono.Size = New System.Drawing.Size(88, 16)
        Me.lblrepeatedipono.TabIndex = 22
        Me.lblrepeatedipono.Text = "Repeat Ipo No"
        '
        'txtGarment
        '
        Me.txtGarment.Location = New System.Drawing.Point(104, 32)
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.Size = New System.Drawing.Size(144, 20)
        Me.txtGarment.TabIndex = 21
        Me.txtGarment.Text = ""
        '
        'lblGarment
        '
        Me.lblGarment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGarment.Location = New System.Drawing.Point(8, 32)
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.Size = New System.Drawing.Size(96, 16)
        Me.lblGarment.TabIndex = 20
        Me.lblGarment.Text = "Garment Desc"
        '
        'dtpDelvDt
        '
        Me.dtpDelvDt.CustomFormat = "dd/mm/yyyy"
        Me.dtpDelvDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDelvDt.Location = New System.Drawing.Point(640, 56)
        Me.dtpDelvDt.Name = "dtpDelvDt"
        Me.dtpDelvDt.Size = New System.Drawing.Size(88, 20)
        Me.dtpDelvDt.TabIndex = 19
        '
        'txtOrdQty
        '
        Me.txtOrdQty.Location = New System.Drawing.Point(320, 32)
        Me.txtOrdQty.Name = "txtOrdQty"
        Me.txtOrdQty.Size = New System.Drawing.Size(56, 20)
        Me.txtOrdQty.TabIndex = 18
        Me.txtOrdQty.Text = ""
        '
        'txtFactory
        '
        Me.txtFactory.Location = New System.Drawing.Point(320, 56)
        Me.txtFactory.Name = "txtFactory"
        Me.txtFactory.Size = New System.Drawing.Size(224, 20)
        Me.txtFactory.TabIndex = 17
        Me.txtFactory.Text = ""
        '
        'dtpWoDate
        '
        Me.dtpWoDate.CustomFormat = ""
        Me.dtpWoDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpWoDate.Location = New System.Drawing.Point(160, 56)
        Me.dtpWoDate.Name = "dtpWoDate"
        Me.dtpWoDate.Size = New System.Drawing.Size(88, 20)
        Me.dtpWoDate.TabIndex = 16
        '
        'dtpShipDt
        '
        Me.dtpShipDt.CustomFormat = "dd/mm/yyyy"
        Me.dtpShipDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpShipDt.Location = New System.Drawing.Point(456, 32)
        Me.dtpShipDt.Name = "dtpShipDt"
        Me.dtpShipDt.Size = New System.Drawing.Size(88, 20)
        Me.dtpShipDt.TabIndex = 15
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderNo.Location = New System.Drawing.Point(384, 8)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(64, 16)
        Me.lblOrderNo.TabIndex = 14
        Me.lblOrderNo.Text = "Order No"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Location = New System.Drawing.Point(456, 8)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(88, 20)
        Me.txtOrderNo.TabIndex = 13
        Me.txtOrderNo.Text = ""
        '
        'txtWoNo
        '
        Me.txtWoNo.Location = New System.Drawing.Point(56, 56)
        Me.txtWoNo.Name = "txtWoNo"
        Me.txtWoNo.Size = New System.Drawing.Size(56, 20)
        Me.txtWoNo.TabIndex = 12
        Me.txtWoNo.Text = ""
        '
        'txtStyle
        '
        Me.txtStyle.Location = New System.Drawing.Point(640, 8)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(96, 20)
        Me.txtStyle.TabIndex = 11
        Me.txtStyle.Text = ""
        '
        'txtIpoNo
        '
        Me.txtIpoNo.Location = New System.Drawing.Point(320, 8)
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.Size = New System.Drawing.Size(56, 20)
        Me.txtIpoNo.TabIndex = 10
        Me.txtIpoNo.Text = ""
        '
        'txtBuyer
        '
        Me.txtBuyer.Location = New System.Drawing.Point(56, 8)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(192, 20)
        Me.txtBuyer.TabIndex = 9
        Me.txtBuyer.Text = ""
        '
        'lblDelvDt
        '
        Me.lblDelvDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelvDt.Location = New System.Drawing.Point(544, 56)
        Me.lblDelvDt.Name = "lblDelvDt"
        Me.lblDelvDt.Size = New System.Drawing.Size(96, 16)
        Me.lblDelvDt.TabIndex = 8
        Me.lblDelvDt.Text = "Delivery Date"
        '
        'lblOrdQty
        '
        Me.lblOrdQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdQty.Location = New System.Drawing.Point(256, 32)
        Me.lblOrdQty.Name = "lblOrdQty"
        Me.lblOrdQty.Size = New System.Drawing.Size(56, 16)
        Me.lblOrdQty.TabIndex = 7
        Me.lblOrdQty.Text = "Ord Qty"
        '
        'lblFactory
        '
        Me.lblFactory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFactory.Location = New System.Drawing.Point(256, 56)
        Me.lblFactory.Name = "lblFactory"
        Me.lblFactory.Size = New System.Drawing.Size(48, 16)
        Me.lblFactory.TabIndex = 6
        Me.lblFactory.Text = "Factory"
        '
        'lblWoDate
        '
        Me.lblWoDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWoDate.Location = New System.Drawing.Point(120, 56)
        Me.lblWoDate.Name = "lblWoDate"
        Me.lblWoDate.Size = New System.Drawing.Size(40, 16)
        Me.lblWoDate.TabIndex = 5
        Me.lblWoDate.Text = "Date"
        '
        'lblShipDt
        '
        Me.lblShipDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShipDt.Location = New System.Drawing.Point(384, 32)
        Me.lblShipDt.Name = "lblShipDt"
        Me.lblShipDt.Size = New System.Drawing.Size(64, 16)
        Me.lblShipDt.TabIndex = 4
        Me.lblShipDt.Text = "Ship Date"
        '
        'lblWoNo
        '
        Me.lblWoNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWoNo.Location = New System.Drawing.Point(8, 56)
        Me.lblWoNo.Name = "lblWoNo"
        Me.lblWoNo.Size = New System.Drawing.Size(40, 16)
        Me.lblWoNo.TabIndex = 3
        Me.lblWoNo.Text = "WoNo"
        '
        'lblIpoNo
        '
        Me.lblIpoNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIpoNo.Location = New System.Drawing.Point(256, 8)
        Me.lblIpoNo.Name = "lblIpoNo"
        Me.lblIpoNo.Size = New System.Drawing.Size(48, 16)
        Me.lblIpoNo.TabIndex = 2
        Me.lblIpoNo.Text = "Ipo No"
        '
        'lblStyle
        '
        Me.lblStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStyle.Location = New System.Drawing.Point(544, 8)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(72, 16)
        Me.lblStyle.TabIndex = 1
        Me.lblStyle.Text = "Style/ArtNo"
        '
        'lblBuyer
        '
        Me.lblBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.Location = New System.Drawing.Point(8, 8)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(48, 16)
        Me.lblBuyer.TabIndex = 0
        Me.lblBuyer.Text = "Buyer"
        '
        'pnlDetail
        '
        Me.pnlDetail.BackColor = System.Drawing.Color.FromArgb(CType(237, Byte), CType(220, Byte), CType(220, Byte))
        Me.pnlDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDetail.Controls.Add(Me.lblHide)
        Me.pnlDetail.Controls.Add(Me.tbcMain)
        Me.pnlDetail.Location = New System.Drawing.Point(8, 160)
        Me.pnlDetail.Name = "pnlDetail"
        Me.pnlDetail.Size = New System.Drawing.Size(744, 352)
        Me.pnlDetail.TabIndex = 1
        '
        'lblHide
        '
        Me.lblHide.BackColor = System.Drawing.Color.FromArgb(CType(237, Byte), CType(220, Byte), CType(220, Byte))
        Me.lblHide.Location = New System.Drawing.Point(108, -6)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.Size = New System.Drawing.Size(632, 23)
        Me.lblHide.TabIndex = 22
        '
        'tbcMain
        '
        Me.tbcMain.Controls.Add(Me.TabGrdDetails)
        Me.tbcMain.Controls.Add(Me.TabRemarks)
        Me.tbcMain.Location = New System.Drawing.Point(0, 0)
        Me.tbcMain.Name = "tbcMain"
        Me.tbcMain.SelectedIndex = 0
        Me.tbcMain.Size = New System.Drawing.Size(738, 352)
        Me.tbcMain.TabIndex = 133
        '
        'TabGrdDetails
        '
        Me.TabGrdDetails.BackColor = System.Drawing.Color.FromArgb(CType(237, Byte), CType(220, Byte), CType(220, Byte))
        Me.TabGrdDetails.Controls.Add(Me.grddetails)
        Me.TabGrdDetails.Controls.Add(Me.grpAddRem)
        Me.TabGrdDetails.Location = New System.Drawing.Point(4, 22)
        Me.TabGrdDetails.Name = "TabGrdDetails"
        Me.TabGrdDetails.Size = New System.Drawing.Size(730, 326)
        Me.TabGrdDetails.TabIndex = 0
        Me.TabGrdDetails.Text = "Details"
        '
        'grddetails
        '
        Me.grddetails.ContainingControl = Me
        Me.grddetails.DataSource = Nothing
        Me.grddetails.Location = New System.Drawing.Point(8, 8)
        Me.grddetails.Name = "grddetails"
        Me.grddetails.OcxState = CType(resources.GetObject("grddetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grddetails.Size = New System.Drawing.Size(714, 282)
        Me.grddetails.TabIndex = 111
        Me.grddetails.TabStop = False
        '
        'grpAddRem
        '
        Me.grpAddRem.Controls.Add(Me.btnDelRow)
        Me.grpAddRem.Controls.Add(Me.btnAddrow)
        Me.grpAddRem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAddRem.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(64, Byte), CType(0, Byte))
        Me.grpAddRem.Location = New System.Drawing.Point(24, 288)
        Me.grpAddRem.Name = "grpAddRem"
        Me.grpAddRem.Size = New System.Drawing.Size(56, 32)
        Me.grpAddRem.TabIndex = 132
        Me.grpAddRem.TabStop = False
        '
        'btnDelRow
        '
        Me.btnDelRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelRow.ForeColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.btnDelRow.ImageIndex = 1
        Me.btnDelRow.ImageList = Me.ImageList3
        Me.btnDelRow.Location = New System.Drawing.Point(24, 7)
        Me.btnDelRow.Name = "btnDelRow"
        Me.btnDelRow.Size = New System.Drawing.Size(24, 23)
        Me.btnDelRow.TabIndex = 1
        '
        'ImageList3
        '
        Me.ImageList3.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnAddrow
        '
        Me.btnAddrow.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.btnAddrow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddrow.ForeColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.btnAddrow.Image = CType(resources.GetObject("btnAddrow.Image"), System.Drawing.Image)
        Me.btnAddrow.Location = New System.Drawing.Point(3, 8)
        Me.btnAddrow.Name = "btnAddrow"
        Me.btnAddrow.Size = New System.Drawing.Size(24, 20)
        Me.btnAddrow.TabIndex = 0
        '
        'TabRemarks
        '
        Me.TabRemarks.BackColor = System.Drawing.Color.FromArgb(CType(237, Byte), CType(220, Byte), CType(220, Byte))
        Me.TabRemarks.Controls.Add(Me.lblRemarks2)
        Me.TabRemarks.Controls.Add(Me.lblRemarks1)
        Me.TabRemarks.Controls.Add(Me.rtfRemarks2)
        Me.TabRemarks.Controls.Add(Me.rtfRemarks1)
        Me.TabRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabRemarks.Location = New System.Drawing.Point(4, 22)
        Me.TabRemarks.Name = "TabRemarks"
        Me.TabRemarks.Size = New System.Drawing.Size(730, 326)
        Me.TabRemarks.TabIndex = 1
        Me.TabRemarks.Text = "Remarks"
        '
        'lblRemarks2
        '
        Me.lblRemarks2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks2.ForeColor = System.Drawing.Color.Maroon
        Me.lblRemarks2.Location = New System.Drawing.Point(24, 176)
        Me.lblRemarks2.Name = "lblRemarks2"
        Me.lblRemarks2.Size = New System.Drawing.Size(296, 16)
        Me.lblRemarks2.TabIndex = 3
        Me.lblRemarks2.Text = "THINGS TO BE CLARIFIED/RE-CONFIRMED :"
        '
        'lblRemarks1
        '
        Me.lblRemarks1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks1.ForeColor = System.Drawing.Color.Maroon
        Me.lblRemarks1.Location = New System.Drawing.Point(24, 16)
        Me.lblRemarks1.Name = "lblRemarks1"
        Me.lblRemarks1.Size = New System.Drawing.Size(480, 16)
        Me.lblRemarks1.TabIndex = 2
        Me.lblRemarks1.Text = "CRITICAL AREAS TO BE SPECIALLY TAKEN CARE DURING PRODUCTION :"
        '
        'rtfRemarks2
        '
        Me.rtfRemarks2.Location = New System.Drawing.Point(40, 200)
        Me.rtfRemarks2.MaxLength = 300
        Me.rtfRemarks2.Name = "rtfRemarks2"
        Me.rtfRemarks2.Size = New System.Drawing.Size(672, 112)
        Me.rtfRemarks2.TabIndex = 1
        Me.rtfRemarks2.Text = ""
        '
        'rtfRemarks1
        '
        Me.rtfRemarks1.Location = New System.Drawing.Point(40, 40)
        Me.rtfRemarks1.MaxLength = 300
        Me.rtfRemarks1.Name = "rtfRemarks1"
        Me.rtfRemarks1.Size = New System.Drawing.Size(672, 112)
        Me.rtfRemarks1.TabIndex = 0
        Me.rtfRemarks1.Text = ""
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(760, 41)
        Me.tbrGeneral.TabIndex = 108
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
        Me.ToolBarButton3.ToolTipText = "Delete Users"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Tag = ""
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
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Tag = ""
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Close"
        Me.ToolBarButton8.ToolTipText = "Exit"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Tag = "Search"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        '
        'lblHead
        '
        Me.lblHead.BackColor = System.Drawing.Color.FromArgb(CType(190, Byte), CType(124, Byte), CType(124, Byte))
        Me.lblHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHead.ForeColor = System.Drawing.Color.White
        Me.lblHead.Location = New System.Drawing.Point(8, 48)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(744, 24)
        Me.lblHead.TabIndex = 109
        Me.lblHead.Text = "PP Meeting Chart"
        Me.lblHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmPPMsheet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(211, Byte), CType(171, Byte), CType(171, Byte))
        Me.ClientSize = New System.Drawing.Size(760, 517)
        Me.Controls.Add(Me.lblHead)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.pnlDetail)
        Me.Controls.Add(Me.PnlHeader)
        Me.Name = "frmPPMsheet"
        Me.Text = "PP Meeting Sheet"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlHeader.ResumeLayout(False)
        Me.pnlDetail.ResumeLayout(False)
        Me.tbcMain.ResumeLayout(False)
        Me.TabGrdDetails.ResumeLayout(False)
        CType(Me.grddetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAddRem.ResumeLayout(False)
        Me.TabRemarks.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
