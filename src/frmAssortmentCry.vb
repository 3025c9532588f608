Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Partial Public Class frmAssortmentCry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without bounds, this array is Nothing until it is ReDim'd, so check it before
    ''' indexing or reading its length.
    ''' </summary>
    Dim StrSizeCap() As String
    Dim OpType As String
    Dim StrAssType As String
    Dim blnEdit As Boolean
    ''' <summary>
    ''' DT, DR and DS live at form level, so assigning one replaces the value for every method on
    ''' the form that reads it.
    ''' </summary>
    Dim DT As DataTable
    Dim DR As DataRow
    Dim DS As DataSet
    ''' <summary>
    ''' Both flags start as False until a method sets them.
    ''' </summary>
    Dim BlnSpec As Boolean
    Dim BlnWO As Boolean

#Region "Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        ' The base Form must be constructed before InitializeComponent creates the controls and
        ' attaches them to it.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            ' components stays Nothing when the designer added no container-held components, so it
            ' is checked before disposing.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' This runs whether Disposing is True or False, so the base Form always gets to release
        ' its own resources, including on the finalizer path.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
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
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents txtArtNo As System.Windows.Forms.TextBox
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents lblArtNo As System.Windows.Forms.Label
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents txtIpoNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents lblIpoNo As System.Windows.Forms.Label
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Shape1 As System.Windows.Forms.Label
    Friend WithEvents txtEnterQty As System.Windows.Forms.TextBox
    Friend WithEvents lblEnter As System.Windows.Forms.Label
    Friend WithEvents txtTotalQty As System.Windows.Forms.TextBox
    Friend WithEvents optRatio As System.Windows.Forms.RadioButton
    Friend WithEvents optSolid As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents grpColor As System.Windows.Forms.GroupBox
    Friend WithEvents btColorSub As System.Windows.Forms.Button
    Friend WithEvents btnColorAdd As System.Windows.Forms.Button
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblOrderQty As System.Windows.Forms.Label
    Friend WithEvents grdAssort As AxFPSpread.AxvaSpread
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents btnSizeSub As System.Windows.Forms.Button
    Friend WithEvents btnSizeAdd As System.Windows.Forms.Button
    Friend WithEvents TxtGarment As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtSeason As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtColors As System.Windows.Forms.TextBox
    Friend WithEvents txtSizes As System.Windows.Forms.TextBox
    Friend WithEvents GrpSize As System.Windows.Forms.GroupBox
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblFab As System.Windows.Forms.Label
    Friend WithEvents lblTrim As System.Windows.Forms.Label
    Friend WithEvents lblWo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtDest As System.Windows.Forms.TextBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents lblDest As System.Windows.Forms.Label

    Friend WithEvents pnlView As System.Windows.Forms.Panel
    Friend WithEvents Dg As System.Windows.Forms.DataGrid
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents CmbSizes As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_AddSize As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txtdeldt As System.Windows.Forms.TextBox
#End Region

    ''' <summary>
    ''' These are fixed column positions, so inserting a column means shifting every constant that
    ''' follows it.
    ''' </summary>
    Const COLCOLOR As Integer = 1
    Const COLASSTYPE As Integer = 2
    Const COLALLOW As Integer = 3
    Const COLRATE As Integer = 4
    Const COLTOTAL As Integer = 5
    Const COLCANCELQTY As Integer = 6
    Const COLHOLDQTY As Integer = 7
    Const COLSHIPQTY As Integer = 8
    ''' <summary>
    ''' COLRATIOQTY has the same value as COLCOLOR, so using both sets on the same axis of one sheet
    ''' would address the same cell.
    ''' </summary>
    Const COLINCTQTY As Integer = 0
    Const COLRATIOQTY As Integer = 1
    Private Const RATIOFORECOLOR As Long = &HFFL
    Const CELLTYPESTATICT As Integer = 5
    Const CELLTYPEEDIT As Integer = 2
    Const SIZEMAXLENGTH As Integer = 8
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Dim dblWoQty As Double
    Dim StrFabSpec As String
    Dim StrTrimSpec As String

End Class
