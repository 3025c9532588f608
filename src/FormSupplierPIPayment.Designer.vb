<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSupplierPIPayment
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSupplierPIPayment))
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
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.AxfpSpread2 = New AxFPUSpreadADO.AxfpSpread
        Me.LabelPaymentNO = New System.Windows.Forms.Label
        Me.LabelPIDate = New System.Windows.Forms.Label
        Me.TextBoxPaymentNo = New System.Windows.Forms.TextBox
        Me.DtpPaymentDate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxSupplier = New System.Windows.Forms.TextBox
        Me.LabelSupplier = New System.Windows.Forms.Label
        Me.GroupBoxDetail = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnSizeAdd = New System.Windows.Forms.Button
        Me.TextBoxBalance = New System.Windows.Forms.TextBox
        Me.LabelTotalBalance = New System.Windows.Forms.Label
        Me.TextBoxTotalAmount = New System.Windows.Forms.TextBox
        Me.LabelTotalAMount = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.SpreadDetail = New AxFPSpreadADO.AxfpSpread
        Me.AxfpSpread3 = New AxFPSpreadADO.AxfpSpread
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox
        Me.LabelRemarks = New System.Windows.Forms.Label
        Me.TextBoxPayMode = New System.Windows.Forms.TextBox
        Me.LabelPaymode = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        CType(Me.AxfpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDetail.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.SpreadDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Cursor = System.Windows.Forms.Cursors.Default
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(856, 42)
        Me.tbrGeneral.TabIndex = 19
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Edit An Existing Record"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete An Existing Record"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = False
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Visible = False
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        Me.ToolBarButton5.ToolTipText = "Save Record"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "Cancel"
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Exit"
        Me.ToolBarButton8.ToolTipText = "Close Current Working Form"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search A Record"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.ForeColor = System.Drawing.Color.White
        Me.Panel2.Location = New System.Drawing.Point(-1, 45)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(857, 29)
        Me.Panel2.TabIndex = 150
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(349, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(157, 22)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Supplier PI Payment"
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
        '
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "orangeaddbt.png")
        Me.imgIcon.Images.SetKeyName(1, "orgedit2.png")
        Me.imgIcon.Images.SetKeyName(2, "orangedel-button.png")
        Me.imgIcon.Images.SetKeyName(3, "orangesave.png")
        Me.imgIcon.Images.SetKeyName(4, "orangedel.png")
        Me.imgIcon.Images.SetKeyName(5, "close.png")
        Me.imgIcon.Images.SetKeyName(6, "orangesearch1.png")
        Me.imgIcon.Images.SetKeyName(7, "")
        Me.imgIcon.Images.SetKeyName(8, "")
        Me.imgIcon.Images.SetKeyName(9, "orangeprintbt.png")
        Me.imgIcon.Images.SetKeyName(10, "")
        Me.imgIcon.Images.SetKeyName(11, "")
        Me.imgIcon.Images.SetKeyName(12, "")
        Me.imgIcon.Images.SetKeyName(13, "")
        Me.imgIcon.Images.SetKeyName(14, "")
        Me.imgIcon.Images.SetKeyName(15, "")
        Me.imgIcon.Images.SetKeyName(16, "")
        '
        'AxfpSpread2
        '
        Me.AxfpSpread2.DataSource = Nothing
        Me.AxfpSpread2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxfpSpread2.Location = New System.Drawing.Point(0, 0)
        Me.AxfpSpread2.Name = "AxfpSpread2"
        Me.AxfpSpread2.OcxState = CType(resources.GetObject("AxfpSpread2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread2.Size = New System.Drawing.Size(950, 244)
        Me.AxfpSpread2.TabIndex = 0
        '
        'LabelPaymentNO
        '
        Me.LabelPaymentNO.AutoSize = True
        Me.LabelPaymentNO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPaymentNO.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPaymentNO.Location = New System.Drawing.Point(3, 104)
        Me.LabelPaymentNO.Name = "LabelPaymentNO"
        Me.LabelPaymentNO.Size = New System.Drawing.Size(75, 15)
        Me.LabelPaymentNO.TabIndex = 151
        Me.LabelPaymentNO.Text = "Payment NO"
        '
        'LabelPIDate
        '
        Me.LabelPIDate.AutoSize = True
        Me.LabelPIDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPIDate.Location = New System.Drawing.Point(197, 104)
        Me.LabelPIDate.Name = "LabelPIDate"
        Me.LabelPIDate.Size = New System.Drawing.Size(81, 15)
        Me.LabelPIDate.TabIndex = 152
        Me.LabelPIDate.Text = "Payment Date"
        '
        'TextBoxPaymentNo
        '
        Me.TextBoxPaymentNo.Location = New System.Drawing.Point(95, 100)
        Me.TextBoxPaymentNo.Name = "TextBoxPaymentNo"
        Me.TextBoxPaymentNo.Size = New System.Drawing.Size(98, 23)
        Me.TextBoxPaymentNo.TabIndex = 1
        '
        'DtpPaymentDate
        '
        Me.DtpPaymentDate.AllowDrop = True
        Me.DtpPaymentDate.Enabled = False
        Me.DtpPaymentDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpPaymentDate.Location = New System.Drawing.Point(282, 100)
        Me.DtpPaymentDate.Name = "DtpPaymentDate"
        Me.DtpPaymentDate.Size = New System.Drawing.Size(84, 23)
        Me.DtpPaymentDate.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(78, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 158
        Me.Label1.Text = "*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(78, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "*"
        '
        'TextBoxSupplier
        '
        Me.TextBoxSupplier.Location = New System.Drawing.Point(95, 129)
        Me.TextBoxSupplier.Name = "TextBoxSupplier"
        Me.TextBoxSupplier.Size = New System.Drawing.Size(727, 23)
        Me.TextBoxSupplier.TabIndex = 3
        '
        'LabelSupplier
        '
        Me.LabelSupplier.AutoSize = True
        Me.LabelSupplier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelSupplier.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSupplier.Location = New System.Drawing.Point(3, 133)
        Me.LabelSupplier.Name = "LabelSupplier"
        Me.LabelSupplier.Size = New System.Drawing.Size(50, 15)
        Me.LabelSupplier.TabIndex = 160
        Me.LabelSupplier.Text = "Supplier"
        '
        'GroupBoxDetail
        '
        Me.GroupBoxDetail.Controls.Add(Me.Panel1)
        Me.GroupBoxDetail.Location = New System.Drawing.Point(6, 213)
        Me.GroupBoxDetail.Name = "GroupBoxDetail"
        Me.GroupBoxDetail.Size = New System.Drawing.Size(847, 334)
        Me.GroupBoxDetail.TabIndex = 179
        Me.GroupBoxDetail.TabStop = False
        Me.GroupBoxDetail.Text = "PI Detail"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSizeAdd)
        Me.Panel1.Controls.Add(Me.TextBoxBalance)
        Me.Panel1.Controls.Add(Me.LabelTotalBalance)
        Me.Panel1.Controls.Add(Me.TextBoxTotalAmount)
        Me.Panel1.Controls.Add(Me.LabelTotalAMount)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.SpreadDetail)
        Me.Panel1.Location = New System.Drawing.Point(11, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(831, 300)
        Me.Panel1.TabIndex = 1
        '
        'btnSizeAdd
        '
        Me.btnSizeAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSizeAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSizeAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSizeAdd.Image = CType(resources.GetObject("btnSizeAdd.Image"), System.Drawing.Image)
        Me.btnSizeAdd.Location = New System.Drawing.Point(17, 268)
        Me.btnSizeAdd.Name = "btnSizeAdd"
        Me.btnSizeAdd.Size = New System.Drawing.Size(24, 20)
        Me.btnSizeAdd.TabIndex = 180
        Me.btnSizeAdd.UseVisualStyleBackColor = False
        '
        'TextBoxBalance
        '
        Me.TextBoxBalance.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxBalance.Location = New System.Drawing.Point(686, 264)
        Me.TextBoxBalance.Name = "TextBoxBalance"
        Me.TextBoxBalance.ReadOnly = True
        Me.TextBoxBalance.Size = New System.Drawing.Size(94, 23)
        Me.TextBoxBalance.TabIndex = 178
        Me.TextBoxBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelTotalBalance
        '
        Me.LabelTotalBalance.AutoSize = True
        Me.LabelTotalBalance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotalBalance.Location = New System.Drawing.Point(587, 268)
        Me.LabelTotalBalance.Name = "LabelTotalBalance"
        Me.LabelTotalBalance.Size = New System.Drawing.Size(95, 15)
        Me.LabelTotalBalance.TabIndex = 179
        Me.LabelTotalBalance.Text = "Balance Amount"
        '
        'TextBoxTotalAmount
        '
        Me.TextBoxTotalAmount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxTotalAmount.Location = New System.Drawing.Point(484, 264)
        Me.TextBoxTotalAmount.Name = "TextBoxTotalAmount"
        Me.TextBoxTotalAmount.ReadOnly = True
        Me.TextBoxTotalAmount.Size = New System.Drawing.Size(94, 23)
        Me.TextBoxTotalAmount.TabIndex = 18
        Me.TextBoxTotalAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelTotalAMount
        '
        Me.LabelTotalAMount.AutoSize = True
        Me.LabelTotalAMount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotalAMount.Location = New System.Drawing.Point(399, 268)
        Me.LabelTotalAMount.Name = "LabelTotalAMount"
        Me.LabelTotalAMount.Size = New System.Drawing.Size(81, 15)
        Me.LabelTotalAMount.TabIndex = 177
        Me.LabelTotalAMount.Text = "Total Amount"
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.ImageIndex = 1
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(46, 268)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 23)
        Me.Button1.TabIndex = 16
        '
        'SpreadDetail
        '
        Me.SpreadDetail.DataSource = Nothing
        Me.SpreadDetail.Location = New System.Drawing.Point(9, 9)
        Me.SpreadDetail.Name = "SpreadDetail"
        Me.SpreadDetail.OcxState = CType(resources.GetObject("SpreadDetail.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SpreadDetail.Size = New System.Drawing.Size(816, 246)
        Me.SpreadDetail.TabIndex = 15
        '
        'AxfpSpread3
        '
        Me.AxfpSpread3.DataSource = Nothing
        Me.AxfpSpread3.Location = New System.Drawing.Point(219, 84)
        Me.AxfpSpread3.Name = "AxfpSpread3"
        Me.AxfpSpread3.OcxState = CType(resources.GetObject("AxfpSpread3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread3.Size = New System.Drawing.Size(144, 66)
        Me.AxfpSpread3.TabIndex = 0
        '
        'TextBoxRemarks
        '
        Me.TextBoxRemarks.Location = New System.Drawing.Point(95, 187)
        Me.TextBoxRemarks.MaxLength = 150
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(727, 23)
        Me.TextBoxRemarks.TabIndex = 10
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRemarks.Location = New System.Drawing.Point(3, 190)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(52, 15)
        Me.LabelRemarks.TabIndex = 180
        Me.LabelRemarks.Text = "Remarks"
        '
        'TextBoxPayMode
        '
        Me.TextBoxPayMode.Location = New System.Drawing.Point(95, 158)
        Me.TextBoxPayMode.MaxLength = 150
        Me.TextBoxPayMode.Name = "TextBoxPayMode"
        Me.TextBoxPayMode.Size = New System.Drawing.Size(727, 23)
        Me.TextBoxPayMode.TabIndex = 181
        '
        'LabelPaymode
        '
        Me.LabelPaymode.AutoSize = True
        Me.LabelPaymode.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPaymode.Location = New System.Drawing.Point(3, 161)
        Me.LabelPaymode.Name = "LabelPaymode"
        Me.LabelPaymode.Size = New System.Drawing.Size(60, 15)
        Me.LabelPaymode.TabIndex = 182
        Me.LabelPaymode.Text = "Pay Mode"
        '
        'FormSupplierPIPayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(856, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.TextBoxPayMode)
        Me.Controls.Add(Me.TextBoxRemarks)
        Me.Controls.Add(Me.LabelRemarks)
        Me.Controls.Add(Me.LabelPaymode)
        Me.Controls.Add(Me.GroupBoxDetail)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxSupplier)
        Me.Controls.Add(Me.LabelSupplier)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DtpPaymentDate)
        Me.Controls.Add(Me.TextBoxPaymentNo)
        Me.Controls.Add(Me.LabelPIDate)
        Me.Controls.Add(Me.LabelPaymentNO)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "FormSupplierPIPayment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supplier PI Payment"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.AxfpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDetail.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.SpreadDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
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
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents AxfpSpread2 As AxFPUSpreadADO.AxfpSpread
    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents LabelPaymentNO As System.Windows.Forms.Label
    Friend WithEvents LabelPIDate As System.Windows.Forms.Label
    Friend WithEvents TextBoxPaymentNo As System.Windows.Forms.TextBox
    Friend WithEvents DtpPaymentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSupplier As System.Windows.Forms.TextBox
    Friend WithEvents LabelSupplier As System.Windows.Forms.Label
    Friend WithEvents GroupBoxDetail As System.Windows.Forms.GroupBox
    Friend WithEvents AxfpSpread3 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SpreadDetail As AxFPSpreadADO.AxfpSpread
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBoxTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelTotalAMount As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents TextBoxPayMode As System.Windows.Forms.TextBox
    Friend WithEvents LabelPaymode As System.Windows.Forms.Label
    Friend WithEvents TextBoxBalance As System.Windows.Forms.TextBox
    Friend WithEvents LabelTotalBalance As System.Windows.Forms.Label
    Friend WithEvents btnSizeAdd As System.Windows.Forms.Button
End Class
