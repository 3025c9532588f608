' Declares part of a Windows Forms window class: form-wide fields, fixed grid column numbers, and
' the control fields that the class's other partial pieces share, plus construction and disposal.
' Construction runs the base form constructor and then InitializeComponent, so the control fields
' are set before the caller gets the form. Disposal releases the components container, when there
' is one, before handing off to the base form. The column constants follow two numbering schemes,
' COL... and COLCOST..., whose values overlap.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Reporting.WinForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTrimPurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as True instead of the Boolean default, so any check made before the first assignment
    ''' reads it as set.
    ''' </summary>
    Dim blnSelectAll As Boolean = True
    Dim lngPoSlNo As Long = 0
    Dim gblPoAllow As Integer = 5
    ''' <summary>
    ''' Created once per form instance as an empty table named tblCostDet with no columns, so
    ''' whatever fills it must add columns before adding rows.
    ''' </summary>
    Dim gblCostDt As New DataTable("tblCostDet")
    Private blnLoad As Boolean = False
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' These fields take language defaults until assigned: False, 0, or Nothing for the strings,
    ''' while XmlDs is already an empty DataSet.
    ''' </summary>
    Dim blnRet As Boolean = False
    Dim strBudgetApp As String
    Dim XmlDs As New DataSet
    Dim finyear As Long
    Dim StrReason As String
    Dim OpType As String
    Dim MaxCount As Integer
    Dim SelRow As Integer
    ''' <summary>
    ''' With no As clause, each constant takes the type of its literal, Integer.
    ''' </summary>
    Const COLSEL = 1
    Const COLIPONO = 2
    Const COLORDERNO = 3
    Const COLSTYLE = 4
    Const COLTRIMCODE = 5
    Const COLTRIMTYPE = 6
    Const COLTRIMDESC = 7
    Const COLCONTENT = 8
    Const COLCOLOR = 9
    Const COLSIZE = 10
    ''' <summary>
    ''' The values jump from 10 to 16, so positions 11 to 15 have no named constant in this class.
    ''' </summary>
    Const COLPOQTY = 16

    ''' <summary>
    ''' Visual Basic ignores case in names, so this constant clashes with any other member spelled
    ''' COLREMARKS in any casing.
    ''' </summary>
    Const ColRemarks = 21

    ''' <summary>
    ''' This scheme restarts at 1, so its values collide with the first scheme's (COLCOSTTYPE and
    ''' COLSEL are both 1, COLCOSTRATE and COLTRIMDESC both 7); an index from one scheme points at
    ''' an unrelated column in the other's grid.
    ''' </summary>
    Const COLCOSTTYPE = 1
    Const COLCOSTDESC = 2
    Const COLCOSTCONTENT = 3
    Const COLCOSTCOLOR = 4
    Const COLCOSTSIZE = 5
    Const COLCOSTSTYLE = 6
    Const COLCOSTRATE = 7

    ''' <summary>
    ''' The base constructor must run before InitializeComponent so that the form exists when
    ''' controls are created and added.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed members are released only on an explicit Dispose (disposing True). The Nothing
        ' check covers a form that has no container-owned components.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Called on every path, whatever disposing is, so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses on this field's events attach when the field is assigned.
    ''' Assigning another object moves those handlers to the new object.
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabCaption As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabFabPur As System.Windows.Forms.TabPage
    Friend WithEvents TabInst As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDesign As System.Windows.Forms.Label
    Friend WithEvents optCombined As System.Windows.Forms.RadioButton
    Friend WithEvents OptFabric As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optRegular As System.Windows.Forms.RadioButton
    Friend WithEvents txtIpoNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCurr As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Delivery, ETA and ETD are DateTimePicker controls, so they always hold a date value and are
    ''' never blank text.
    ''' </summary>
    Friend WithEvents txtDelDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents OptAdd As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboSource As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cboPayment As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtPortOrigin As System.Windows.Forms.TextBox
    Friend WithEvents txtShip1 As System.Windows.Forms.TextBox
    Friend WithEvents txtShip2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPortTransit As System.Windows.Forms.TextBox
    Friend WithEvents txtPortDest As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherInst As System.Windows.Forms.RichTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboTransport As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtDetails As System.Windows.Forms.RichTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtItem As System.Windows.Forms.TextBox
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents chkTestReport As System.Windows.Forms.CheckBox
    Friend WithEvents chkDrawBack As System.Windows.Forms.CheckBox
    Friend WithEvents txtBank As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CboTranShip As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboPartShip As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtETA As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtETD As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents cboProcess As System.Windows.Forms.ComboBox
    Friend WithEvents lblProc As System.Windows.Forms.Label
    Friend WithEvents lblItCode As System.Windows.Forms.Label
    Friend WithEvents lblFixRate As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtSupp, txtOtherInst and txtDetails are RichTextBox controls, unlike the plain TextBox
    ''' fields around them, so their content can carry formatting as well as text.
    ''' </summary>
    Friend WithEvents txtSupp As System.Windows.Forms.RichTextBox
    Friend WithEvents chkDispIpoNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkSizewise As System.Windows.Forms.CheckBox
    Friend WithEvents RadCry As System.Windows.Forms.RadioButton
#End Region


End Class
