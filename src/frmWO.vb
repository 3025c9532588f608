' Partial half of a Windows Form, marked as designer generated, that declares the form's controls.
' These are a panel, group boxes, labels, text and link labels, a date picker, a format combo box,
' print and clear buttons, and a set of option check boxes. It also holds four private fields of
' form state. The constructor runs InitializeComponent, and Dispose releases the components
' container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWO
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets procedures with Handles clauses attach to these controls' events. Friend
    ''' makes the controls reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Company As System.Windows.Forms.Label
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents txtGarDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblcountry As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkReq As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents CmdPrint As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSampDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtIpoNo As System.Windows.Forms.TextBox
    Friend WithEvents txtReqNo As System.Windows.Forms.TextBox
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ChkAllow As System.Windows.Forms.CheckBox
    Friend WithEvents chkPack As System.Windows.Forms.CheckBox
    Friend WithEvents chkbill As System.Windows.Forms.CheckBox
    Friend WithEvents chkCountry As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBuyer As System.Windows.Forms.CheckBox
    Friend WithEvents ChkShwCo As System.Windows.Forms.CheckBox
    Friend WithEvents LblL As System.Windows.Forms.Label
    Friend WithEvents chkTrimSize As System.Windows.Forms.CheckBox
    Friend WithEvents chkDelDt As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFormat As System.Windows.Forms.ComboBox
    Friend WithEvents chkFabric As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrims As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowCancel As System.Windows.Forms.CheckBox
    Friend WithEvents chprocess As System.Windows.Forms.CheckBox
    Friend WithEvents ChkShwCoEst As System.Windows.Forms.CheckBox
    Friend WithEvents chkPageBrk As System.Windows.Forms.CheckBox
    Friend WithEvents ChkActual As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Both flags start as False until other code on the form assigns them.
    ''' </summary>
    Dim ShowCons As Boolean
    Dim ShowConsEst As Boolean
    ''' <summary>
    ''' Starts as an empty string so that string operations begin from a value, while TrimBreak on
    ''' the next line has no initializer and starts as Nothing.
    ''' </summary>
    Private Nextpagedetails As String = ""
    Private TrimBreak As String

    ''' <summary>
    ''' Code that uses the controls should run only after InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on explicit disposal, not when called from a finalizer
        ' with disposing False. The Nothing check covers a form whose container was never created.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base disposal runs on every path, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub
End Class
