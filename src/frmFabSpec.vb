' Holds the state and controls of a Windows form that works with fabric specification data. It
' keeps the form's working tables, a mode string and a quantity value, and a run of integer
' constants that name fixed positions 1 through 28. It also declares the designer controls: text
' boxes, labels, list views, combo boxes, check boxes, a toolbar with nine buttons and two
' AxvaSpread grids. The constructor builds the controls, and Dispose releases the designer's
' component container before handing off to the base form.
Imports System.Data.SqlClient
Partial Public Class frmFabSpec
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The form only holds this mode string here; whatever sets and reads it must agree on its
    ''' values.
    ''' </summary>
    Private OpType As String
    ''' <summary>
    ''' The form keeps these tables between calls so its methods can share them without loading them
    ''' again.
    ''' </summary>
    Private GenDs As DataTable
    Private CntCnsDs As DataTable
    Private DsDet As DataSet
    ''' <summary>
    ''' These constants number positions 1 through 28 with no gaps or repeats, so each name maps to
    ''' exactly one slot. Adding a slot in the middle means shifting every constant after it, or
    ''' code that uses the names will read and write the wrong position.
    ''' </summary>
    Const COLSEL As Integer = 1
    Const COLApproved As Integer = 2
    Const COLCODE As Integer = 3
    Const COLQUALITY As Integer = 4
    Const COLCONTENT As Integer = 5
    Const COLWEAVE As Integer = 6
    Const COLCOUNT As Integer = 7
    Const COLWIDTH As Integer = 8
    Const ColWidthUnit As Integer = 9
    Const COLPATTERN As Integer = 10
    Const COLREFERENCE As Integer = 11
    ''' <summary>
    ''' The name COLBASECOLOR stays as it is; the existing note only gives the full wording of the
    ''' column's caption.
    ''' </summary>
    Const COLBASECOLOR As Integer = 12 'Base Color
    Const COLCONS As Integer = 13
    Const COLQTYPCS As Integer = 14
    Const COLALLOW As Integer = 15
    Const COLESTIMATE As Integer = 16
    ''' <summary>
    ''' The name is spelled COLPOSTITION, so any code that uses this constant must spell it the same
    ''' way.
    ''' </summary>
    Const COLPOSTITION As Integer = 17
    Const COLVENDOR As Integer = 18
    Const COLPROCESS As Integer = 19
    Const COLREMARKS As Integer = 20
    Const COLUNIT As Integer = 21
    Const COLSOURCE As Integer = 22
    Const COLEMB As Integer = 23
    Const COLPRINT As Integer = 24
    Const COLBLEACH As Integer = 25
    Const COLReqDt As Integer = 26
    Const COLReqRcd As Integer = 27
    Const ColSpecType As Integer = 28

    ''' <summary>
    ''' This is a form-level value, so it keeps its last value until code assigns it again.
    ''' </summary>
    Dim dblWoQty As Double

    ''' <summary>
    ''' InitializeComponent creates every control declared below; touching any of them before this
    ''' call would hit Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called directly. In that case the component
        ' container, which may be Nothing if the designer added no components, is disposed along
        ' with the managed resources it owns.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases, so the form's own window and control resources are
        ' still released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers use a Handles clause on these fields, and the handlers stay
    ''' attached when a field is given a new control.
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtGarment As System.Windows.Forms.TextBox
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtPosition As System.Windows.Forms.TextBox
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents txtDesign As System.Windows.Forms.TextBox
    Friend WithEvents txtContent As System.Windows.Forms.TextBox
    Friend WithEvents txtFabCode As System.Windows.Forms.TextBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtNominated As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' AxvaSpread is a wrapper that hosts an ActiveX control. This grid and grdDetails are created
    ''' and sited by InitializeComponent like the other controls.
    ''' </summary>
    Friend WithEvents fpFabric As AxFPSpread.AxvaSpread
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents txtArtNo As System.Windows.Forms.TextBox
    Friend WithEvents txtIpoNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCounts As System.Windows.Forms.TextBox
    Friend WithEvents txtWeave As System.Windows.Forms.TextBox
    Friend WithEvents txtQuality As System.Windows.Forms.TextBox
    Friend WithEvents lblWeave As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents lblContent As System.Windows.Forms.Label
    Friend WithEvents lblQuality As System.Windows.Forms.Label
    Friend WithEvents lblItemCode As System.Windows.Forms.Label
    Friend WithEvents lblIpoNo As System.Windows.Forms.Label
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents grdDetails As AxFPSpread.AxvaSpread
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtCons As System.Windows.Forms.TextBox
    Friend WithEvents lblCons As System.Windows.Forms.Label
    Friend WithEvents lblNom As System.Windows.Forms.Label
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents lblReference As System.Windows.Forms.Label
    Friend WithEvents lstColors As System.Windows.Forms.ListView
    Friend WithEvents lstSize As System.Windows.Forms.ListView
    Friend WithEvents lblSource As System.Windows.Forms.Label
    Friend WithEvents cboSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkProcess As System.Windows.Forms.CheckBox
    Friend WithEvents cboUnit As System.Windows.Forms.ComboBox
    Friend WithEvents chkEmb As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrint As System.Windows.Forms.CheckBox
    Friend WithEvents chkBleach As System.Windows.Forms.CheckBox
    Friend WithEvents txtProcessText As System.Windows.Forms.TextBox
    Friend WithEvents txtEmbText As System.Windows.Forms.TextBox

End Class
