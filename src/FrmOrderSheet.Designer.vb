Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form

    Friend WithEvents lstSizes As System.Windows.Forms.ListView
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtsize As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkSizeWise As System.Windows.Forms.CheckBox
End Class
