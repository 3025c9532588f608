' Declares the FrmPreCosting form's controls and working fields, plus fixed integer positions that
' let each detail grid's columns and the summary rows be addressed by name rather than by bare
' number.
#Region " Namespaces "

Imports System.Data
Imports ADODB
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.Reporting.WinForms
Imports System.Runtime
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.ComponentModel

#End Region

Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

#Region " Windows Controls "

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The older ToolBar control raises one ButtonClick event for the whole bar rather than one per
    ''' button, so the nine numbered buttons and tbPrint are told apart by the Button property of
    ''' that event's arguments.
    ''' </summary>
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents LabCaption As System.Windows.Forms.Label
    Friend WithEvents lblCostSize As System.Windows.Forms.Label
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents lblCostNo As System.Windows.Forms.Label
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents lblMerchandiser As System.Windows.Forms.Label
    Friend WithEvents DtpCostDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblUOM As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnSample As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnBulk As System.Windows.Forms.RadioButton
    Friend WithEvents txtCostSize As System.Windows.Forms.TextBox
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents txtCostNo As System.Windows.Forms.TextBox
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents txtMerch As System.Windows.Forms.TextBox
    Friend WithEvents txtUOM As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents txtGarment As System.Windows.Forms.TextBox
    Friend WithEvents lblGarment As System.Windows.Forms.Label
    Friend WithEvents txtFabric As System.Windows.Forms.TextBox
    Friend WithEvents lblFabric As System.Windows.Forms.Label
    Friend WithEvents txtPacking As System.Windows.Forms.TextBox
    Friend WithEvents lblPacking As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TabDetail As System.Windows.Forms.TabControl
    Friend WithEvents Fabric As System.Windows.Forms.TabPage
    Friend WithEvents Trims As System.Windows.Forms.TabPage
    Friend WithEvents Process As System.Windows.Forms.TabPage
    Friend WithEvents Misc As System.Windows.Forms.TabPage
    Friend WithEvents Attachements As System.Windows.Forms.TabPage
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd_Trims As System.Windows.Forms.Button
    Friend WithEvents btnSub_Trims As System.Windows.Forms.Button
    Friend WithEvents btnAdd_Proc As System.Windows.Forms.Button
    Friend WithEvents btnSub_Proc As System.Windows.Forms.Button
    Friend WithEvents btnAdd_Misc As System.Windows.Forms.Button
    Friend WithEvents btnSub_Misc As System.Windows.Forms.Button
    Friend WithEvents btnAdd_Attach As System.Windows.Forms.Button
    Friend WithEvents btnSub_Attach As System.Windows.Forms.Button
    ''' <summary>
    ''' Four spread grids share one ActiveX wrapper type. Declaring them WithEvents lets this
    ''' partial class attach to their events through Handles clauses.
    ''' </summary>
    Friend WithEvents GrdFabric As AxFPSpread.AxvaSpread
    Friend WithEvents GrdTrims As AxFPSpread.AxvaSpread
    Friend WithEvents GrdProcess As AxFPSpread.AxvaSpread
    Friend WithEvents GrdMisc As AxFPSpread.AxvaSpread
    ''' <summary>
    ''' Two separate text boxes hold the target price, both next to one shared label.
    ''' </summary>
    Friend WithEvents txtTargetPrice2 As System.Windows.Forms.TextBox
    Friend WithEvents txttargetPrcice1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTargetPrice As System.Windows.Forms.Label
    Friend WithEvents txtCurrency As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents GRPStatus As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' WinForms keeps radio buttons mutually exclusive only among siblings of the same parent
    ''' container, so these three act as a single choice only while they share GRPStatus.
    ''' </summary>
    Friend WithEvents RbtnConfirm As System.Windows.Forms.RadioButton
    Friend WithEvents RptPipeline As System.Windows.Forms.RadioButton
    Friend WithEvents RptnCancelled As System.Windows.Forms.RadioButton
    Friend WithEvents ChkGSP As System.Windows.Forms.CheckBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents txtNetPer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblGroup4 As System.Windows.Forms.Label
    Friend WithEvents lblGroup3 As System.Windows.Forms.Label
    Friend WithEvents lblGroup2 As System.Windows.Forms.Label
    Friend WithEvents lblGroup1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The four group labels and the grand total label are plain Label controls, so any figures
    ''' they show are set as text.
    ''' </summary>
    Friend WithEvents lblGrandTotal As System.Windows.Forms.Label
