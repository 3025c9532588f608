' Declares the controls and form-level state for a window with date pickers, radio buttons and
' buyer and garment fields. The constructor lets the base form initialise, then calls
' InitializeComponent to build the controls. Dispose releases the designer's component container
' before the base form tears down its own resources.
#Region " Namespaces "

Imports System.Data.SqlClient
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
#End Region

Partial Public Class frmSampDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Custom date pattern with the month first, then the day, both zero-padded, then a four-digit
    ''' year, joined by slashes.
    ''' </summary>
    Private SqlDateFormat As String = "MM/dd/yyyy"

#Region " Windows Form Designer generated code "


#Region " Friend Variables "


    Friend WithEvents ButtonShow As System.Windows.Forms.Button

    ''' <summary>
    ''' Created along with the form, so it is never Nothing when form code first reads it.
    ''' </summary>
    Dim Ds As New DataSet()
#End Region

    Public Sub New()
        ' VB runs the field initializers for SqlDateFormat and Ds right after this base call, so
        ' they are set before InitializeComponent runs.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not when the finalizer
        ' calls with False.
        If disposing Then
            ' components stays Nothing if the designer created no container-owned components, so
            ' this check avoids a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base form always releases its own handle.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lilblBuyer As System.Windows.Forms.LinkLabel
    Friend WithEvents lilblGarment As System.Windows.Forms.LinkLabel
    Friend WithEvents lblStyle As System.Windows.Forms.LinkLabel
    Friend WithEvents lilblMerchandiser As System.Windows.Forms.LinkLabel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtptoDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DtpFromDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents RadFiscalYear As System.Windows.Forms.RadioButton
    Friend WithEvents RadFullYear As System.Windows.Forms.RadioButton
    Friend WithEvents RadYeartoDateCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents RadMonthtoDate As System.Windows.Forms.RadioButton
    Friend WithEvents RadWeektoDate As System.Windows.Forms.RadioButton
    Friend WithEvents RadCustom As System.Windows.Forms.RadioButton
    Friend WithEvents RadOn As System.Windows.Forms.RadioButton
    Friend WithEvents RadApprovedYes As System.Windows.Forms.RadioButton
    Friend WithEvents RadapprovedNo As System.Windows.Forms.RadioButton
    Friend WithEvents RadApprovedNone As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RadJobAssignNone As System.Windows.Forms.RadioButton
    Friend WithEvents radJobAssignNo As System.Windows.Forms.RadioButton
    Friend WithEvents RadJobassignYes As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RadJobCompletedNone As System.Windows.Forms.RadioButton
    Friend WithEvents RadJobCompletedNo As System.Windows.Forms.RadioButton
    Friend WithEvents RadJobCompletedYes As System.Windows.Forms.RadioButton
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtGarment As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Private, unlike the Friend controls above, so only this class can reach it.
    ''' </summary>
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel

#End Region

    ''' <summary>
    ''' Declared without a size, so it is Nothing until an array is assigned.
    ''' </summary>
    Private strHeader() As String

End Class 'frmSampDetails
