Option Strict Off
Option Explicit On
Partial Class frmCostingStatus
    Inherits System.Windows.Forms.Form
    Friend WithEvents ChkSummary As System.Windows.Forms.CheckBox
	Friend WithEvents cmbtype As System.Windows.Forms.ComboBox
	Friend WithEvents txtseason As System.Windows.Forms.TextBox
	Friend WithEvents txtstyle As System.Windows.Forms.TextBox
	Friend WithEvents txtcostno As System.Windows.Forms.TextBox
	Friend WithEvents lblCompany As System.Windows.Forms.Label
	Friend WithEvents lblGarment As System.Windows.Forms.Label
	Friend WithEvents lblStyles As System.Windows.Forms.Label
	Friend WithEvents lblSeason As System.Windows.Forms.Label
	Friend WithEvents lblCostNo As System.Windows.Forms.Label
	Friend WithEvents lblMerchant As System.Windows.Forms.Label
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents lblstyle As System.Windows.Forms.LinkLabel
	Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
	Friend WithEvents LlblEnqNo As System.Windows.Forms.LinkLabel
	Friend WithEvents LlblGArment As System.Windows.Forms.LinkLabel
	Friend WithEvents LlblBuyer As System.Windows.Forms.LinkLabel
	Friend WithEvents LlblCountry As System.Windows.Forms.LinkLabel
	Friend WithEvents llblcCompany As System.Windows.Forms.LinkLabel
	Friend WithEvents lblDivision As System.Windows.Forms.Label
	Friend WithEvents txtDivision As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxImage As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxStatus As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxStatus As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxWithAmmend As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents txtBGroup As System.Windows.Forms.TextBox
    Friend WithEvents lblBuyerGroup As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents GrdDetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
End Class
