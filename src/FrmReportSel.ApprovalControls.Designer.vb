Partial Class FrmReportSel
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblFactual As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents PnlCustom As System.Windows.Forms.Panel
    Friend WithEvents LlblCust As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlApproval As System.Windows.Forms.Panel
    Friend WithEvents rbtnApproved As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNonApproved As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAll As System.Windows.Forms.RadioButton
    Friend WithEvents pnlIpoNo As System.Windows.Forms.Panel
    Friend WithEvents ChkStyle As System.Windows.Forms.CheckBox
End Class
