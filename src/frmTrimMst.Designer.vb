Partial Class frmTrimMst
    Inherits System.Windows.Forms.Form

#Region "Class Declarations"
    Dim ClsObj As New clsGblSearch
    Dim ItDs As New DataSet
#End Region

    Public WithEvents txtcatgory As System.Windows.Forms.TextBox
    Public WithEvents lblCat As System.Windows.Forms.Label

#Region "Frm Activate"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
#End Region

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)

        SelectType = ""
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents FramBody As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblTooltip As System.Windows.Forms.Label
    Public WithEvents txtUserCode As System.Windows.Forms.TextBox
    Public WithEvents lblUsercode As System.Windows.Forms.Label
    Public WithEvents TxtItemcode As System.Windows.Forms.TextBox
    Public WithEvents txtitemdesc As System.Windows.Forms.TextBox
    Public WithEvents FramBottom As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDivide As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents CboLevel As System.Windows.Forms.ComboBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents chkActive As System.Windows.Forms.CheckBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _lblComponent_6 As System.Windows.Forms.Label
    Public WithEvents _lblComponent_5 As System.Windows.Forms.Label
    Public WithEvents txtStock As System.Windows.Forms.TextBox
    Public WithEvents txtOpStock As System.Windows.Forms.TextBox
    Public WithEvents txtRate As System.Windows.Forms.TextBox
    Public WithEvents cboUnitS As System.Windows.Forms.ComboBox
    Public WithEvents cboUnitP As System.Windows.Forms.ComboBox
    Public WithEvents txtColor As System.Windows.Forms.TextBox
    Public WithEvents txtStyle As System.Windows.Forms.TextBox
    Public WithEvents txtSize As System.Windows.Forms.TextBox
    Public WithEvents _lblComponent_9 As System.Windows.Forms.Label
    Public WithEvents _lblComponent_8 As System.Windows.Forms.Label
    Public WithEvents _Shape1_0 As System.Windows.Forms.Label
    Public WithEvents _lblComponent_3 As System.Windows.Forms.Label
    Public WithEvents _Shape1_1 As System.Windows.Forms.Label
    Public WithEvents _lblComponent_4 As System.Windows.Forms.Label
    Public WithEvents TxtGradeA As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TxtGradeB As System.Windows.Forms.TextBox
End Class
