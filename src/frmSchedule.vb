' Partial form class that declares the controls of a schedule screen as fields: filter text boxes,
' link labels, status, period and year radio buttons, and date pickers. It also holds a help
' colour and a DataSet for graph data. The constructor runs InitializeComponent to build the
' controls, and Dispose releases the components container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSchedule
    Inherits System.Windows.Forms.Form

#Region "Declaration"
    ''' <summary>
    ''' Despite its prefix this holds a Color, not an integer, built from RGB 247, 254, 214.
    ''' </summary>
    Dim intHlpColor As Color = Color.FromArgb(247, 254, 214)

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and Friend
    ''' lets other code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LiCompanyName As System.Windows.Forms.LinkLabel
    Friend WithEvents LiLblBuyer As System.Windows.Forms.LinkLabel
    Friend WithEvents lblAssortmentYear As System.Windows.Forms.Label
    Friend WithEvents RadOrdered As System.Windows.Forms.RadioButton
    Friend WithEvents RadtoDelivered As System.Windows.Forms.RadioButton
    Friend WithEvents RadDelivered As System.Windows.Forms.RadioButton
    Friend WithEvents RadActual As System.Windows.Forms.RadioButton
    Friend WithEvents RadProjection As System.Windows.Forms.RadioButton
    Friend WithEvents RadActProjection As System.Windows.Forms.RadioButton
    Friend WithEvents Rad1Half As System.Windows.Forms.RadioButton
    Friend WithEvents Rad2Half As System.Windows.Forms.RadioButton
    Friend WithEvents RadFullYear As System.Windows.Forms.RadioButton
    Friend WithEvents RadFiscialYear As System.Windows.Forms.RadioButton
    Friend WithEvents RadCustom As System.Windows.Forms.RadioButton
    Friend WithEvents TxtCompany As System.Windows.Forms.TextBox
    Friend WithEvents TxtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents PanelOrderStatus As System.Windows.Forms.Panel
    Friend WithEvents GrpActProjStatus As System.Windows.Forms.GroupBox
    Friend WithEvents GrpPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents GrpCustom As System.Windows.Forms.GroupBox
    Friend WithEvents GrpPrintDtl As System.Windows.Forms.GroupBox
    Friend WithEvents DtpCustomTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents DtpCustomFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAssortYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents PanelDet As System.Windows.Forms.Panel
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents LLblStyle As System.Windows.Forms.LinkLabel
    Friend WithEvents LLblMerch As System.Windows.Forms.LinkLabel
    Friend WithEvents GrpYear As System.Windows.Forms.GroupBox
    Friend WithEvents TxtMerch As System.Windows.Forms.TextBox
    Friend WithEvents TxtStyle As System.Windows.Forms.TextBox
    Friend WithEvents BtnGraph As System.Windows.Forms.Button
    Friend WithEvents CmbMonthAndDay As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxFactorywise As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonFactory As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonBuyer As System.Windows.Forms.RadioButton
    Friend WithEvents LabelFactory As System.Windows.Forms.Label
    Friend WithEvents TxtFactory As System.Windows.Forms.TextBox
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    ''' <summary>
    ''' Starts as an empty DataSet. Field initializers run before the constructor body, so it
    ''' already exists when InitializeComponent runs.
    ''' </summary>
    Dim GraphDs As New DataSet
#End Region

    ''' <summary>
    ''' InitializeComponent must run before any code touches the control fields, or they are still
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The flag is True on an explicit Dispose call and False from the finalizer, where other
        ' managed objects must not be touched.
        If disposing Then
            ' The container can be Nothing when no designer component needed one, so it is checked
            ' first.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call always runs, even when disposing is False, so the form's own resources are
        ' still released.
        MyBase.Dispose(disposing)
    End Sub

End Class
