Partial Class frmIPOReq
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtItCode As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents grdOrder As AxFPSpread.AxvaSpread
    Friend WithEvents CmdFilter As System.Windows.Forms.Button
    Friend WithEvents GrpApproved As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnAppAll As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RbtnApproved As System.Windows.Forms.RadioButton
    Friend WithEvents chkShowCons As System.Windows.Forms.CheckBox
    Friend WithEvents chkSizeWise As System.Windows.Forms.CheckBox
End Class
