' Declares one part of a Windows Forms form for trim specifications: the controls it hosts, a few
' private working fields and named column indexes. Being Partial, the class can be completed in
' other declarations that share these fields. Because the controls are WithEvents, handler methods
' can attach to their events with Handles clauses.
Partial Public Class FrmTrimSpecification
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' A CheckedListBox lets the user tick several entries at once, unlike a plain list.
    ''' </summary>
    Friend WithEvents LstOrderNo As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblorderno As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents txtseason As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents txtfabric As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtentrydate As System.Windows.Forms.DateTimePicker
    Public WithEvents lblcurrency As System.Windows.Forms.Label
    Public WithEvents txtUOMRate As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cmbsuppliedby As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoOrderwise As System.Windows.Forms.RadioButton
    Public WithEvents txtstylies As System.Windows.Forms.TextBox
    Public WithEvents lblstylish As System.Windows.Forms.Label
    Public WithEvents txtUOMQTY As System.Windows.Forms.TextBox
    Friend WithEvents GrpMatLoadFrom As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblBorder As System.Windows.Forms.Label
    Friend WithEvents rdoStylewise As System.Windows.Forms.RadioButton
    Friend WithEvents ChkSameSize As System.Windows.Forms.CheckBox
    Friend WithEvents ChkInsert As System.Windows.Forms.CheckBox
    Friend WithEvents lblCompany As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Dim at class level makes this field Private to the form, as with the other Dim fields here.
    ''' </summary>
    Dim gblSearhby As String
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents LabelConsUom As System.Windows.Forms.Label
    Friend WithEvents LabelUOMQty As System.Windows.Forms.Label
    Friend WithEvents PanelConsCalc As System.Windows.Forms.Panel
    Friend WithEvents ButtonCloseCons As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonBasicTrimTemplate As System.Windows.Forms.RadioButton
    Dim Optype As String
    Dim Ds As DataSet

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The older ToolBar raises a single ButtonClick event, and its arguments say which of the nine
    ''' buttons below was pressed.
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

    Friend WithEvents grdTrimDetails As AxFPSpread.AxvaSpread

    ''' <summary>
    ''' Shared, so a single value is held for the whole class rather than one per form instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    Dim OptSel As Integer
    Dim Intcount As Integer
    Dim FindSel As Boolean
    ''' <summary>
    ''' In VB.NET each name in this list takes the trailing As Double, so all four are Double and
    ''' none becomes Object.
    ''' </summary>
    Dim dblCons, dblallow, dblQty, dblEst As Double
    Dim StrSql As String

    Dim ColSizeDs As DataSet
    Dim DelStr As String
    Dim DelFabId As String
    Dim dblWoQty As Double
    ''' <summary>
    ''' Long is a 64-bit integer in VB.NET.
    ''' </summary>
    Dim lngMaxno As Long

    ''' <summary>
    ''' These constants have no As clause, so they take their type from the integer literals. The
    ''' indexes run from 1 to 9 and then jump to 16, so COLTOTALQTY is not next to COLGARCOLOR.
    ''' </summary>
    Const ColApproved = 1
    Const colTrimDescription = 2
    Const COLItSize = 3
    Const COLItColor = 4
    Const COLItStyle = 5
    Const COLSTYLISH = 6
    Const COLSTYLE = 7
    Const COLORDERNO = 8
    Const COLGARCOLOR = 9
    Const COLTOTALQTY = 16


#End Region

End Class
