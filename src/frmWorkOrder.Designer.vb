Partial Public Class frmWorkOrder
    Inherits System.Windows.Forms.Form

    Public WithEvents txtFactoryUnit As System.Windows.Forms.TextBox
    Friend WithEvents txtDelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblTrimSpec As System.Windows.Forms.Label
    Friend WithEvents lblFabricSpec As System.Windows.Forms.Label
    Friend WithEvents fraWDDetails As System.Windows.Forms.GroupBox
    Friend WithEvents grdDetails As AxFPSpread.AxvaSpread
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents lblCompany As System.Windows.Forms.Label
    Public WithEvents txtGoodsFrom As System.Windows.Forms.TextBox
    Public WithEvents lblGoods As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Public WithEvents txtGoodFromT As System.Windows.Forms.TextBox
    Public WithEvents lblGoodsT As System.Windows.Forms.Label
End Class
