Partial Public Class frmSample
    Inherits System.Windows.Forms.Form

#Region "Other Form's Account"

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtMerchand As System.Windows.Forms.TextBox
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents lblMerchand As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents chkWithGSP As System.Windows.Forms.CheckBox
    Friend WithEvents txtUOM As System.Windows.Forms.TextBox
    Friend WithEvents lblUOM As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtModelNo As System.Windows.Forms.TextBox
    Friend WithEvents lblCostNo As System.Windows.Forms.Label
    Friend WithEvents txtCostNo As System.Windows.Forms.TextBox
    Friend WithEvents lblEnqNo As System.Windows.Forms.Label
    Friend WithEvents TxtEnqNo As System.Windows.Forms.TextBox
    Friend WithEvents txtPacking As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCostDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtEnqDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFabric As System.Windows.Forms.TextBox
    Friend WithEvents grpType As System.Windows.Forms.GroupBox
    Friend WithEvents ChkRepeat As System.Windows.Forms.CheckBox
    Friend WithEvents OptCosting As System.Windows.Forms.RadioButton
    Friend WithEvents txtRepSampNo As System.Windows.Forms.TextBox
    Friend WithEvents OptRepSamp As System.Windows.Forms.RadioButton
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtOrderDT As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtIpoNo As System.Windows.Forms.TextBox
    Friend WithEvents lblIpoNo As System.Windows.Forms.Label
    Friend WithEvents OptEnquiry As System.Windows.Forms.RadioButton
    Friend WithEvents OptRegular As System.Windows.Forms.RadioButton
    Friend WithEvents lblRep As System.Windows.Forms.Label
    Friend WithEvents OptGeneral As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSampleRef As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePickerCadRcdDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtEmbroideryDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
#End Region
End Class
