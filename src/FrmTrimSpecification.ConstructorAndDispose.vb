' Declares the trim specification form's text boxes and labels, builds its controls through
' InitializeComponent in the constructor, and on disposal releases the designer component
' container before clearing SelectType.
Partial Public Class FrmTrimSpecification
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so event handlers elsewhere in the class can attach to these controls
    ''' through Handles clauses.
    ''' </summary>
    Public WithEvents txtSampleNo As System.Windows.Forms.TextBox
    Public WithEvents txtCostNo As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtRemarks As System.Windows.Forms.TextBox
    Public WithEvents TextBoxTotalQty As System.Windows.Forms.TextBox
    Public WithEvents TextBoxCalculatedCons As System.Windows.Forms.TextBox
    Public WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents TextBoxEstQty As System.Windows.Forms.TextBox
    Public WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents TextBoxQtyPerCtn As System.Windows.Forms.TextBox
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents TextBoxTotalQty1 As System.Windows.Forms.TextBox
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents TextBoxTrimCategory As System.Windows.Forms.TextBox
    Public WithEvents LabelTrimCategory As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents TextBoxDepartment As System.Windows.Forms.TextBox
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents TextBoxConsUom As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Created once for each form instance, when the form is constructed.
    ''' </summary>
    Dim clsObj As New clsGblSearch
    Dim BlnMstAuto As Boolean = False
    ''' <summary>
    ''' InitializeComponent runs right after the base constructor, so the controls exist before the
    ''' form is shown.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, and the finalizer path skips them.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
        ' Runs whatever the value of disposing, after the base form has been disposed.
        SelectType = ""
    End Sub
    Public WithEvents lblBuyer As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
End Class
