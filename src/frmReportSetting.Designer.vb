<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportSetting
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

    Friend WithEvents pnlGrid As System.Windows.Forms.Panel
    Friend WithEvents grdDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents trvReports As System.Windows.Forms.TreeView
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReportSetting))
        Me.pnlGrid = New System.Windows.Forms.Panel
        Me.grdDetails = New AxFPSpreadADO.AxfpSpread
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.trvReports = New System.Windows.Forms.TreeView
        Me.pnlGrid.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlGrid
        '
        Me.pnlGrid.Controls.Add(Me.grdDetails)
        Me.pnlGrid.Location = New System.Drawing.Point(152, 8)
        Me.pnlGrid.Name = "pnlGrid"
        Me.pnlGrid.Size = New System.Drawing.Size(424, 400)
        Me.pnlGrid.TabIndex = 1
        '
        'grdDetails
        '
        Me.grdDetails.ContainingControl = Me
        Me.grdDetails.DataSource = Nothing
        Me.grdDetails.Location = New System.Drawing.Point(8, 8)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(400, 384)
        Me.grdDetails.TabIndex = 0
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(32, 16)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "Edit"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(32, 48)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(32, 80)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'trvReports
        '
        Me.trvReports.ImageIndex = -1
        Me.trvReports.Location = New System.Drawing.Point(8, 120)
        Me.trvReports.Name = "trvReports"
        Me.trvReports.SelectedImageIndex = -1
        Me.trvReports.Size = New System.Drawing.Size(136, 288)
        Me.trvReports.TabIndex = 5
        '
        'frmReportSetting
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(576, 413)
        Me.Controls.Add(Me.trvReports)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.pnlGrid)
        Me.Name = "frmReportSetting"
        Me.Text = "frmReportSetting"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlGrid.ResumeLayout(False)
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
