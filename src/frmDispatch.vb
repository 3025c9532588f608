' Declares part of a Windows Forms dialog: two constructors, disposal of designer components,
' private working state, grid column indices and the controls the designer creates. The
' constructor that takes a sample number builds the controls, passes that number and True to
' GenRetrieve, and only then sets blnView. Because blnView starts out False, it still reads False
' while GenRetrieve runs.
#Region "Imports"
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports ADODB
Imports System.Math
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop.Outlook
#End Region

Partial Public Class frmDispatch
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The parameterless constructor never touches blnView, so it stays at its declared default of
    ''' False.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
    ''' <summary>
    ''' The controls are created before GenRetrieve receives the sample number, and blnView becomes
    ''' True only after that call returns.
    ''' </summary>
    Public Sub New(ByVal lngSampleNo As Long)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        GenRetrieve(lngSampleNo, True)
        ' Only this constructor sets the flag, so True shows the form was opened with a sample
        ' number.
        blnView = True
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' On the finalizer path disposing is False, so the component container is left alone and
        ' only the base class is called.
        If disposing Then
            ' This check skips disposal when components was never assigned.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs in both cases, after the container has been released.
        MyBase.Dispose(disposing)
    End Sub


    ''' <summary>
    ''' The starting folder defaults to the root of drive C until it is reassigned.
    ''' </summary>
    Private InitialDir As String = "C:\"
    Private TempImg As Image
    Private OpType As String
    Private strType As String
    Private strUser As String
    ''' <summary>
    ''' The array stays Nothing until it is assigned, so it must be checked before it is indexed.
    ''' </summary>
    Private StrSizeCap() As String
    Private strSysinfo As String
    Private blnView As Boolean = False
    Private AssDt As DataTable
    Private finyear As Long
    Private StrReason As String

    'Grid 'A'
    Private Const COLSel As Integer = 1
    ''' <summary>
    ''' These are the grid A column indices, running from 1 (selection column) to 7 (issue
    ''' quantity), with no gaps between them.
    ''' </summary>
    Private Const COLBarCode As Integer = 2
    Private Const COLColor As Integer = 3
    Private Const COLSize As Integer = 4
    Private Const COLTotalQty As Integer = 5
    Private Const COLBalanceQty As Integer = 6
    Private Const COLIssueQty As Integer = 7

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtSampleType As System.Windows.Forms.TextBox
    Friend WithEvents txtCutNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDispatchTo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtWarp As System.Windows.Forms.TextBox
    Friend WithEvents ImgLst As System.Windows.Forms.ImageList
    Friend WithEvents txtMulti As System.Windows.Forms.TextBox
    Friend WithEvents chkWeft As System.Windows.Forms.CheckBox
    Friend WithEvents chkMulti As System.Windows.Forms.CheckBox
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton12 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton13 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton14 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton15 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton16 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton17 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton18 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents fraenquiry As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

#End Region


End Class
