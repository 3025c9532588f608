Partial Public Class FrmTrimSpec
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GrpSize As System.Windows.Forms.GroupBox
    Friend WithEvents btnSizeSub As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents TxtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents PanelBorder As System.Windows.Forms.Panel
    Friend WithEvents BtnInsert As System.Windows.Forms.Button
    Friend WithEvents GrpOrder As System.Windows.Forms.GroupBox
    Friend WithEvents RdoGSize As System.Windows.Forms.RadioButton
    Friend WithEvents RdoNoOpt As System.Windows.Forms.RadioButton
    Friend WithEvents GrpCons As System.Windows.Forms.GroupBox
    Public WithEvents txtItStyle As System.Windows.Forms.TextBox
    Public WithEvents txtITColor As System.Windows.Forms.TextBox
    Public WithEvents txtItSize As System.Windows.Forms.TextBox
    Public WithEvents txtItem As System.Windows.Forms.TextBox
    Public WithEvents TxtItCode As System.Windows.Forms.TextBox
    Friend WithEvents GrpHeader As System.Windows.Forms.GroupBox
    Public WithEvents txtGarment As System.Windows.Forms.TextBox
    Friend WithEvents chkRepeat As System.Windows.Forms.CheckBox
    Public WithEvents TxtRepeatno As System.Windows.Forms.TextBox
    Public WithEvents txtStyle As System.Windows.Forms.TextBox
    Public WithEvents TxtOrderno As System.Windows.Forms.TextBox
    Public WithEvents txtIpono As System.Windows.Forms.TextBox
    Friend WithEvents lblMinus As System.Windows.Forms.Label
    Public WithEvents lblIpono As System.Windows.Forms.Label
    Public WithEvents txtItdesc As System.Windows.Forms.TextBox
    Friend WithEvents GrpItem As System.Windows.Forms.GroupBox

    Friend WithEvents LstDesign As System.Windows.Forms.CheckedListBox
    Friend WithEvents LstSize As System.Windows.Forms.CheckedListBox
    Public WithEvents lblItSize As System.Windows.Forms.Label
    Public WithEvents lblItStyle As System.Windows.Forms.Label
    Public WithEvents lblItColor As System.Windows.Forms.Label
    Friend WithEvents RdoGColSize As System.Windows.Forms.RadioButton
    Friend WithEvents RdoGColor As System.Windows.Forms.RadioButton
    Friend WithEvents chkVaries As System.Windows.Forms.CheckBox
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblDesign As System.Windows.Forms.Label
    Public WithEvents TxtTotqty As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblContent As System.Windows.Forms.Label
    Public WithEvents txtContent As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CboSource As System.Windows.Forms.ComboBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents txtSupplier As System.Windows.Forms.TextBox
End Class
