Partial Class frmSampDetails
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents txtMerchandiser As System.Windows.Forms.TextBox
    Friend WithEvents RadNo As System.Windows.Forms.RadioButton
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents pnlJobcompleted As System.Windows.Forms.Panel
    Friend WithEvents pnlJobasign As System.Windows.Forms.Panel
    Friend WithEvents pnlApproved As System.Windows.Forms.Panel
    Friend WithEvents pnlCommandDetails As System.Windows.Forms.Panel
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents lblSeason As System.Windows.Forms.LinkLabel
    Friend WithEvents txtProgramRef As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBoxWithImage As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents ComboBoxApprovalStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSampleType As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabelSampleType As System.Windows.Forms.LinkLabel
    Friend WithEvents txtBGroup As System.Windows.Forms.TextBox
    Friend WithEvents lilblBuyerGroup As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDivision As System.Windows.Forms.LinkLabel
    Friend WithEvents txtDivision As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents PanelGrid As System.Windows.Forms.Panel
    Friend WithEvents grdDetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents ChkColor As System.Windows.Forms.CheckBox
End Class
