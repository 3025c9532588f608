' Windows Forms form holding a few private settings and the designer-declared controls; the
' constructor runs the base Form constructor and then InitializeComponent, and Dispose releases
' the components container before the base class cleans up.
Partial Public Class frmStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds only the opening tag of an HTML font element; the string carries no closing tag.
    ''' </summary>
    Private HtmlFont As String = "<font face = verdana size = 2>"
    Private NoSuppress As Boolean = True
    ''' <summary>
    ''' Each form instance builds its own clsXMLsave when constructed, so two open forms never share
    ''' one.
    ''' </summary>
    Private XmlSet As clsXMLsave = New clsXMLsave

#Region " Windows Form Designer generated code "

    Public Sub New()
        ' Visual Basic runs the field initializers above right after this base call, so they are
        ' already set when InitializeComponent runs.
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose, not during finalization; the null
        ' check covers a form with no container.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on every path so the base Form still releases its handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents keeps Handles-based handlers attached when a field is reassigned.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblGarment As System.Windows.Forms.Label
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtGarment As System.Windows.Forms.TextBox
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents chkPending As System.Windows.Forms.CheckBox
    Friend WithEvents txtIPONO As System.Windows.Forms.TextBox
    Friend WithEvents lblIPONO As System.Windows.Forms.Label
    Friend WithEvents butShow As System.Windows.Forms.Button
    Friend WithEvents BtnGraph As System.Windows.Forms.Button
    Friend WithEvents chkStyle As System.Windows.Forms.CheckBox
    Friend WithEvents butExit As System.Windows.Forms.Button
    Friend WithEvents butClear As System.Windows.Forms.Button
    Friend WithEvents btnColumn As System.Windows.Forms.Button
    Friend WithEvents PnlFieldSelector As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents FldColumn As TC1.FieldSelector
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents cmbWise As System.Windows.Forms.ComboBox
    Friend WithEvents txtItem As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkSuppress As System.Windows.Forms.CheckBox
    Friend WithEvents lblStyle1 As System.Windows.Forms.Label
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents txtSty As System.Windows.Forms.TextBox
#End Region

End Class
