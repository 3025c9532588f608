Partial Class frmStatus
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents chkOrdered As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboIL As System.Windows.Forms.ComboBox
    Friend WithEvents lblTypeIL As System.Windows.Forms.Label
    Friend WithEvents CboDiv As System.Windows.Forms.ComboBox
    Friend WithEvents cmbgartype As System.Windows.Forms.ComboBox
    Friend WithEvents lblgrmtype As System.Windows.Forms.Label
    Friend WithEvents chpendingissue As System.Windows.Forms.CheckBox
    Friend WithEvents txtunit As System.Windows.Forms.TextBox
    Friend WithEvents dtdselc As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblunit As System.Windows.Forms.Label
    Friend WithEvents todt As System.Windows.Forms.DateTimePicker
    Friend WithEvents frmdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents CboUnit As System.Windows.Forms.ComboBox
    Friend WithEvents PnlRadio As System.Windows.Forms.Panel
    Friend WithEvents RbtnNone As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnExcess As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnBaltosup As System.Windows.Forms.RadioButton
End Class
