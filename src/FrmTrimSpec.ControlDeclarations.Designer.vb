Partial Class FrmTrimSpec
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents chkSameSize As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSameColor As System.Windows.Forms.CheckBox
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GrpConsCalc As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCtotqty As System.Windows.Forms.TextBox
    Friend WithEvents txtCCons As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCqtyper As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCEstqty As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtdiv As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ChkInsert As System.Windows.Forms.CheckBox
    Friend WithEvents cboUnit As System.Windows.Forms.ComboBox
    Friend WithEvents lblCompany As System.Windows.Forms.LinkLabel
    Public WithEvents lblRepeat As System.Windows.Forms.Label
    Friend WithEvents TxtProcess As System.Windows.Forms.TextBox
    Friend WithEvents ChkProcess As System.Windows.Forms.CheckBox
    Friend WithEvents DtReqDt As System.Windows.Forms.DateTimePicker
    Public WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ChkClear As System.Windows.Forms.CheckBox
    Friend WithEvents RdoCost As System.Windows.Forms.RadioButton
    Friend WithEvents RdoSample As System.Windows.Forms.RadioButton
    Friend WithEvents RdoMaster As System.Windows.Forms.RadioButton
End Class