#End Region

#Region " Constants Declaration "

    'Constants for Fabric Grid
    Private fACTfINALvALUE As Double
    ''' <summary>
    ''' Form-level Doubles start at 0 until assigned, so a value read before it is computed is 0,
    ''' not an error.
    ''' </summary>
    Private TorsatraPrice As Double
    Private BuyerPrice As Double
    Private TempImg As System.Drawing.Image
    ''' <summary>
    ''' The data set, table and current row are held at form level so they can outlive a single
    ''' method call. Each is Nothing until assigned.
    ''' </summary>
    Private CostDs As DataSet
    Private CostDt As DataTable
    Private CostDr As DataRow
    Private Paidpadma As Double
    Private totalFactoryPrice As Double
    ''' <summary>
    ''' The three percentages are kept apart per cost kind (trim, process, fabric), and each
    ''' defaults to 0.
    ''' </summary>
    Private dblTrimPercetage As Double
    Private dblProcessPercetage As Double
    Private dblFabricPercetage As Double
    ''' <summary>
    ''' This is the only Public field here, so code outside the form can read or set it before the
    ''' form uses it. As an Integer it defaults to 0.
    ''' </summary>
    Public AppCostNo As Integer


#Region "Fabric"
    ''' <summary>
    ''' Declared as Long, unlike the Integer column constants around it.
    ''' </summary>
    Private finyear As Long
    ''' <summary>
    ''' Fabric column positions run without gaps from 1 to 17. This first one holds the value 1.
    ''' </summary>
    Private Const COLSEl As Integer = 1
    Private Const COLFABRIC As Integer = 2
    Private Const COLCOMPOSITION_FAB As Integer = 3
    Private Const COLGSM_FAB As Integer = 4
    Private Const COLCONSUMPTION_FAB As Integer = 5
    ''' <summary>
    ''' The consumption column (5) and its dozen-based counterpart (6) sit side by side.
    ''' </summary>
    Private Const COLCONSUMPTION_Dzn_FAB As Integer = 6
    ''' <summary>
    ''' Cost (7), cost unit (8), currency (9) and dozen cost (10) are consecutive, so inserting a
    ''' column here would shift every constant after it.
    ''' </summary>
    Private Const COLCOST_FAB As Integer = 7
    Private Const COLCOST_UNIT_FAB As Integer = 8
    Private Const COLCURRENCY_FAB As Integer = 9
    Private Const COLCOST_DZN_FAB As Integer = 10
    Private Const COLMAINFABRIC_FAB As Integer = 11
    Private Const COLGROUP_FAB As Integer = 12
    Private Const COLSOURCE_FAB As Integer = 13
    Private Const COLSUPPLLIER_FAB As Integer = 14
    Private Const COLREMARKS_FAB As Integer = 15
    Private Const COLSTYLISH_FAB As Integer = 16
    ''' <summary>
    ''' This is the highest fabric position, 17.
    ''' </summary>
    Private Const COLFROMPADMA_FAB As Integer = 17

#End Region

#Region "Trims"
    ''' <summary>
    ''' Trim positions start at 2, so position 1 has no named constant in this region, and they run
    ''' without gaps to 14.
    ''' </summary>
    Private Const COLTRIMSDESC As Integer = 2
    Private Const COLCONSUPTION As Integer = 3
    Private Const COLCONSUPTION_UOM As Integer = 4
    Private Const COLCOST_TRIMS As Integer = 5
    Private Const COLCOST_UOM_TRIMS As Integer = 6
    Private Const COLCURRENCY_TRIMS As Integer = 7
    Private Const COLTTLCOST_DZN As Integer = 8
    Private Const COLSOURCE_TRIMS As Integer = 9
    Private Const COLGROUP_TRIMS As Integer = 10
    Private Const COLSUPPLIER_TRIMS As Integer = 11
    Private Const COLREMARKS_TRIMS As Integer = 12
    Private Const COLSTYLISH_TRIMS As Integer = 13
    Private Const COLFROMPADMA_TRIMS As Integer = 14
    ''' <summary>
    ''' Declared as Long next to the trim constants. Unlike them it is a variable and can change at
    ''' run time.
    ''' </summary>
    Private trimId As Long

