Partial Public Class FrmUnitConversion
    Inherits System.Windows.Forms.Form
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
    Friend WithEvents grdTrimDetails As AxFPSpread.AxvaSpread
    Friend WithEvents GrpConsCalc As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtCEstqty As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCqtyper As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCCons As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCtotqty As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
