' Declares the designer part of a Windows Forms window with a toolbar, header text boxes and date
' pickers, an ActiveX spreadsheet grid, total boxes, and an image panel with a file dialog. It
' also holds the window's shared state: an edit flag, an operation-type string, grid column
' positions, and a data set, table and row. The constructor builds the controls, and Dispose
' releases them when the window closes.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports ImageMarker

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SamFabricReceipt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base class dispose run even if releasing the component list
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so managed objects are
            ' left alone; components is Nothing if no designer component was ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls with Handles clauses; the toolbar
    ''' owns the ten buttons declared after it.
    ''' </summary>
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtChellanRef As System.Windows.Forms.TextBox
    Friend WithEvents dtpRecvDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPrepared As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtGatePassNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpGRNDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblgrnDate As System.Windows.Forms.Label
    Friend WithEvents txtGrnNo As System.Windows.Forms.TextBox
    Friend WithEvents lblGRN As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' This grid is an ActiveX spreadsheet wrapper, so its events and methods follow that control's
    ''' interface rather than a standard DataGridView.
    ''' </summary>
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cborderWise As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdDestSub As System.Windows.Forms.Button
    Friend WithEvents cmdDestAdd As System.Windows.Forms.Button
    Friend WithEvents txtTotRate As System.Windows.Forms.TextBox
    Friend WithEvents txtTotRecQty As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblVendor_ As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents OFDImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cbClosed As System.Windows.Forms.CheckBox
    Friend WithEvents pnlImage As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbImage As System.Windows.Forms.PictureBox
    Friend WithEvents ChkImage As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBarcode As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDirectPrint As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Private edit flag; OpType, being Public, can be read or set by code outside the form.
    ''' </summary>
    Private isEdit As Boolean
    Public OpType As String
    ''' <summary>
    ''' Constants without an As clause take the type of their literal, here Integer; the numbering
    ''' runs 1 to 9 and then jumps to 16 for ColWidth.
    ''' </summary>
    Private Const Colsel = 1
    Private Const ColBuyer = 2
    Private Const ColBuyerGrp = 3
    Private Const ColDivision = 4
    Private Const ColSampleType = 5
    Private Const ColStyle = 6
    Private Const ColIPONo = 7
    Private Const ColOrderRef = 8
    Private Const ColModelRef = 9
    Private Const ColWidth = 16
    ''' <summary>
    ''' The data set, table and row start as Nothing and must be assigned before use.
    ''' </summary>
    Private FabricDs As DataSet
    Private FabricDt As DataTable
    Private FabricDr As DataRow
    Private challanno As String
    Private companyAddress As String
    Private InitialDir As String = "\C:"
    ''' <summary>
    ''' TempImg holds an Image between calls and starts as Nothing.
    ''' </summary>
    Private TempImg As System.Drawing.Image

    ''' <summary>
    ''' The declared controls stay Nothing until InitializeComponent runs, so no other code may
    ''' touch them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
