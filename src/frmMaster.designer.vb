Partial Class frmMaster
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtShortCode As System.Windows.Forms.TextBox
    Friend WithEvents lblShCode As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblCompanyC As System.Windows.Forms.Label
    Friend WithEvents lblShCodeC As System.Windows.Forms.Label
    Friend WithEvents lblCapacityC As System.Windows.Forms.Label
    Friend WithEvents cbotype As System.Windows.Forms.ComboBox
    Friend WithEvents lblSource As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtESICode As System.Windows.Forms.TextBox
    Friend WithEvents txtPFCode As System.Windows.Forms.TextBox
    Friend WithEvents lblPFCode As System.Windows.Forms.Label
    Friend WithEvents lblESICode As System.Windows.Forms.Label
    Friend WithEvents txtPanno As System.Windows.Forms.TextBox
    Friend WithEvents lblPan As System.Windows.Forms.Label
    Friend WithEvents TxtTinNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtBuyerGrp As System.Windows.Forms.TextBox
    Friend WithEvents TxtLeadDays As System.Windows.Forms.TextBox
    Friend WithEvents ChkBuyerGrp As System.Windows.Forms.CheckBox
    Friend WithEvents LblBuyGrp As System.Windows.Forms.Label
    Friend WithEvents LblTInno As System.Windows.Forms.Label
    Friend WithEvents LblLeadDays As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
End Class
