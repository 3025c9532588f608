' Declares the state behind the buyer order form: the order DataSet and DataTables that outside
' code can reach, the controls created by the designer (including an ActiveX spread grid named
' fpDetail), two sets of fixed column numbers, and private flags and picture fields. Every field
' starts at its language default of Nothing, False or 0 until code in the class assigns it. The
' constants have no storage and are replaced by their values wherever they are used.
#Region "Imports ..."
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Imports Target.VB6LikeFunctions
Imports System.Security.Cryptography
Imports ExecDb.ExecDb
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports BarcodeLib.Barcode.WinForms
#End Region
Partial Public Class frmBuyerOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public, so any other form or module can read or replace the order data directly. It is
    ''' Nothing until assigned.
    ''' </summary>
    Public dsOrder As DataSet
    Private ObjBuyer As frmBuyerOrderNew
    Private OpType As String
    ''' <summary>
    ''' In VB.NET the single As DataTable clause types both names, so DTProcess and DTAttach are
    ''' each a DataTable. Both are public and both start as Nothing.
    ''' </summary>
    Public DTProcess, DTAttach As DataTable
    ''' <summary>
    ''' Dim at class level declares a Private field, so IsRepeat starts False and StrReason starts
    ''' Nothing, and both are visible only inside this class.
    ''' </summary>
    Dim IsRepeat As Boolean

    Dim StrReason As String
#Region " Windows Form Designer generated code "

    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtCostRate As System.Windows.Forms.TextBox
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents TxtFabric As System.Windows.Forms.ComboBox
    Friend WithEvents LabelComposition As System.Windows.Forms.Label
    Friend WithEvents TextBoxComposition As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDivision As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDivision As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtSalesCountry As System.Windows.Forms.TextBox
    Friend WithEvents lblsalesCountry As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    ''' <summary>
    ''' The COL and ColPan constants below are plain integers with no link to this grid's real
    ''' layout. Any change to the grid's column order must be mirrored in them by hand.
    ''' </summary>
    Friend WithEvents fpDetail As AxFPSpreadADO.AxfpSpread
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents ChkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents ChkStyle As System.Windows.Forms.CheckBox
    Friend WithEvents cboSampType As System.Windows.Forms.ComboBox
    Friend WithEvents chkAmend As System.Windows.Forms.CheckBox
    Friend WithEvents lblLnkBet As System.Windows.Forms.LinkLabel
    Friend WithEvents cboOrderType As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrderType As System.Windows.Forms.Label
    Friend WithEvents cboFType As System.Windows.Forms.ComboBox
    Friend WithEvents DtPckDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblRepeat As System.Windows.Forms.Label
    Friend WithEvents grpExpo As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboTerm2 As System.Windows.Forms.ComboBox
    Friend WithEvents CboTerm1 As System.Windows.Forms.ComboBox
    Friend WithEvents chkLc As System.Windows.Forms.CheckBox
    Friend WithEvents lblPckDt As System.Windows.Forms.Label
    Friend WithEvents DtIPODate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEntryDt As System.Windows.Forms.Label
    Friend WithEvents txtRepeatIPONO As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtIPONo As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblIPO As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents txtCostNo As System.Windows.Forms.TextBox
    Friend WithEvents lblCostNo As System.Windows.Forms.Label
    Friend WithEvents txtSampleNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSampleNo As System.Windows.Forms.Label
    Friend WithEvents txtEnqNo As System.Windows.Forms.TextBox
    Friend WithEvents lblEnqNo As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBoxImage As System.Windows.Forms.GroupBox
    Friend WithEvents btnSample As System.Windows.Forms.Button
    Friend WithEvents btnCosting As System.Windows.Forms.Button
    Friend WithEvents BtnEnq As System.Windows.Forms.Button
    Friend WithEvents btnProcess As System.Windows.Forms.Button
    Friend WithEvents btnAttachment As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents pbxPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents BtnClearImg As System.Windows.Forms.Button
    Friend WithEvents BtnOpen As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNetPerProc As System.Windows.Forms.TextBox
    Friend WithEvents txtNetProc As System.Windows.Forms.TextBox
    Friend WithEvents txtgrandProc As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd_Proc As System.Windows.Forms.Button
    Friend WithEvents btnSub_Proc As System.Windows.Forms.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button

#End Region

    ''' <summary>
    ''' Order column numbers start at 1. After COLEXCHANGE_RATE (9) the next constant is COLDELDATE
    ''' at 15, so columns 10 to 14 have no named constant here. Inserting a column means renumbering
    ''' every constant after it.
    ''' </summary>
    Const COLORDERNO As Integer = 1
    Const COLORDERDATE As Integer = 2
    Const ColModelNo As Integer = 3
    Const COLARTNO As Integer = 4
    Const ColStylish As Integer = 5
    Const COLQTY As Integer = 6
    Const COLUNIT As Integer = 7
    Const COLRATE As Integer = 8
    Const COLEXCHANGE_RATE As Integer = 9
    Const COLDELDATE As Integer = 15
    Const COLCATEGORY As Integer = 16
    Const ColGarDesc As Integer = 17

    ''' <summary>
    ''' A second column set that reuses the values 1 to 7. For example, ColPanSel and COLORDERNO are
    ''' both 1, so using a constant from the wrong set addresses a different column without any
    ''' error.
    ''' </summary>
    Const ColPanSel As Integer = 1
    Const ColPanCountry As Integer = 2
    Const ColPanDest As Integer = 3
    Const ColPanRate As Integer = 4
    Const ColPanOrdQty As Integer = 5
    ''' <summary>
    ''' ColDelDt (6) and COLDELDATE (15) are different names despite looking alike. VB ignores case,
    ''' so a new constant that differs from an existing one only in letter case would clash with it.
    ''' </summary>
    Const ColDelDt As Integer = 6
    Const ColRemarks As Integer = 7
    ''' <summary>
    ''' Private Boolean flags default to False, so blnSpec, blnWo and blnAssorted all read False
    ''' until they are set.
    ''' </summary>
    Private blnSpec As Boolean

    Private blnWo As Boolean

    Private blnAssorted As Boolean
    Private strcost As String
    ''' <summary>
    ''' IntBufferDays starts at 0 and strcost starts as Nothing until assigned.
    ''' </summary>
    Private IntBufferDays As Integer

    ''' <summary>
    ''' PicDs, PicDt, PicDr and TempImg are separate references that all start as Nothing. PicDr
    ''' holds a single DataRow and TempImg a single Image, so each holds at most one item at a time.
    ''' </summary>
    Private PicDs As DataSet
    Private PicDt As DataTable
    Private PicDr As DataRow
    Private TempImg As Image
End Class
