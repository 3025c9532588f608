Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlApproval As System.Windows.Forms.Panel
    Friend WithEvents rbtnApproved As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNonApproved As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAll As System.Windows.Forms.RadioButton
    Friend WithEvents pnlIpoNo As System.Windows.Forms.Panel
    Friend WithEvents ButtonView As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents AxfpSpreadOrderReview As AxFPSpreadADO.AxfpSpread
    Friend WithEvents TextBoxStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxClosed As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxType As System.Windows.Forms.ComboBox
    Friend WithEvents ChkStyle As System.Windows.Forms.CheckBox
End Class
