Partial Class frmTrimReceipt
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdFFix As System.Windows.Forms.Button
    Friend WithEvents cmdFClose As System.Windows.Forms.Button
    Friend WithEvents PanFix As System.Windows.Forms.Panel
    Friend WithEvents grdOrder As AxFPSpread.AxvaSpread
    Friend WithEvents chkItemWise As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFixed As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRecAllow As System.Windows.Forms.CheckBox
End Class
