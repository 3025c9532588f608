#Region "Imports"
Imports System.drawing
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Math
#End Region
Partial Public Class frmWorkOrder
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' A pale yellow-green, RGB 247, 254, 214.
    ''' </summary>
    Dim HelpColor As Color = Color.FromArgb(247, 254, 214)
    Dim OpType As String
    Dim StrReason As String
    ' Instance variables
    Private strucSizes As SizeType         ' The sizes used by the current style
    ' Manages the current location of data entry
    Private Const ColOrderNo As Integer = 1 ' The column for ColOrderNo
    'UPGRADE_WARNING: Arrays in structure strucSizes may need to be initialized before they can be used. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="814DF224-76BD-4BB4-BFFD-A75F0A9ED5D7"'

    'UPGRADE_WARNING: Lower bound of collection grdDetails.Row has changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-B96A-443D-B65B-17FA12097E5F"'
    'UPGRADE_WARNING: Lower bound of collection grdDetails.Col has changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-B96A-443D-B65B-17FA12097E5F"'
    Private Const COLCOLOR As Integer = 2 ' The column of the style color
    ''' <summary>
    ''' Unlike the order and color columns, which are fixed at 1 and 2, these column positions are
    ''' variables, so they read 0 until something assigns them.
    ''' </summary>
    Private COLTOTAL As Integer
    Private COLRATE As Integer ' These are used to set and used the color of the order
    Private COLALLOW As Integer
    Private COLFactoryDelDate As Integer ' dates as they appear on the spreadsheet
    Private COLBuyerPrice As Integer
    Private COLBuyerShipDate As Integer
    ' Manages sections in the strucSizes arrays
    Private Const COLTOT As Integer = 0 ' Total size section in the strucSize arrays
    Private Const COLENTER As Integer = 1 ' Total entry section in the strucSize arrays
    ''' <summary>
    ''' With value 2 this is the third section, after the total and entry sections and before the
    ''' balance.
    ''' </summary>
    Private Const colAllowQty As Integer = 2 ' First section in the strucSize arrays
    Private Const COLBAL As Integer = 3 ' Balance allowed size section in the strucSize arrays

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' InitializeComponent has to run before any control field is used, since until then every
    ''' control reference is Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are released only on an explicit dispose, because from a finalizer other
        ' managed objects may already be gone; the base call runs either way.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.
    ' Do not modify it using the code editor.
    Public WithEvents LblCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' The three per-piece costs are held as text, so any arithmetic on them has to parse the entry
    ''' first.
    ''' </summary>
    Friend WithEvents txtCostPerPcs As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ChkStyle As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCostFactPerPcs As System.Windows.Forms.TextBox
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCostBuyerPerPcs As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerShipdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelCostBuyerPerPcs_Curr As System.Windows.Forms.Label
    Friend WithEvents LabelCostPerPcs_Curr As System.Windows.Forms.Label
    Friend WithEvents LabelCostFactPerPcs_Curr As System.Windows.Forms.Label
    Public WithEvents txtBuyer As System.Windows.Forms.TextBox
    Public WithEvents _lblBuyer_0 As System.Windows.Forms.Label
    Friend WithEvents txtIpoNo As System.Windows.Forms.TextBox
    Friend WithEvents lblIpoNo As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents txtArtNo As System.Windows.Forms.TextBox
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents lblArtNo As System.Windows.Forms.Label
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grdWdDetails As System.Windows.Forms.Panel
    Friend WithEvents chkSetAutomatic As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtWoNo As System.Windows.Forms.TextBox
    Public WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtGarment As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This and txtDelDate are DateTimePicker controls despite the txt prefix, so their dates come
    ''' from Value rather than Text.
    ''' </summary>
    Friend WithEvents txtWoDate As System.Windows.Forms.DateTimePicker
#End Region
End Class
