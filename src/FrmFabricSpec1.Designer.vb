Partial Class FrmFabricSpec1
    Inherits System.Windows.Forms.Form

    Public WithEvents txtItem As System.Windows.Forms.TextBox
    Public WithEvents TxtItCode As System.Windows.Forms.TextBox
    Public WithEvents txtGarment As System.Windows.Forms.TextBox
    Public WithEvents TxtRepeatno As System.Windows.Forms.TextBox
    Public WithEvents txtStyle As System.Windows.Forms.TextBox
    Public WithEvents TxtOrderno As System.Windows.Forms.TextBox
    Public WithEvents txtIpono As System.Windows.Forms.TextBox
    Public WithEvents lblIpono As System.Windows.Forms.Label
    Public WithEvents txtcolor As System.Windows.Forms.TextBox
    Public WithEvents lblItSize As System.Windows.Forms.Label
    Public WithEvents lblRateUom As System.Windows.Forms.Label
    Public WithEvents lblItColor As System.Windows.Forms.Label
    Public WithEvents TxtTotqty As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblcolor As System.Windows.Forms.Label
    Public WithEvents txtcurrency As System.Windows.Forms.TextBox
    Public WithEvents txtSupplier As System.Windows.Forms.TextBox
    Public WithEvents lblRepeat As System.Windows.Forms.Label
    Friend WithEvents DtReqDt As System.Windows.Forms.DateTimePicker
    Public WithEvents Label25 As System.Windows.Forms.Label
End Class