#End Region

#Region "Process"
    ''' <summary>
    ''' Process positions run from 2 to 10, again leaving position 1 without a name here.
    ''' </summary>
    Private Const COLPROCESS As Integer = 2
    Private Const COLCURRENCY_PROC As Integer = 3
    Private Const COLCOST_DZN_PROC As Integer = 4
    Private Const COLCOST_GROUP_PROC As Integer = 5
    Private Const COLPROCESSOR As Integer = 6
    Private Const COLREMARKS_PROC As Integer = 7
    Private Const COLSTYLISH_PROC As Integer = 8
    Private Const COLFROMPADMA_PROC As Integer = 9
    ''' <summary>
    ''' This sits directly after COLFROMPADMA_PROC (9), giving two adjacent columns for the same
    ''' item.
    ''' </summary>
    Private Const COLFROMPADMA_PROCTEXT As Integer = 10
#End Region

#End Region

#Region "Variables"

    ''' <summary>
    ''' Summary row positions run from 1 to 12, but no constant has the value 4, so that row carries
    ''' no name here.
    ''' </summary>
    Private Const ROW_FABCOST As Integer = 1
    Private Const ROW_TRIMCOST As Integer = 2
    Private Const ROW_PROCCOST As Integer = 3
    ''' <summary>
    ''' The net total comes at row 5, after the three cost rows (1 to 3) and the unnamed row 4.
    ''' </summary>
    Private Const ROW_NETTOTAL As Integer = 5
    Private Const ROW_FACT_DZN As Integer = 6
    Private Const ROW_FACT_PCS As Integer = 7
    Private Const ROW_PAID_TORSATRA As Integer = 8
    ''' <summary>
    ''' The markup (9) comes between the paid row (8) and the dozen buyer price (10), and the
    ''' adjustment (11) comes before the piece buyer price (12).
    ''' </summary>
    Private Const ROW_MARKUP As Integer = 9
    Private Const ROW_BUYERPRICE_DZN As Integer = 10
    Private Const ROW_ADJUST As Integer = 11
    Private Const ROW_BUYERPRICE_PCS As Integer = 12

#Region "Miscellaneous"
    ''' <summary>
    ''' Miscellaneous positions run from 2 to 7.
    ''' </summary>
    Private Const COLCOSTBREAKDOWN As Integer = 2
    Private Const COLCURRENCY_MISC As Integer = 3
    ''' <summary>
    ''' The four group columns are consecutive, so group n sits at column n + 3. For example,
    ''' COLGROUP2 is 2 + 3 = 5.
    ''' </summary>
    Private Const COLGROUP1 As Integer = 4
    Private Const COLGROUP2 As Integer = 5
    Private Const COLGROUP3 As Integer = 6
    Private Const COLGROUP4 As Integer = 7
#End Region

#Region "Attachement"
    ''' <summary>
    ''' Attachment positions run from 2 to 5, in the order document name, document type, attach,
    ''' view.
    ''' </summary>
    Private Const COLDOCNAME As Integer = 2
    Private Const COLDOCTYPE As Integer = 3
    Private Const COLATTACH As Integer = 4
    Private Const COLVIEW As Integer = 5
#End Region

#Region "Other Charges"
    ''' <summary>
    ''' Unlike the other regions, these positions start at 1 and use a lowercase prefix. They run 1
    ''' to 3.
    ''' </summary>
    Private Const colOtFabric As Integer = 1
    Private Const colOtsuplier As Integer = 2
    Private Const COLOtRate As Integer = 3

#End Region

    ''' <summary>
    ''' This form-level Integer starts at 0 until assigned.
    ''' </summary>
    Private Amended As Integer
#End Region

End Class
