' Holds the state and controls of a Windows Forms window; the layout work and event handlers live
' in other parts of this partial class. Two web service proxies, two date patterns, fixed column
' positions and a few working values are set up as fields. Dispose releases the designer's
' component container and then the base form.
Imports System.Web
Partial Public Class frmShedTA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both proxies are built by field initializers when the form is constructed, before
    ''' InitializeComponent runs in New, so an exception from either constructor stops the form from
    ''' being created.
    ''' </summary>
    Dim obj As New Target.WovenServ.WovenService
    Dim obj1 As New Target.WovenServ.WovenService
    ''' <summary>
    ''' The two patterns order day and month differently: day 5 of month 4 renders as "05/04/yyyy"
    ''' here but "04/05/yyyy" with sqlDateFormat, so a string must be parsed with the pattern it was
    ''' written in.
    ''' </summary>
    Dim OSDateFormat As String = "dd/MM/yyyy"                 'Other Systems must be in UK or IND date format
    Dim sqlDateFormat As String = "MM/dd/yyyy"                      'SQL Server must be in Eng (US date Format)
    Dim CurrenMode As String
    Dim strDay As Long
    Dim MROWSELCOLOR As Color = Color.LightBlue
    Dim NENTER As Boolean = False

    ''' <summary>
    ''' Column positions run 1 to 14 and leave 10 unassigned.
    ''' </summary>
    Const ColSel As Integer = 1
    Const ColTaskName As Integer = 2
    Const ColPlannedDate As Integer = 3
    Const colleadDays As Integer = 4
    Const ColDepend As Integer = 5
    Const ColUserName As Integer = 6
    Const ColRemarks As Integer = 7
    Const ColDescription As Integer = 8
    Const ColPurpose As Integer = 9
    Const ColSnoozeall As Integer = 11
    Const ColCancelAll As Integer = 12
    Const coldays As Integer = 13
    Const Colcompleted As Integer = 14

    'Form Variables
    Private CloseFlag As Boolean = True
    Dim TempDT As New DataTable("Temptbl") : Dim TempDR As DataRow : Dim InitialDir As String = "C:\"
    Dim TempImg As Image
    'EPC2
    Dim cx, cy As Long : Dim DEPID(0) As Integer
    Dim pc As Boolean = True
    'EPC2

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose, not from a finalizer; the
        ' base call must still run in both cases so the form's own resources are freed.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, and assigning a new control to a field
    ''' moves those handlers onto it.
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
    Public WithEvents imgIcon As System.Windows.Forms.ImageList

#Region "Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtGarDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents OptRegular As System.Windows.Forms.RadioButton
    Friend WithEvents optEnquiry As System.Windows.Forms.RadioButton
    Friend WithEvents optSample As System.Windows.Forms.RadioButton
    Friend WithEvents OptOthers As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSampDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSampNo As System.Windows.Forms.TextBox
    Friend WithEvents grpColor As System.Windows.Forms.GroupBox
    Friend WithEvents btColorSub As System.Windows.Forms.Button
#End Region

End Class
