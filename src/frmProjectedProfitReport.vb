' Windows Forms window whose fields hold query text, heading captions, option flags and datasets,
' alongside a spread grid, print and export buttons, filter text boxes, combo boxes and check
' boxes. Construction runs the base Form constructor first and then InitializeComponent. Dispose
' releases the designer component container before the base form.
Option Strict Off
Option Explicit On

Imports System

Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.ComponentModel
Partial Public Class frmProjectedProfitReport
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' One Dim with a trailing As String makes all three variables String, and each is Nothing
	''' until assigned.
	''' </summary>
	Dim qryDet,HeaderTag,qryHead As String
    Dim reportHeading As String
	''' <summary>
	''' A bound of 15 gives 16 flags, indices 0 to 15, all starting False.
	''' </summary>
	Dim ArrayValue(15) As Boolean
	Dim DsReport As New DataSet  'Get the fields to be displayed for the report
	
    ''' <summary>
    ''' A bound of 2 gives three slots, indices 0 to 2, here and in StrFldCap.
    ''' </summary>
    Dim StrFldName(2) As String 'These variables for building Column Headings
    Dim StrFldCap(2) As String
    Dim StrCaption As String
    Dim StrSel, StrFields, StrAlias As String
    Dim blnGraph As Boolean

    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lblClosed As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Starts True, unlike the other Boolean fields, which default to False.
    ''' </summary>
    Dim blnNoSuppress As Boolean = True
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents GrdDetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents LblHeading As System.Windows.Forms.Label
    Friend WithEvents CheckBoxWithIPO As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonExportToXl As System.Windows.Forms.Button
    Friend WithEvents CheckBoxWithLCReceDt As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Declared without a bound, so the array is Nothing until it is assigned or ReDim'd.
    ''' </summary>
    Dim strHeader() As String

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
		
	End Sub
	
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' The component container is released only on an explicit Dispose call, while the base
		' Dispose runs on every path.
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	
	'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents txtGarment As System.Windows.Forms.TextBox
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrency As System.Windows.Forms.TextBox
    Friend WithEvents txtOrdNo As System.Windows.Forms.TextBox
    Friend WithEvents cboShipMode As System.Windows.Forms.ComboBox
    Friend WithEvents txtIPONO As System.Windows.Forms.TextBox
    Friend WithEvents lblOrdNo As System.Windows.Forms.Label
    Friend WithEvents lblIPONO As System.Windows.Forms.Label
    Friend WithEvents PnlBOR As System.Windows.Forms.Panel
    Friend WithEvents cmborderby As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrderby As System.Windows.Forms.Label
    Dim Cond As String
    ''' <summary>
    ''' Unlike DsReport, no DataSet is created here, so XmlDs is Nothing until assigned.
    ''' </summary>
    Dim XmlDs As DataSet

#End Region


End Class
