' Declares the state of a Windows Forms data-entry form built around an ActiveX spread grid: two
' sets of fixed column indexes, sizing and quantity arrays, two DataSets and the designer-declared
' controls. Either constructor runs InitializeComponent first, and the one taking a ProcType then
' keeps it in ColNames. Dispose releases the components container only on an explicit dispose,
' then always hands off to the base Form.
#Region "Imports"

Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel.ToolboxItemAttribute

#End Region

Partial Public Class formStyleProdEntry
    Inherits System.Windows.Forms.Form

#Region "Date Members"

    ''' <summary>
    ''' Created empty with each form instance, separate from ProductionDS, so the two never share
    ''' tables unless code copies between them.
    ''' </summary>
    Private DS As New DataSet
    ''' <summary>
    ''' Stays Nothing until assigned, so string comparisons on it should allow for that.
    ''' </summary>
    Private Optype As String

    '---Declare The Constants To Use To index Columns---'
    Const MAXROWS As Integer = 8

    ''' <summary>
    ''' Indexes one through seven form one grid column layout.
    ''' </summary>
    Const COLSELE As Integer = 1 'Select Check Box
    Const COLSIZE As Integer = 2
    Const COLTOTALQTY As Integer = 3
    Const COLFINQTY As Integer = 4
    Const COLENTRYQTY As Integer = 5
    Const COLRETQTY As Integer = 6
    Const COLBALQTY As Integer = 7

    ''' <summary>
    ''' This second set reuses values one through four, so index 2 is COLSIZE in one layout and
    ''' COLCOLOR in the other; keep each set to its own layout.
    ''' </summary>
    Const COLWONO As Integer = 1
    Const COLCOLOR As Integer = 2
    Const COLLINE As Integer = 3
    Const COLWRKD As Integer = 4


    ''' <summary>
    ''' Unlike the Const values above, these are mutable Int16 fields that start at zero until code
    ''' assigns them.
    ''' </summary>
    Dim COLTOTAL As Int16
    Dim COLRETURN As Int16
    Dim COLALLOW As Int16
    Dim COLADDTOTAL As Int16


    'work order number passed when return additional clicked
    Dim Wono_ret As String

    ''' <summary>
    ''' Nothing until the array is dimensioned, so reading its length or elements before then
    ''' throws.
    ''' </summary>
    Private ColSizes() As Sizes
    ''' <summary>
    ''' Jagged array: the outer array and every inner Int32 array must each be allocated before an
    ''' element is written, and inner rows may differ in length.
    ''' </summary>
    Private Quantity()() As Int32

    Private IncrType As Incr
    Private ColNames As ProcType

    Private components As System.ComponentModel.IContainer

#End Region

#Region "New"
    ''' <summary>
    ''' InitializeComponent runs before ColNames is set, so anything fired during control setup
    ''' still sees ColNames as Nothing.
    ''' </summary>
    Public Sub New(ByVal Data As ProcType)
        MyBase.New()
        InitializeComponent()
        Me.ColNames = Data
    End Sub

    ''' <summary>
    ''' Leaves ColNames as Nothing, so code that reads it must allow for a form built this way.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' False when called from the finalizer, in which case managed components are not touched.
        If disposing Then
            ' components may never have been created, so it is checked before disposal.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs for both values of disposing so the base Form always releases its own handles.
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region " Windows Form Designer Generated Code "

    ''' <summary>
    ''' Public rather than Friend, so code outside this assembly can read or change these text
    ''' boxes.
    ''' </summary>
    Public WithEvents txtRemarks As System.Windows.Forms.TextBox
    Public WithEvents txtProdNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrUnit As System.Windows.Forms.TextBox
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents gptMid As System.Windows.Forms.GroupBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents lblPoDt As System.Windows.Forms.Label
    Friend WithEvents lblPoNo As System.Windows.Forms.LinkLabel
    Friend WithEvents grpTop As System.Windows.Forms.GroupBox
    Friend WithEvents lblUnit As System.Windows.Forms.LinkLabel
    Friend WithEvents txtWoDate As System.Windows.Forms.TextBox
    Public WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents lblWoDt As System.Windows.Forms.Label
    Friend WithEvents txtGarment As System.Windows.Forms.TextBox
    Friend WithEvents lblGarment As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Public WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents lblProcess As System.Windows.Forms.Label
    Friend WithEvents txtEnterQty As System.Windows.Forms.TextBox
    Friend WithEvents lblEnterQty As System.Windows.Forms.Label
    Friend WithEvents txtRetQty As System.Windows.Forms.TextBox
    Friend WithEvents lblRetQty As System.Windows.Forms.Label
    Friend WithEvents optRegular As System.Windows.Forms.RadioButton
    Friend WithEvents OptAdditional As System.Windows.Forms.RadioButton
    Friend WithEvents dtpProdDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtIssUnit As System.Windows.Forms.TextBox
    Friend WithEvents lblpresent As System.Windows.Forms.Label
    Friend WithEvents TxtPresent As System.Windows.Forms.TextBox
    Friend WithEvents lblabsent As System.Windows.Forms.Label
    Friend WithEvents Txtabsent As System.Windows.Forms.TextBox
    Friend WithEvents TxtStyleh As System.Windows.Forms.TextBox
    Friend WithEvents Lbstyle As System.Windows.Forms.Label
    Friend WithEvents TxtProcess As System.Windows.Forms.TextBox
    Friend WithEvents Lbprocess As System.Windows.Forms.Label
    Friend WithEvents BtnExecute As System.Windows.Forms.Button
    Friend WithEvents grpWoNo As System.Windows.Forms.GroupBox
    Friend WithEvents lstWono As System.Windows.Forms.ListView
    Friend WithEvents lblArtNo As System.Windows.Forms.Label
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents chkHold As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' WithEvents lets handler methods attach to this ActiveX grid with Handles clauses.
    ''' </summary>
    Friend WithEvents grdDetails As AxFPSpread.AxvaSpread
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents lblProdUnit As System.Windows.Forms.Label
    Friend WithEvents lblIpoNo2 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtIpoNo2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents lblIpoNo As System.Windows.Forms.Label
    Friend WithEvents txtIpoNo As System.Windows.Forms.TextBox
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Friend WithEvents txtProdUnit As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optSize As System.Windows.Forms.RadioButton
    Friend WithEvents optColor As System.Windows.Forms.RadioButton

#End Region

    ''' <summary>
    ''' Like DS, created empty with the form and held for its lifetime.
    ''' </summary>
    Private ProductionDS As New DataSet
    ''' <summary>
    ''' Starts at zero, so a consumer cannot tell from this value alone whether anything was chosen.
    ''' </summary>
    Dim SelectedItem As Integer = 0

End Class
