' Holds the class-level state of a Windows Forms form for fabric specification entry. Fixed
' integer constants name column positions. Shared fields track a single default instance across
' the whole type. Private working fields carry quantities, SQL text, datasets and search state.
' The designer region declares every control as a WithEvents field, so methods in this partial
' class can attach to their events through Handles clauses. The VB alias lets calls such as
' VB.Left reach Microsoft.VisualBasic members even where a form member or another namespace has
' the same name.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class FrmFabricSpec1
	Inherits System.Windows.Forms.Form

    Private Optype As String
    Private Ds As DataSet

    ''' <summary>
    ''' Column positions are hard-coded integers. Positions 1 through 9 are consecutive, but COLUOM
    ''' jumps to 16, so positions 10 to 15 have no named constant here. Adding, removing or
    ''' reordering columns means checking every one of these values together, because nothing ties
    ''' them to the actual column layout.
    ''' </summary>
    Const ColApproved As Integer = 1
    Const COLFabricComposition As Integer = 2
    Const COLGSM As Integer = 3
    Const COLCOLOR As Integer = 4
    Const COLREF1 As Integer = 5
    Const COLSTYLISH As Integer = 6
    Const COLSTYLE As Integer = 7
    Const COLORDERNO As Integer = 8
    Const COLGARCOLOR As Integer = 9
    Const COLUOM As Integer = 16

    ''' <summary>
    ''' Because these two fields are Shared, there is one copy for the whole FrmFabricSpec1 type
    ''' rather than one per open form. Any instance that reads or writes them affects all the
    ''' others.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As FrmFabricSpec1
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' A class-level Dim declares a Private field. One As clause after a comma-separated list gives
    ''' every name in the list that type, so OptSel and Intcount are both Integer.
    ''' </summary>
    Dim OptSel, Intcount As Integer
    Private FindSel As Boolean
    ''' <summary>
    ''' All four names share the single As Double clause, so each one keeps fractional values rather
    ''' than rounding them.
    ''' </summary>
    Dim dblCons, dblallow, dblQty, dblEst As Double
    Dim StrSql As String
    Dim ColSizeDs As DataSet
    ''' <summary>
    ''' DelStr and DelFabId are both String under the shared As clause. They start as Nothing rather
    ''' than an empty string until something assigns them.
    ''' </summary>
    Dim DelStr, DelFabId As String

    ''' <summary>
    ''' Keeping the quantity as Double avoids the rounding that CInt applies. CInt uses banker's
    ''' rounding, so 2.5 becomes 2 and 3.5 becomes 4, and any fractional work-order quantity would
    ''' be lost.
    ''' </summary>
    Dim dblWoQty As Double '//*** CInt is Not Giving Exact Value
    ''' <summary>
    ''' Long is a 64-bit integer in Visual Basic .NET, so this holds values well beyond the Integer
    ''' range.
    ''' </summary>
    Dim lngMaxno As Long

    Dim gblSearhby As String '//*** Global User For SearchGrid

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Visibility is mixed: Friend controls are reachable only within this assembly, while Public
    ''' ones are reachable from any caller. WithEvents on both kinds is what lets Handles clauses
    ''' bind to their events.
    ''' </summary>
    Friend WithEvents LstOrderNo As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblorderno As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents txtseason As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents txtfabric As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtentrydate As System.Windows.Forms.DateTimePicker
    Public WithEvents lblPos As System.Windows.Forms.Label
    Public WithEvents txtposition As System.Windows.Forms.TextBox
    Public WithEvents lblRef As System.Windows.Forms.Label
    Public WithEvents txtreference As System.Windows.Forms.TextBox
    Public WithEvents lblcurrency As System.Windows.Forms.Label
    Public WithEvents txtUOMRate As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cmbsuppliedby As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoOrderwise As System.Windows.Forms.RadioButton
    Public WithEvents txtstylies As System.Windows.Forms.TextBox
    Public WithEvents lblstylish As System.Windows.Forms.Label
    Public WithEvents txtUOMQTY As System.Windows.Forms.TextBox
    Public WithEvents lblUOMQTY As System.Windows.Forms.Label
    Friend WithEvents GrpMatLoadFrom As System.Windows.Forms.GroupBox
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
    ''' <summary>
    ''' This grid is an ActiveX control hosted through a generated Ax wrapper rather than a native
    ''' Windows Forms grid. Its rows and columns are addressed by integer position, which is why the
    ''' column constants above exist.
    ''' </summary>
    Friend WithEvents grdFabricDetails As AxFPSpread.AxvaSpread
    Public WithEvents lblBuyer As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents txtCons As System.Windows.Forms.TextBox
    Public WithEvents txtAllow As System.Windows.Forms.TextBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents GrpSize As System.Windows.Forms.GroupBox
    Friend WithEvents btnSizeSub As System.Windows.Forms.Button
    Public WithEvents TxtBuyer As System.Windows.Forms.TextBox
    Public WithEvents PanelBorder As System.Windows.Forms.Panel
    Public WithEvents BtnInsert As System.Windows.Forms.Button
    Public WithEvents GrpOrder As System.Windows.Forms.GroupBox
    Public WithEvents RdoGSize As System.Windows.Forms.RadioButton
    Public WithEvents RdoNoOpt As System.Windows.Forms.RadioButton
    Public WithEvents GrpCons As System.Windows.Forms.GroupBox
    Public WithEvents txtrate As System.Windows.Forms.TextBox
    Public WithEvents txtGSM As System.Windows.Forms.TextBox
    Public WithEvents txtcomposition As System.Windows.Forms.TextBox
    Public WithEvents GrpHeader As System.Windows.Forms.GroupBox
    Public WithEvents chkRepeat As System.Windows.Forms.CheckBox
    Public WithEvents lblMinus As System.Windows.Forms.Label
    Public WithEvents GrpItem As System.Windows.Forms.GroupBox
    Public WithEvents LstDesign As System.Windows.Forms.CheckedListBox
    Public WithEvents LstSize As System.Windows.Forms.CheckedListBox
    Public WithEvents RdoGColSize As System.Windows.Forms.RadioButton
    Public WithEvents RdoGColor As System.Windows.Forms.RadioButton
    Public WithEvents chkVaries As System.Windows.Forms.CheckBox
    Public WithEvents lblSize As System.Windows.Forms.Label
    Public WithEvents lblDesign As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents CboSource As System.Windows.Forms.ComboBox
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents ChkSameColor As System.Windows.Forms.CheckBox
    Public WithEvents lblCaption As System.Windows.Forms.Label
    Public WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents ChkClear As System.Windows.Forms.CheckBox
    Public WithEvents RdoCost As System.Windows.Forms.RadioButton
    Public WithEvents RdoSample As System.Windows.Forms.RadioButton
    Public WithEvents RdoMaster As System.Windows.Forms.RadioButton
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents lblBorder As System.Windows.Forms.Label
    Public WithEvents rdoStylewise As System.Windows.Forms.RadioButton
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtRemarks As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This is a LinkLabel rather than a plain Label, so it can raise LinkClicked in addition to
    ''' the ordinary label behaviour.
    ''' </summary>
    Public WithEvents lblCompany As System.Windows.Forms.LinkLabel
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents LabelTrackChanges As System.Windows.Forms.Label
    ''' <summary>
    ''' This IContainer field follows the designer pattern for tracking non-visual components that
    ''' belong to the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
#End Region
End Class
