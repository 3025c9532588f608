<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGraph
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGraph))
        Me.MSChrt = New AxMSChart20Lib.AxMSChart
        Me.TTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PnlSheet = New System.Windows.Forms.Panel
        Me.grdDetails = New AxFPSpread.AxvaSpread
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ZoomPlus = New System.Windows.Forms.MenuItem
        Me.ZoomMinus = New System.Windows.Forms.MenuItem
        Me.PanelReport = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.LabelShippedQty = New System.Windows.Forms.Label
        Me.LabelOrderQty = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBoxMonth = New System.Windows.Forms.ComboBox
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread
        CType(Me.MSChrt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.PnlSheet.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelReport.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MSChrt
        '
        Me.MSChrt.DataSource = Nothing
        Me.MSChrt.Location = New System.Drawing.Point(0, 8)
        Me.MSChrt.Name = "MSChrt"
        Me.MSChrt.OcxState = CType(resources.GetObject("MSChrt.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MSChrt.Size = New System.Drawing.Size(935, 399)
        Me.MSChrt.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.MSChrt)
        Me.Panel2.Location = New System.Drawing.Point(16, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(940, 445)
        Me.Panel2.TabIndex = 2
        '
        'PnlSheet
        '
        Me.PnlSheet.Controls.Add(Me.grdDetails)
        Me.PnlSheet.Location = New System.Drawing.Point(16, 8)
        Me.PnlSheet.Name = "PnlSheet"
        Me.PnlSheet.Size = New System.Drawing.Size(943, 445)
        Me.PnlSheet.TabIndex = 3
        Me.PnlSheet.Visible = False
        '
        'grdDetails
        '
        Me.grdDetails.Location = New System.Drawing.Point(8, 8)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(768, 437)
        Me.grdDetails.TabIndex = 12
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ZoomPlus, Me.ZoomMinus})
        '
        'ZoomPlus
        '
        Me.ZoomPlus.Index = 0
        Me.ZoomPlus.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        Me.ZoomPlus.Text = "Zoom +           "
        '
        'ZoomMinus
        '
        Me.ZoomMinus.Index = 1
        Me.ZoomMinus.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.ZoomMinus.Text = "Zoom -          "
        '
        'PanelReport
        '
        Me.PanelReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelReport.Controls.Add(Me.Label4)
        Me.PanelReport.Controls.Add(Me.Label7)
        Me.PanelReport.Controls.Add(Me.Label6)
        Me.PanelReport.Controls.Add(Me.LabelShippedQty)
        Me.PanelReport.Controls.Add(Me.LabelOrderQty)
        Me.PanelReport.Controls.Add(Me.Label3)
        Me.PanelReport.Controls.Add(Me.Label2)
        Me.PanelReport.Controls.Add(Me.Label1)
        Me.PanelReport.Controls.Add(Me.ComboBoxMonth)
        Me.PanelReport.Controls.Add(Me.GridDetails)
        Me.PanelReport.Location = New System.Drawing.Point(16, 456)
        Me.PanelReport.Name = "PanelReport"
        Me.PanelReport.Size = New System.Drawing.Size(940, 155)
        Me.PanelReport.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(279, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "View Monthly Breakup"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Chartreuse
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(100, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 23)
        Me.Label7.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Red
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(100, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 23)
        Me.Label6.TabIndex = 7
        '
        'LabelShippedQty
        '
        Me.LabelShippedQty.BackColor = System.Drawing.Color.White
        Me.LabelShippedQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelShippedQty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelShippedQty.Location = New System.Drawing.Point(122, 96)
        Me.LabelShippedQty.Name = "LabelShippedQty"
        Me.LabelShippedQty.Size = New System.Drawing.Size(161, 23)
        Me.LabelShippedQty.TabIndex = 6
        Me.LabelShippedQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelOrderQty
        '
        Me.LabelOrderQty.BackColor = System.Drawing.Color.White
        Me.LabelOrderQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelOrderQty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOrderQty.Location = New System.Drawing.Point(122, 70)
        Me.LabelOrderQty.Name = "LabelOrderQty"
        Me.LabelOrderQty.Size = New System.Drawing.Size(161, 23)
        Me.LabelOrderQty.TabIndex = 5
        Me.LabelOrderQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Shipped Qty"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Ordered Qty"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select Month"
        '
        'ComboBoxMonth
        '
        Me.ComboBoxMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMonth.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxMonth.FormattingEnabled = True
        Me.ComboBoxMonth.Location = New System.Drawing.Point(100, 46)
        Me.ComboBoxMonth.Name = "ComboBoxMonth"
        Me.ComboBoxMonth.Size = New System.Drawing.Size(183, 21)
        Me.ComboBoxMonth.TabIndex = 1
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(289, 1)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(648, 148)
        Me.GridDetails.TabIndex = 0
        '
        'FrmGraph
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(222, 239, 255)
        Me.ClientSize = New System.Drawing.Size(971, 621)
        Me.Controls.Add(Me.PanelReport)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PnlSheet)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGraph"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmGraph"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.MSChrt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.PnlSheet.ResumeLayout(False)
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelReport.ResumeLayout(False)
        Me.PanelReport.PerformLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents MSChrt As AxMSChart20Lib.AxMSChart
    Friend WithEvents TTip As System.Windows.Forms.ToolTip
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grdDetails As AxFPSpread.AxvaSpread
    Friend WithEvents PnlSheet As System.Windows.Forms.Panel
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ZoomPlus As System.Windows.Forms.MenuItem
    Friend WithEvents PanelReport As System.Windows.Forms.Panel
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelShippedQty As System.Windows.Forms.Label
    Friend WithEvents LabelOrderQty As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ZoomMinus As System.Windows.Forms.MenuItem
End Class
