' Holds the designer-side part of a purchase entry form for trims. The constructor builds the
' controls through InitializeComponent, and Dispose releases the component container before the
' base form cleans up. The rest declares the WithEvents control fields, a little shared state and
' integer column positions for the form's grids.
#Region "Imports"

Imports System.Data.SqlClient
Imports System.Data
Imports BMS.SystemMatters
Imports BMS.Utilities
Imports BMS.Reports
Imports BMS.ReportClasses


#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormTrimPurchase
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' InitializeComponent must run after the base constructor and before any other use of the
	''' form, because it creates the control fields declared below; until it runs they are Nothing.
	''' </summary>
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' The Finally makes sure the base form is still disposed even if disposing the component
		' container throws.
		Try
			' When Disposing is False the call comes from finalization, so only the base cleanup
			' runs and the managed components are left alone.
			If Disposing Then
				' The components container can be Nothing if the form holds no designer
				' components, so it is checked before use.
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls with Handles clauses. Friend makes
    ''' them reachable from elsewhere in the assembly.
    ''' </summary>
    Friend WithEvents LabelBank As System.Windows.Forms.Label
    Friend WithEvents TextBoxDeliveryAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDeliveryAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDeliveryAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDeliveryAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxLCTerms As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBillAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBillAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBillAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBillAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPaymentTerms As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTemplate As System.Windows.Forms.TextBox
    Friend WithEvents LabelLoadFromTemplate As System.Windows.Forms.Label
    Friend WithEvents GridTemplate As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TextBoxSaveAsTemplate As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSaveAsTemplate As System.Windows.Forms.Button
    Friend WithEvents TextBoxTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd_Fab As System.Windows.Forms.Button
    Friend WithEvents btnSub_Fab As System.Windows.Forms.Button
    Friend WithEvents ComboBoxPayMode As System.Windows.Forms.ComboBox
    Friend WithEvents LabelAttachment As System.Windows.Forms.Label
    Friend WithEvents GrpSize As System.Windows.Forms.GroupBox
    Friend WithEvents lblMinus As System.Windows.Forms.Label
    Friend WithEvents btnSizeSub As System.Windows.Forms.Button
    Friend WithEvents CheckBoxSelect As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxSameAs As System.Windows.Forms.CheckBox
#End Region

#Region "Variables"

    Private OpType As String '-- To hold whether we are performing Insert/Update operation
    Private StringCond As String
    ''' <summary>
    ''' DataAttach is created along with the form and is Public, so code outside the form can read
    ''' or fill it without first checking for Nothing.
    ''' </summary>
    Public DataAttach As New DataSet
#End Region

#Region "Constants"

    ''' <summary>
    ''' Column positions start at 1. Each group of constants restarts at 1, so a value is only
    ''' meaningful for the grid layout its group describes. For example, 1 stands for COLSEl,
    ''' COLTEMPSEl and COLTRIMSEL alike.
    ''' </summary>
    Const COLSEl As Integer = 1
    Const COLIPONO As Integer = 2
    Const COLSTYLES As Integer = 3
    Const COLJWPNO As Integer = 4
    Const COLBUYERORDERNO As Integer = 5
    Const COLTEMPSEl As Integer = 1
    Const COLPARTICULARS As Integer = 2
    Const COLDETAILS As Integer = 3
    ''' <summary>
    ''' These sixteen positions run without gaps from 1 to 16. Inserting a column means renumbering
    ''' every constant after it, for example moving COLAMOUNT from 15 to 16.
    ''' </summary>
    Const COLTRIMSEL As Integer = 1
    Const COLSTYLE As Integer = 2
    Const COLITEMDESC As Integer = 3
    Const COLITEMDGRSIZE As Integer = 4
    Const COLITEMGRCOLOR As Integer = 5
    Const COLITEMSTYLE As Integer = 6
    Const COLSTOCK As Integer = 7
    Const COLESTIMATE As Integer = 8
    Const COLORDERQTY As Integer = 9
    Const COLPOQTY As Integer = 10
    Const COLUOM As Integer = 11
    Const COLBALQTY As Integer = 12
    Const COLRATE As Integer = 13
    Const COLRATEUOM As Integer = 14
    Const COLAMOUNT As Integer = 15
    Const COLREMARKS As Integer = 16

#End Region
End Class
