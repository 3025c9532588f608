' Declares the controls and form-level state of a Windows Forms window built around a task grid,
' with header text boxes for order details, date pickers, radio buttons for choosing a date basis,
' direction and order type, a holiday list view and a checked list of users. Three DataSets hold
' holiday, user and critical-path data for the life of the form, and integer constants fix the
' grid's column positions. The constructor calls CreateCriticalPath before InitializeComponent.
' Dispose releases the designer's component container and then lets the base form clean up.
Imports Lists.Gateway
Imports Lists.Business

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents grdDetails As AxFPSpread.AxvaSpread
    ''' <summary>
    ''' Declared WithEvents so handlers in other parts of this partial class can bind to these
    ''' buttons with Handles clauses. Each field is Nothing until something assigns it a control.
    ''' </summary>
    Friend WithEvents tbrBtnNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrBtnEdit As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrBtnDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrBtnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrBtnCancel As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrBtnClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrBtnSearch As System.Windows.Forms.ToolBarButton
    Friend WithEvents grpCustomDate As System.Windows.Forms.GroupBox
    Friend WithEvents grpDetails As System.Windows.Forms.GroupBox
    Friend WithEvents lsvHolidays As System.Windows.Forms.ListView
    Friend WithEvents lsvcolHoliday As System.Windows.Forms.ColumnHeader
    Friend WithEvents lsvcolDay As System.Windows.Forms.ColumnHeader
    Friend WithEvents lsvcolDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents dtpBasedOnDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlGridOperations As System.Windows.Forms.Panel
    Friend WithEvents pnlCriticalPath As System.Windows.Forms.Panel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents llblInsert As System.Windows.Forms.LinkLabel
    Friend WithEvents llblDelete As System.Windows.Forms.LinkLabel
    Friend WithEvents llblRefresh As System.Windows.Forms.LinkLabel
    Friend WithEvents txtSampleNo As System.Windows.Forms.TextBox
    Friend WithEvents grpHeader As System.Windows.Forms.GroupBox
    Friend WithEvents pnlTemplate As System.Windows.Forms.Panel
    Friend WithEvents pnlUsers As System.Windows.Forms.Panel
    Friend WithEvents clbUsers As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents llblUserCancel As System.Windows.Forms.LinkLabel
    Friend WithEvents llblUserOk As System.Windows.Forms.LinkLabel
    Friend WithEvents dtpShipDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpOrderDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents lblForTask As System.Windows.Forms.Label
    Friend WithEvents lblTemplate As System.Windows.Forms.Label
    Friend WithEvents txtTemplate As System.Windows.Forms.TextBox
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents lblseason As System.Windows.Forms.Label
    Friend WithEvents lblSampleDate As System.Windows.Forms.Label
    Friend WithEvents dtpSampDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents txtGarment As System.Windows.Forms.TextBox
    Friend WithEvents lblGarment As System.Windows.Forms.Label
    Friend WithEvents txtIpono As System.Windows.Forms.TextBox
    Friend WithEvents lblIpono As System.Windows.Forms.Label
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents lblbuyer As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblcompany As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnShipDt As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnOrderDt As System.Windows.Forms.RadioButton
    Friend WithEvents lblSampleno As System.Windows.Forms.Label
    Friend WithEvents txtCriticalPathNo As System.Windows.Forms.TextBox
    Friend WithEvents lblCriticalPathNo As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCriticalPathDate As System.Windows.Forms.Label
    Friend WithEvents txtUOM As System.Windows.Forms.TextBox
    Friend WithEvents lblUOM As System.Windows.Forms.Label
    Friend WithEvents txtOrderQty As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderQty As System.Windows.Forms.Label
    Friend WithEvents rbtnCustomDt As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnBackward As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnForward As System.Windows.Forms.RadioButton
    Friend WithEvents grpListOfHolidays As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grpOrderType As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnSample As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnBulk As System.Windows.Forms.RadioButton
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' One search helper is created per form instance and lives as long as the form.
    ''' </summary>
    Dim HelpObj As New clsGblSearch
    ''' <summary>
    ''' Field initializers like these run inside New right after MyBase.New. The three DataSets
    ''' therefore already exist when CreateCriticalPath is called, and every method of the form
    ''' shares the same instances.
    ''' </summary>
    Dim HolidayS As New DataSet
    Dim UserS As New DataSet
    Dim CriticalPathS As New DataSet
    ''' <summary>
    ''' Visual Basic names are case-insensitive, so inside this class the unqualified name WeekDay
    ''' refers to this field and hides the Visual Basic Weekday function.
    ''' </summary>
    Dim WeekDay As Integer
    Dim OPTYPE As String
    ''' <summary>
    ''' Grid column indices start at 1 and run in order from 1 to 7. Code that reads or writes cells
    ''' through these constants relies on the grid's columns being in this order, so inserting a
    ''' column means renumbering every constant after it.
    ''' </summary>
    Private Const ColSlno As Integer = 1
    Private Const ColTaskName As Integer = 2
    Private Const ColPlannedDate As Integer = 3
    Private Const ColLeadDays As Integer = 4
    Private Const ColDependantTask As Integer = 5
    Private Const ColColorWise As Integer = 6
    Private Const ColUsers As Integer = 7


    ''' <summary>
    ''' The order of steps matters: base construction, then field initializers, then
    ''' CreateCriticalPath, and only then the designer setup.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        CreateCriticalPath()

        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when the call comes through Dispose rather than from finalization.
        ' Only in that case is it valid to dispose other managed objects such as the component
        ' container.
        If disposing Then
            ' components may be Nothing when the designer added no non-visual components, so it is
            ' checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This runs whether or not disposing is True, so the base Form always gets to release its
        ' window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
