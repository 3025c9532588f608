' Declares a Windows Form's controls and its private working fields. Controls are grouped by group
' boxes and panels: date pickers with a date checkbox, text boxes, labels, radio buttons, check
' boxes and command buttons. The constructor runs InitializeComponent once per instance. Dispose
' releases the components container before base Form cleanup.
Partial Public Class frmSampleStatus
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The base Form is built first, then InitializeComponent runs, so the base is ready before
    ''' anything else in the body.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The container is released only on an explicit Dispose (disposing True). MyBase.Dispose runs
    ''' on both paths.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Stays Nothing until something assigns it, which is why Dispose checks it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events, and Friend exposes them to
    ''' the rest of the assembly.
    ''' </summary>
    Friend WithEvents GrpHead As System.Windows.Forms.GroupBox
    Friend WithEvents LblHeading As System.Windows.Forms.Label
    Friend WithEvents GrpDetail As System.Windows.Forms.GroupBox
    Friend WithEvents ChkWithDate As System.Windows.Forms.CheckBox
    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents DtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblto As System.Windows.Forms.Label
    Friend WithEvents TxtCompany As System.Windows.Forms.TextBox
    Friend WithEvents TxtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtUserCode As System.Windows.Forms.TextBox
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents GrpConfirm As System.Windows.Forms.GroupBox
    Friend WithEvents RadConfirmYes As System.Windows.Forms.RadioButton
    Friend WithEvents RadNo As System.Windows.Forms.RadioButton
    Friend WithEvents RadConfirmBoth As System.Windows.Forms.RadioButton
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents GrpButtons As System.Windows.Forms.GroupBox
    Friend WithEvents cmdWindows As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents GrpSampling As System.Windows.Forms.GroupBox
    Friend WithEvents ChkApproved As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAssign As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSampleSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents TxtGarment As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents RbtnPipeLine As System.Windows.Forms.RadioButton
#End Region
    ''' <summary>
    ''' An upper bound of 2 gives each array three slots, indexes 0 to 2.
    ''' </summary>
    Dim StrFldName(2), StrFldCap(2) As String
    ''' <summary>
    ''' FromArgb with three arguments sets alpha to 255, so the color is opaque.
    ''' </summary>
    Dim intHlpColor As Color = System.Drawing.Color.FromArgb(247, 254, 214)
    Dim OptSampling As Boolean
    ''' <summary>
    ''' Field initializers run after MyBase.New and before InitializeComponent, so each form gets
    ''' its own instance.
    ''' </summary>
    Dim ObjHelp As New clsGblSearch
    ''' <summary>
    ''' With no initializer, this holds CompanyType's default value until assigned.
    ''' </summary>
    Dim Company As clsGblSearch.CompanyType
End Class
