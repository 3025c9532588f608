' Declares the state, child controls and column-index constants of a Windows Forms form, along
' with its constructor and disposal. The constructor builds the controls through
' InitializeComponent. Dispose releases the components container before handing off to the base
' form. The flags, strings and data objects declared here start at their type defaults and can be
' read by any member of the class.
Imports System.Data.SqlClient
Imports ADODB
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAssortment
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"
    ''' <summary>
    ''' These two arrays have no bounds, so they are Nothing until a ReDim or an assignment gives
    ''' them storage. Indexing them before that raises a NullReferenceException.
    ''' </summary>
    Dim StrSizeCap() As String
    Dim StrSizeId() As String
    Dim OpType As String
    Dim StrAssType As String
    Dim blnEdit As Boolean
    Dim DT As DataTable
    Dim DR As DataRow
    Dim DS As DataSet
    Dim BlnSpec As Boolean
    Dim BlnWO As Boolean
    Dim int As Integer
    ''' <summary>
    ''' This is the only field here with an explicit initialiser. The False matches the Boolean
    ''' default, so blnEdit, BlnSpec, BlnWO and blnTranQty also start as False.
    ''' </summary>
    Dim GblAmend As Boolean = False
    Dim a As Integer
#End Region

    Friend WithEvents txtModelNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents TextBoxAmmendReason As System.Windows.Forms.TextBox
    Friend WithEvents LabelAmendmark As System.Windows.Forms.Label
    Friend WithEvents LabelAmendReason As System.Windows.Forms.Label
    Dim blnTranQty As Boolean

#Region " _Windows"

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent assigns it. Any setup
    ''' that touches a control therefore has to come after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is disposed only when disposing is True, which means Dispose
        ' was called explicitly. During finalization other managed objects may already be gone, so
        ' they are left alone then. The base Dispose runs in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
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
#End Region

#Region "Variables"
    ''' <summary>
    ''' These five constants are consecutive column indexes from 1 to 5, with COLCOLOR first and
    ''' COLTOTAL last.
    ''' </summary>
    Const COLCOLOR As Integer = 1
    Const COLASSTYPE As Integer = 2
    Const COLALLOW As Integer = 3
    Const COLRATE As Integer = 4
    Const COLTOTAL As Integer = 5

    ''' <summary>
    ''' This group reuses numbers from the group above, since COLRATIOQTY and COLCOLOR are both 1. A
    ''' constant from one group cannot stand in for the other without addressing a different column.
    ''' </summary>
    Const COLINCTQTY As Integer = 0
    Const COLRATIOQTY As Integer = 1
    Const RATIOFORECOLOR As Long = 255
    Const CELLTYPESTATICT As Integer = 5
    Const CELLTYPEEDIT As Integer = 2
    ''' <summary>
    ''' Any size text longer than this limit is outside the allowed range.
    ''' </summary>
    Const SIZEMAXLENGTH As Integer = 10 '-- Changed From 6 to 10 due Size Length change
    Dim dblWoQty As Double
    Dim StrFabSpec As String
    Dim StrTrimSpec As String

#End Region
End Class
