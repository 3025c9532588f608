' Declares part of a Windows Forms filter form: fields holding query, heading, caption and
' selection strings, a report dataset and flags, plus the designer-managed text boxes, combo
' boxes, check box, date pickers and buttons. The constructor runs InitializeComponent before any
' other setup, and Dispose releases the designer component container before the base form cleans
' up.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports BarcodeLib

Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

    Private qryDet As String
    Private HeaderTag, qryHead, reportHeading As String
    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 16 flags, indices 0 to 15, all False at
    ''' start.
    ''' </summary>
    Private ArrayValue(15) As Boolean
    ''' <summary>
    ''' Created with the form, so it is never Nothing before first use, unlike XmlDs below.
    ''' </summary>
    Private DsReport As New DataSet
    Private Const TOTALLINES As Integer = 65
    ''' <summary>
    ''' Declared with upper bound 2, so it holds three names at indices 0 to 2, as does StrFldCap.
    ''' </summary>
    Private StrFldName(2) As String
    Private StrFldCap(2) As String
    Private StrCaption, StrSel, StrFields, StrAlias As String
    Private blnGraph As Boolean
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    ''' <summary>
    ''' The only flag here that starts True; blnGraph defaults to False.
    ''' </summary>
    Private blnNoSuppress As Boolean = True

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Controls exist only after InitializeComponent, so any setup touching them must follow that
    ''' call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization and managed objects must not be
        ' touched.
        If disposing Then
            ' The container can be Nothing if the designer never needed one.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form always frees its window resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents txtGarment As System.Windows.Forms.TextBox
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrency As System.Windows.Forms.TextBox
    Friend WithEvents txtOrdNo As System.Windows.Forms.TextBox
    Friend WithEvents cboShipMode As System.Windows.Forms.ComboBox
    Friend WithEvents txtIPONO As System.Windows.Forms.TextBox
    Friend WithEvents lblOrdNo As System.Windows.Forms.Label
    Friend WithEvents lblIPONO As System.Windows.Forms.Label
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents lblGarment As System.Windows.Forms.Label
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents chkRate As System.Windows.Forms.CheckBox
    Friend WithEvents butClear As System.Windows.Forms.Button
    Friend WithEvents butShow As System.Windows.Forms.Button
    Friend WithEvents dtShipTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtShipFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
#End Region

    Private Cond As String
    ''' <summary>
    ''' Not created here, so it stays Nothing until assigned.
    ''' </summary>
    Private XmlDs As DataSet
End Class
