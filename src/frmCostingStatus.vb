' Declares the control fields and form-level state of a Windows Forms window; the constructor
' builds the layout through InitializeComponent. The controls form a date-range pair with a
' checkbox, text inputs, a three-way radio group, status checkboxes with select-all boxes, and
' command buttons. Dispose releases the component container only when disposing is true, then
' always defers to the base form.
#Region " Imports "
Imports System.Drawing.Color
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
#End Region
Partial Public Class frmCostingStatus
    Inherits System.Windows.Forms.Form

#Region " Windows Controls "

    ''' <summary>
    ''' Each array is declared with upper bound 2, so each holds three strings, indexed 0 to 2.
    ''' </summary>
    Dim StrFldName(2), StrFldCap(2) As String
    ''' <summary>
    ''' FromArgb with three components makes a fully opaque colour, because alpha defaults to 255.
    ''' </summary>
    Dim intHlpColor As System.Drawing.Color = System.Drawing.Color.FromArgb(CType(247, Byte), CType(254, Byte), CType(214, Byte))
    Dim OptSampling As Boolean
    ''' <summary>
    ''' Created when the form is constructed, so each form instance has its own search object.
    ''' </summary>
    Dim ObjHelp As New clsGblSearch
    ''' <summary>
    ''' No size is given, so this stays Nothing until an array is assigned.
    ''' </summary>
    Dim strHeader() As String
    Dim Company As clsGblSearch.CompanyType
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is false the call comes from finalization, and other managed objects must
        ' not be touched then.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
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
    Friend WithEvents RbtnPipeLine As System.Windows.Forms.RadioButton

End Class
