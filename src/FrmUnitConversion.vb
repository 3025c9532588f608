' Declares a Windows Forms window that holds grid column positions, numeric working values, a
' search helper and its toolbar, label, text box and group box controls. The constructor builds
' the controls through InitializeComponent. Dispose frees the component container and then clears
' SelectType.
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop


Partial Public Class FrmUnitConversion
    Inherits System.Windows.Forms.Form
    Dim Optype As String
    Dim Ds As DataSet
    ''' <summary>
    ''' Field initializers run right after MyBase.New() and before InitializeComponent, so each form
    ''' instance gets its own clsGblSearch before any control exists.
    ''' </summary>
    Private clsObj As New clsGblSearch
    Dim ColSizeDs As DataSet
    Dim DelStr As String

    ''' <summary>
    ''' Grid column positions, so ColItem is 3. ColQtyPerPkg is 16, so positions 10 through 15 have
    ''' no named constant in this class.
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
    Const ColQtyPerPkg = 16

    ''' <summary>
    ''' Shared, so one value is seen by every FrmUnitConversion instance rather than one per form.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As FrmTrimSpec
    Private Shared m_InitializingDefInstance As Boolean

    Private OptSel As Integer
    Private Intcount As Integer
    Private FindSel As Boolean
    Private dblCons As Double
    Private dblallow As Double
    Private dblQty As Double
    Private dblEst As Double
    Private StrSql As String
    Private dblWoQty As Double

    ''' <summary>
    ''' Long is 64-bit in Visual Basic .NET. BlnMstAuto starts False for each new form.
    ''' </summary>
    Private lngMaxno As Long
    Private BlnMstAuto As Boolean = False

    Private gblSearhby As String 'Gen Searchingitem type:via Mail
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The WithEvents controls stay Nothing until InitializeComponent assigns them, so code that
    ''' touches controls must run after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call. components can be Nothing when no
        ' container was created, hence the check.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
        ' This reset runs after the base cleanup, whether disposing is True or False.
        SelectType = ""
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Each rebind moves the handlers to
    ''' the new object.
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
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GrpSize As System.Windows.Forms.GroupBox

#End Region

End Class
