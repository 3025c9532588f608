Partial Public Class frmAssortment
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents grpColor As System.Windows.Forms.GroupBox
    Friend WithEvents btColorSub As System.Windows.Forms.Button
    Friend WithEvents btnColorAdd As System.Windows.Forms.Button
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblOrderQty As System.Windows.Forms.Label
    Friend WithEvents grdAssort As AxFPSpread.AxvaSpread
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents btnSizeSub As System.Windows.Forms.Button
    Friend WithEvents btnSizeAdd As System.Windows.Forms.Button
    Friend WithEvents TxtGarment As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtSeason As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtColors As System.Windows.Forms.TextBox
    Friend WithEvents txtSizes As System.Windows.Forms.TextBox
    Friend WithEvents GrpSize As System.Windows.Forms.GroupBox
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblFab As System.Windows.Forms.Label
    Friend WithEvents lblTrim As System.Windows.Forms.Label
    Friend WithEvents lblWo As System.Windows.Forms.Label
    Friend WithEvents CmbSizes As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_AddSize As System.Windows.Forms.Button
End Class
