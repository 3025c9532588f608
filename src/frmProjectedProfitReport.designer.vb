Option Strict Off
Option Explicit On
Partial Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents lblCurrency As System.Windows.Forms.Label
	Friend WithEvents lblCountry As System.Windows.Forms.Label
	Friend WithEvents lblGarment As System.Windows.Forms.Label
	Friend WithEvents lblSeason As System.Windows.Forms.Label
	Friend WithEvents lblBuyer As System.Windows.Forms.Label
	Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents chkRate As System.Windows.Forms.CheckBox
    Friend WithEvents butClear As System.Windows.Forms.Button
    Friend WithEvents butShow As System.Windows.Forms.Button
    Friend WithEvents dtShipTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtShipFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents radSDDes As System.Windows.Forms.RadioButton
    Friend WithEvents radSDAsc As System.Windows.Forms.RadioButton
    Friend WithEvents lblReport As System.Windows.Forms.Label
    Friend WithEvents butExit As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents chkDateFilter As System.Windows.Forms.CheckBox
    Friend WithEvents GrpCustomize As System.Windows.Forms.GroupBox
    Friend WithEvents btnColumn As System.Windows.Forms.Button
    Friend WithEvents ChkLstCol As System.Windows.Forms.CheckedListBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PnlFieldSelector As System.Windows.Forms.Panel
    Friend WithEvents FldColumn As TC1.FieldSelector
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents chkStyle As System.Windows.Forms.CheckBox
    Friend WithEvents BtnPack As System.Windows.Forms.Button
    Friend WithEvents BtnGraph As System.Windows.Forms.Button
    Friend WithEvents chkPending As System.Windows.Forms.CheckBox
    Friend WithEvents chkSuppress As System.Windows.Forms.CheckBox
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rbtnClosedNo As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnClosedYes As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCancelB As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCancelN As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCancelY As System.Windows.Forms.RadioButton
    Friend WithEvents CboDiv As System.Windows.Forms.ComboBox
    Friend WithEvents cmbgartype As System.Windows.Forms.ComboBox
    Friend WithEvents lblgrmtype As System.Windows.Forms.Label
    Friend WithEvents supress As System.Windows.Forms.CheckBox
    Friend WithEvents cmbStyle As System.Windows.Forms.ComboBox
    Friend WithEvents lblReportType As System.Windows.Forms.Label
    Friend WithEvents txtBGroup As System.Windows.Forms.TextBox
    Friend WithEvents lblBuyerGroup As System.Windows.Forms.Label
    Friend WithEvents cboShipType As System.Windows.Forms.ComboBox
#End Region 
End Class
