Partial Class frmWO
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtTrimsBreak As System.Windows.Forms.TextBox
    Friend WithEvents lblTrimsbreak1 As System.Windows.Forms.Label
    Friend WithEvents lblTrimsBreak As System.Windows.Forms.Label
    Friend WithEvents chkAmendHistory As System.Windows.Forms.CheckBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
	Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
	Friend WithEvents ComboBoxFormat As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxBuyerGroup As System.Windows.Forms.TextBox
    Friend WithEvents LabelBuyerGroup As System.Windows.Forms.Label
    Friend WithEvents ChkRate As System.Windows.Forms.CheckBox
End Class
