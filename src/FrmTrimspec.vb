' Holds the state and controls of a trim-detail form built around the grdTrimDetails spread grid.
' It declares named column indexes for that grid, working fields, and designer-declared toolbar,
' label and text box controls. The constructor builds the controls through InitializeComponent,
' and Dispose releases them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class FrmTrimSpec
    Inherits System.Windows.Forms.Form
    Dim Optype As String
    Dim Ds As DataSet
    Dim clsObj As New clsGblSearch
    ''' <summary>
    ''' Column indexes into grdTrimDetails. The numbering jumps from 9 to 16, so columns 10 to 15
    ''' have no named constant here. Changing a value changes which grid column each use of that
    ''' constant addresses.
    ''' </summary>
    Const ColApproved = 1
    Const ColItemCode = 2
    Const ColItem = 3
    Const ColContent = 4
    Const ColDesc = 5
    Const ColItColor = 6
    Const ColGarColor = 7
    Const colItSize = 8
    Const ColGarSize = 9
    Const COlSOurce = 16
    ''' <summary>
    ''' Shared, so a single value is held across all instances of this form rather than one per
    ''' instance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As FrmTrimSpec
    Private Shared m_InitializingDefInstance As Boolean
    Dim OptSel As Integer
    Dim Intcount As Integer
    Dim FindSel As Boolean
    Dim dblCons As Double
    Dim dblallow As Double
    Dim dblQty As Double
    Dim dblEst As Double
    Dim StrSql As String
    Dim ColSizeDs As DataSet
    Dim DelStr As String
    Dim DelTrimId As String
    Dim dblWoQty As Double
    Dim lngMaxno As Long
    ''' <summary>
    ''' Starts explicitly False for each new form instance.
    ''' </summary>
    Dim BlnMstAuto As Boolean = False
    Dim gblSearhby As String

    Public Sub New()
        ' The base form must exist before InitializeComponent adds controls to it.
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so contained components are released
        ' only on that path, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
        ' Runs after the base form is disposed, on both the disposing and the finalizing path.
        SelectType = ""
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
    Friend WithEvents grdTrimDetails As AxFPSpread.AxvaSpread
    Public WithEvents lblBuyer As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtCons As System.Windows.Forms.TextBox
    Friend WithEvents txtAllow As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label


End Class
