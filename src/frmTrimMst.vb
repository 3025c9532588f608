' Declares the state and controls of a Windows Forms form as one part of a partial class: private
' working fields, four public fields that other code can read or set directly, and WithEvents
' controls including text boxes, three radio buttons, a check box and a toolbar of ten buttons.
' Option Strict Off lets the class use implicit narrowing conversions and late binding.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Convert
Partial Public Class frmTrimMst
    Inherits System.Windows.Forms.Form

    Dim Optype As String
    Dim Ittype As String
    Dim ItDt As DataTable
    Dim ItDr As DataRow
    Dim strReturn As String
    Dim blnExist As Boolean
    Dim StrTemp As String
    ''' <summary>
    ''' Public fields with no property wrapper, so any code holding the form can read or assign them
    ''' without validation or change notification.
    ''' </summary>
    Public LngPTypeid As Long
    Public lngPContId As Long
    Public StrPType As String
    Public StrPContent As String
    ''' <summary>
    ''' A plain form-level flag, separate from the Cancel property on the event arguments that form
    ''' events such as closing receive.
    ''' </summary>
    Dim Cancel As Boolean

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' WithEvents lets methods in the class attach to these controls through Handles clauses;
    ''' assigning a new object to a field moves those handlers to it.
    ''' </summary>
    Public WithEvents Txtitem As System.Windows.Forms.TextBox
    Public WithEvents TxtContent As System.Windows.Forms.TextBox
    Public WithEvents _lblComponent_1 As System.Windows.Forms.Label
    Public WithEvents _lblComponent_2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Public WithEvents lblUOM As System.Windows.Forms.Label
    Public WithEvents txtUOM As System.Windows.Forms.TextBox
    Public WithEvents lblRateUOM As System.Windows.Forms.Label
    Public WithEvents txtRateUOM As System.Windows.Forms.TextBox
    Public WithEvents lblCurrency As System.Windows.Forms.Label
    Public WithEvents txtCurrency As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents OptTrims As System.Windows.Forms.RadioButton
    Public WithEvents optPack As System.Windows.Forms.RadioButton
    Public WithEvents OptOthers As System.Windows.Forms.RadioButton
    Public WithEvents _lblComponent_0 As System.Windows.Forms.Label
    Friend WithEvents chkActivee As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The ToolBar raises one ButtonClick event whose arguments identify which of the ten buttons
    ''' was pressed.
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
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
#End Region
End Class
