' Declares the private fields, grid column constants and controls of a Windows Forms form with a
' toolbar, panels, labels, text boxes, a rich text box and an ActiveX spread grid. The constructor
' builds every declared control through InitializeComponent, and Dispose releases the component
' container. Because the class is partial, these fields and constants are shared with every other
' part of the same class.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ADODB

Partial Public Class frmTrimReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dim at class level makes these private instance fields, so each open form keeps its own copy
    ''' and values persist between calls on the same form.
    ''' </summary>
    Dim OpType As String
    Dim TrimRecAllow As Double
    Dim blnLostFocus As Boolean
    Dim blnSelectAll As Boolean
    Dim Finyear As Long
    Dim StrReason As String
    ''' <summary>
    ''' This New runs as part of the form's construction, so each instance of this form creates its
    ''' own frmPrintSetting object.
    ''' </summary>
    Dim PS As New frmPrintSetting

    ''' <summary>
    ''' Column positions start at 1, not 0, and this set runs from 1 to 12.
    ''' </summary>
    Private Const ColFCont As Integer = 1
    Private Const ColFDesc As Integer = 2
    Private Const ColFSize As Integer = 3
    Private Const colfcolor As Integer = 4
    Private Const colfstyle As Integer = 5
    Private Const ColFOrdqty As Integer = 6
    Private Const ColFAlRecQty As Integer = 7
    Private Const colfrecqty As Integer = 8
    Private Const ColFRecAllow As Integer = 9
    Private Const colfshort As Integer = 10
    Private Const colfunit As Integer = 11
    Private Const colftrimid As Integer = 12

    ''' <summary>
    ''' This is a second, separate numbering from 1 to 17, and the same number means a different
    ''' column in each set; for example, 8 is colfrecqty above but COLTOTQTY here, so constants from
    ''' the two sets must not be mixed.
    ''' </summary>
    Private Const COLSEL As Integer = 1
    Private Const COLSTYLE As Integer = 2
    Private Const COLITEMDESC As Integer = 3
    Private Const COLITCODE As Integer = 4
    Private Const COLSTYLISH As Integer = 5
    Private Const COLREF1 As Integer = 6
    Private Const COLREF2 As Integer = 7
    Private Const COLTOTQTY As Integer = 8
    Private Const COLRETQTY As Integer = 9
    Private Const COLALRECQTY As Integer = 10
    Private Const COLRECQTY As Integer = 11
    Private Const COLBALQTY As Integer = 12
    Private Const COLUNIT As Integer = 13
    Private Const COLSPNO As Integer = 14
    Private Const COLTRIMID As Integer = 15
    Private Const COLORDERID As Integer = 16
    Private Const COLPOSLNO As Integer = 17

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' InitializeComponent creates and places the WithEvents controls, and until it runs they are
    ''' Nothing, so nothing in the constructor should touch them before this call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Contained components are disposed only on an explicit Dispose and are left alone during
        ' finalization, while MyBase.Dispose runs in both cases.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declaring controls WithEvents lets Handles clauses attach event handlers to them.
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
    Friend WithEvents LabCaption As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grdDetails As AxFPSpread.AxvaSpread
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.RichTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDcNo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtReqdelDt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPoDt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtGrNo As System.Windows.Forms.TextBox
#End Region
End Class
