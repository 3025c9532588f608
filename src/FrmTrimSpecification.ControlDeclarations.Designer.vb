Partial Class FrmTrimSpecification
	Inherits System.Windows.Forms.Form

	Friend WithEvents Label24 As System.Windows.Forms.Label
	Friend WithEvents CboSource As System.Windows.Forms.ComboBox
	Public WithEvents txtSupplier As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents ChkSameColor As System.Windows.Forms.CheckBox
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Public WithEvents lblRepeat As System.Windows.Forms.Label
    Friend WithEvents DtReqDt As System.Windows.Forms.DateTimePicker
    Public WithEvents Label25 As System.Windows.Forms.Label
	Friend WithEvents ChkClear As System.Windows.Forms.CheckBox
	Friend WithEvents RdoCost As System.Windows.Forms.RadioButton
	Friend WithEvents RdoSample As System.Windows.Forms.RadioButton
	Friend WithEvents RdoMaster As System.Windows.Forms.RadioButton
End Class
