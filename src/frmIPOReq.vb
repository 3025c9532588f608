' Partial Windows Forms class that declares the form's control fields as WithEvents, so handlers
' elsewhere in the class can attach with Handles clauses. It also holds a consecutive run of
' integer constants from 1 to 7. The constructor runs the base Form constructor before
' InitializeComponent. Dispose releases the shared components container only on an explicit
' dispose, then always defers to the base Form.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Excel

Partial Public Class frmIPOReq
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' These constants run 1 through 7 without gaps, with colSize (7) declared further down after a
    ''' few control fields; any new constant in this group should keep the values distinct.
    ''' </summary>
    Const colSel As Integer = 1
    Const ColITType As Integer = 2
    Const ColCont As Integer = 3
    Const ColITDesc As Integer = 4
    Const ColColor As Integer = 5
    Const ColStyle As Integer = 6

    ''' <summary>
    ''' A WithEvents field holds Nothing until something assigns a control to it, and reassigning it
    ''' moves any Handles-bound handlers to the new control.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkBreakdown As System.Windows.Forms.CheckBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents chkPageBrk As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    ''' <summary>
    ''' colSize completes the 1 to 7 run started above, even though it is separated from the others
    ''' by control fields.
    ''' </summary>
    Const colSize As Integer = 7

    ''' <summary>
    ''' The base Form constructor must run first, then InitializeComponent, so that code added below
    ''' can use the controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose (disposing = True) touches the components container; on the
        ' finalizer path managed objects are left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whatever the flag is, so the Form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Further WithEvents control fields; like those above, they can be bound to handlers through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Company As System.Windows.Forms.Label
    Friend WithEvents LinkReq As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSampDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents chkRemarks As System.Windows.Forms.CheckBox
    Friend WithEvents chkProcess As System.Windows.Forms.CheckBox
    Friend WithEvents chkColor As System.Windows.Forms.CheckBox
    Friend WithEvents lblDesign As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OptLocal As System.Windows.Forms.RadioButton
    Friend WithEvents optimported As System.Windows.Forms.RadioButton
    Friend WithEvents OptBoth As System.Windows.Forms.RadioButton
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbotype As System.Windows.Forms.ComboBox
    Friend WithEvents cmdFooter As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdPrint As System.Windows.Forms.Button
    Friend WithEvents txtIpoNo As System.Windows.Forms.TextBox
    Friend WithEvents PanFooter As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdFooterclose As System.Windows.Forms.Button
    Friend WithEvents txtBulkReceived As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFirstReceived As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtfooter3 As System.Windows.Forms.TextBox
    Friend WithEvents txtfooter4 As System.Windows.Forms.TextBox
    Friend WithEvents txtFooter2 As System.Windows.Forms.TextBox
    Friend WithEvents txtfooter5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFooter1 As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
