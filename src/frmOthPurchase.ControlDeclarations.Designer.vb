Partial Class frmOthPurchase
    Inherits System.Windows.Forms.Form

    Friend WithEvents RdBtnDOS As System.Windows.Forms.RadioButton
    Friend WithEvents RdBtnHTML As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtTopMargin As System.Windows.Forms.TextBox
    Friend WithEvents ChkPrePrinted As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents txtExRate As System.Windows.Forms.TextBox
    Friend WithEvents txtDays As System.Windows.Forms.ComboBox
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Public WithEvents txtExQty As System.Windows.Forms.TextBox
    Friend WithEvents chkTestReport As System.Windows.Forms.CheckBox
    Friend WithEvents chkDrawBack As System.Windows.Forms.CheckBox
    Friend WithEvents txtBank As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents CboTranShip As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents cboPartShip As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtETA As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtETD As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtSupp As System.Windows.Forms.RichTextBox
    Friend WithEvents RADCry As System.Windows.Forms.RadioButton
    Friend WithEvents lblYear As System.Windows.Forms.Label
End Class
