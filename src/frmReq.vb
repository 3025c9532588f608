' Declares the frmReq Windows Forms class as a partial class whose fields hold the form's panels,
' group boxes, labels, text boxes, link labels, buttons, check boxes, radio buttons, a combo box
' and a date picker. The constructor calls InitializeComponent, and Dispose releases the
' components container before handing off to the base Form. The Outlook import alias shortens
' references to the Office interop namespace.
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient

Imports Microsoft.Office
Imports Microsoft.Office.Interop

Imports Outlook = Microsoft.Office.Interop.Outlook


Partial Public Class frmReq
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets methods attach to their events through Handles
    ''' clauses, and assigning a new control to a field moves those handlers with it.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkReq As System.Windows.Forms.LinkLabel
    Friend WithEvents txtReqNo As System.Windows.Forms.TextBox
    Friend WithEvents CmdPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtArtNo As System.Windows.Forms.TextBox
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents txtGarDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblcountry As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents Company As System.Windows.Forms.Label
    ''' <summary>
    ''' txtSampDt alone is Public rather than Friend, so code outside this assembly can reach the
    ''' date picker.
    ''' </summary>
    Public WithEvents txtSampDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents LlblAmend As System.Windows.Forms.LinkLabel
    Friend WithEvents TxtAmend As System.Windows.Forms.TextBox
    Friend WithEvents chkMark As System.Windows.Forms.CheckBox
    Friend WithEvents chkFabric As System.Windows.Forms.CheckBox
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents ComboBoxFormat As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxPassword As System.Windows.Forms.TextBox
    Friend WithEvents LabelPassWord As System.Windows.Forms.Label
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents rbtnTorsatra As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFactory As System.Windows.Forms.RadioButton
    Friend WithEvents chkTrim As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Dim inside a class makes these fields Private; TempImg starts as Nothing.
    ''' </summary>
    Dim InitialDir As String = "C:\"
    Dim TempImg As Image

    ''' <summary>
    ''' The constructor only calls InitializeComponent, so whatever that call sets up is in place
    ''' once New returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A True disposing means an explicit Dispose call, so owned components are released only
        ' then; on the finalizer path managed objects may already be finalized.
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' This runs whether disposing is True or False, so the base Form's cleanup always happens.
        MyBase.Dispose(disposing)
    End Sub

End Class
