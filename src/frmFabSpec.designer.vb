Partial Public Class frmFabSpec
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPrintText As System.Windows.Forms.TextBox
    Friend WithEvents txtBleachText As System.Windows.Forms.TextBox
    Friend WithEvents chkSameColor As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCreateItem As System.Windows.Forms.CheckBox
    Friend WithEvents txtAllow As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DtReqDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboSpecType As System.Windows.Forms.ComboBox
    Friend WithEvents cboWidthUnit As System.Windows.Forms.ComboBox
    Friend WithEvents OptCosting As System.Windows.Forms.RadioButton
    Friend WithEvents OptSample As System.Windows.Forms.RadioButton
    Friend WithEvents OptOthers As System.Windows.Forms.RadioButton
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkRep As System.Windows.Forms.CheckBox
    Friend WithEvents txtRepeat As System.Windows.Forms.TextBox
    Friend WithEvents lblTrimSpec As System.Windows.Forms.LinkLabel
End Class
