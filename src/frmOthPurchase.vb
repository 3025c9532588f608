' Declares the setup and fields of a purchase-entry form whose class is split across partial
' files. The constructor builds the controls through InitializeComponent, and Dispose releases the
' designer's component container before the base form cleans up. Besides control references, the
' class holds a few state fields and two sets of column position constants, one for item lines and
' one for tax lines.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports CRViewer = CrystalDecisions.Windows.Forms.CrystalReportViewer
Imports CRS
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmOthPurchase
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        ' The base form must be constructed before InitializeComponent creates and attaches the
        ' child controls, so any setup that touches controls belongs after that call.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose call, because on the finalizer
        ' path (disposing False) managed objects may already be finalized.
        If disposing Then
            ' components stays Nothing when the designer added no components that need it, hence
            ' the check.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPoDT As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDelDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCurr As System.Windows.Forms.TextBox
    Friend WithEvents txtPoNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
#End Region

    Private OpType As String
    Private MaxCount As Integer
    Private Finyear As Long
    Private StrReason As String



    ''' <summary>
    ''' Item-line column positions run from 1 through 10 with no gaps, from the selection column
    ''' through quantity, rate and amount to remarks.
    ''' </summary>
    Private Const COLSEL As Integer = 1
    Private Const COLITEM As Integer = 2
    Private Const COLDESC As Integer = 3
    Private Const COlSTOCK As Integer = 4
    Private Const COLPOQTY As Integer = 5
    Private Const COLUNIT As Integer = 6
    Private Const COLRATE As Integer = 7
    Private Const COLAMT As Integer = 8
    Private Const COLTRIMID As Integer = 9
    Private Const ColRemarks As Integer = 10

    ''' <summary>
    ''' Tax-line positions restart at 1, so COLSELECT and COLSEL share a value and each set is
    ''' meaningful only for its own column layout. Positions 3 to 5 and 6 to 8 each hold a name,
    ''' percentage and amount, one group for each of two taxes.
    ''' </summary>
    Private Const COLSELECT As Integer = 1
    Private Const TAXTYPE As Integer = 2
    Private Const TAXNAME1 As Integer = 3
    Private Const TAXPER1 As Integer = 4
    Private Const TAXAMOUNT1 As Integer = 5
    Private Const TAXNAME2 As Integer = 6
    Private Const TAXPER2 As Integer = 7
    Private Const TAXAMOUNT2 As Integer = 8
    ''' <summary>
    ''' Declaring these WithEvents lets event handlers bind to them through Handles clauses.
    ''' </summary>
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtDisAmt As System.Windows.Forms.TextBox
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
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
End Class
