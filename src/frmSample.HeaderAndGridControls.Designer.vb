Partial Class frmSample
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblcountry As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblFabrictype As System.Windows.Forms.Label
    Friend WithEvents txtSampTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSampDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSampNo As System.Windows.Forms.TextBox
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents TabAssort As System.Windows.Forms.TabPage
    Friend WithEvents TabFab As System.Windows.Forms.TabPage
    Friend WithEvents TabTrim As System.Windows.Forms.TabPage
    Friend WithEvents TabInst As System.Windows.Forms.TabPage
    Public WithEvents grdAssort As AxFPSpread.AxvaSpread
    Friend WithEvents GrpSize As System.Windows.Forms.GroupBox
    Friend WithEvents btnSizeSub As System.Windows.Forms.Button
    Friend WithEvents btnSizeAdd As System.Windows.Forms.Button
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents grpColor As System.Windows.Forms.GroupBox
    Friend WithEvents btColorSub As System.Windows.Forms.Button
    Friend WithEvents btnColorAdd As System.Windows.Forms.Button
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents grdFabDetails As AxFPSpread.AxvaSpread
    Friend WithEvents grdTrimDetails As AxFPSpread.AxvaSpread
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPurpose As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtPatternUse As System.Windows.Forms.TextBox
    Friend WithEvents txtWashDesc As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents OptFabric As System.Windows.Forms.RadioButton
    Friend WithEvents OptGarment As System.Windows.Forms.RadioButton
    Friend WithEvents OptBoth As System.Windows.Forms.RadioButton
    Friend WithEvents OptOthers As System.Windows.Forms.RadioButton
    Friend WithEvents txtSpecialInst As System.Windows.Forms.RichTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtDelReqOn As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label


End Class
