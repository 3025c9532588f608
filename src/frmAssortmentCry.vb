Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Partial Public Class frmAssortmentCry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without bounds, this array is Nothing until it is ReDim'd, so check it before
    ''' indexing or reading its length.
    ''' </summary>
    Dim StrSizeCap() As String
    ''' <summary>
    ''' OpType and StrAssType are Nothing and blnEdit is False until some method assigns them.
    ''' </summary>
    Dim OpType As String
    Dim StrAssType As String
    Dim blnEdit As Boolean
    ''' <summary>
    ''' DT, DR and DS live at form level, so assigning one replaces the value for every method on
    ''' the form that reads it.
    ''' </summary>
    Dim DT As DataTable
    Dim DR As DataRow
    Dim DS As DataSet
    ''' <summary>
    ''' Both flags start as False until a method sets them.
    ''' </summary>
    Dim BlnSpec As Boolean
    Dim BlnWO As Boolean

#Region "Windows Form Designer generated code "

    ''' <summary>
    ''' Each instance builds its own full set of controls, so two open copies of this form hold
    ''' independent grids and text boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        ' The base Form must be constructed before InitializeComponent creates the controls and
        ' attaches them to it.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True when Dispose() is called in code and False on the finalizer path;
        ' components are touched only when True, because on the finalizer path other managed
        ' objects may already have been finalized.
        If Disposing Then
            ' components stays Nothing when the designer added no container-held components, so it
            ' is checked before disposing.
            If Not components Is Nothing Then
                ' ImageList1 is created with New ImageList(Me.components), so this call releases
                ' it; controls placed in Me.Controls are released by MyBase.Dispose instead.
                components.Dispose()
            End If
        End If
        ' This runs whether Disposing is True or False, so the base Form always gets to release
        ' its own resources, including on the finalizer path.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Toolbar buttons carry a Tag of Add, Edit, Delete, Save, Mode or Exit, and ToolBarButton6
    ''' shows Cancel while tagged Mode, so code that branches on Tag and code that branches on Text
    ''' see different values; ToolBarButton9 (Print) has an empty Tag, the same as the two separator
    ''' buttons.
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
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    ''' <summary>
    ''' The fields sit on a grid whose columns start at x 8, 253, 498 and 743 (843 for the narrower
    ''' boxes), with rows 28 pixels apart starting at y 46. Placement follows tab order rather than
    ''' pairing, so lblArtNo at x 743 does not sit beside txtArtNo at x 253, and moving a field
    ''' means moving its label by coordinates as well.
    ''' </summary>
    Friend WithEvents txtArtNo As System.Windows.Forms.TextBox
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents lblArtNo As System.Windows.Forms.Label
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents txtIpoNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents lblIpoNo As System.Windows.Forms.Label
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Shape1 is a plain Label, and it is Public like ImageList1 and Label4, so code outside the
    ''' form can reach it.
    ''' </summary>
    Public WithEvents Shape1 As System.Windows.Forms.Label
    Friend WithEvents txtEnterQty As System.Windows.Forms.TextBox
    Friend WithEvents lblEnter As System.Windows.Forms.Label
    Friend WithEvents txtTotalQty As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Both radio buttons sit inside the local panel pnlRadio17 rather than directly on the form,
    ''' so they exclude only each other, and their Parent is that panel. optSolid is given no
    ''' TabIndex.
    ''' </summary>
    Friend WithEvents optRatio As System.Windows.Forms.RadioButton
    Friend WithEvents optSolid As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents grpColor As System.Windows.Forms.GroupBox
    Friend WithEvents btColorSub As System.Windows.Forms.Button
    Friend WithEvents btnColorAdd As System.Windows.Forms.Button
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblOrderQty As System.Windows.Forms.Label
    ''' <summary>
    ''' The spread grid is an ActiveX wrapper, so InitializeComponent sets it up between the
    ''' ISupportInitialize BeginInit and EndInit calls; moving its property setup outside that pair
    ''' changes when the control applies those properties.
    ''' </summary>
    Friend WithEvents grdAssort As AxFPSpread.AxvaSpread
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents btnSizeSub As System.Windows.Forms.Button
    Friend WithEvents btnSizeAdd As System.Windows.Forms.Button
    Friend WithEvents TxtGarment As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtSeason As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtColors As System.Windows.Forms.TextBox
    Friend WithEvents txtSizes As System.Windows.Forms.TextBox
    Friend WithEvents GrpSize As System.Windows.Forms.GroupBox
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblFab As System.Windows.Forms.Label
    Friend WithEvents lblTrim As System.Windows.Forms.Label
    Friend WithEvents lblWo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtDest As System.Windows.Forms.TextBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents lblDest As System.Windows.Forms.Label

    Friend WithEvents pnlView As System.Windows.Forms.Panel
    ''' <summary>
    ''' Dg is placed at y 654 with height 260, so its bottom edge at 914 lies below the 700-pixel
    ''' client height, and only AutoScroll = True lets the user scroll down to it. grdAssort, at y
    ''' 386 with height 260, ends at 646 and fits.
    ''' </summary>
    Friend WithEvents Dg As System.Windows.Forms.DataGrid
    Friend WithEvents btnView As System.Windows.Forms.Button
    ''' <summary>
    ''' No DropDownStyle is set, so CmbSizes keeps the default DropDown style, which accepts typed
    ''' text as well as list items; no items are added here.
    ''' </summary>
    Friend WithEvents CmbSizes As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_AddSize As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txtdeldt As System.Windows.Forms.TextBox
#End Region

    ''' <summary>
    ''' These are fixed column positions, so inserting a column means shifting every constant that
    ''' follows it.
    ''' </summary>
    Const COLCOLOR As Integer = 1
    Const COLASSTYPE As Integer = 2
    Const COLALLOW As Integer = 3
    Const COLRATE As Integer = 4
    Const COLTOTAL As Integer = 5
    Const COLCANCELQTY As Integer = 6
    Const COLHOLDQTY As Integer = 7
    Const COLSHIPQTY As Integer = 8
    ''' <summary>
    ''' COLRATIOQTY has the same value as COLCOLOR, so using both sets on the same axis of one sheet
    ''' would address the same cell.
    ''' </summary>
    Const COLINCTQTY As Integer = 0
    Const COLRATIOQTY As Integer = 1
    Private Const RATIOFORECOLOR As Long = &HFFL
    Const CELLTYPESTATICT As Integer = 5
    Const CELLTYPEEDIT As Integer = 2
    Const SIZEMAXLENGTH As Integer = 8
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Dim dblWoQty As Double
    ''' <summary>
    ''' StrFabSpec and StrTrimSpec are Nothing until assigned, so read them only after a method has
    ''' assigned them.
    ''' </summary>
    Dim StrFabSpec As String
    Dim StrTrimSpec As String

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.txtArtNo = New System.Windows.Forms.TextBox
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.lblArtNo = New System.Windows.Forms.Label
        Me.lblStyle = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.txtIpoNo = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lblOrderNo = New System.Windows.Forms.Label
        Me.lblIpoNo = New System.Windows.Forms.Label
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.Shape1 = New System.Windows.Forms.Label
        Me.txtEnterQty = New System.Windows.Forms.TextBox
        Me.lblEnter = New System.Windows.Forms.Label
        Me.txtTotalQty = New System.Windows.Forms.TextBox
        Me.optRatio = New System.Windows.Forms.RadioButton
        Me.optSolid = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblColor = New System.Windows.Forms.Label
        Me.grpColor = New System.Windows.Forms.GroupBox
        Me.btColorSub = New System.Windows.Forms.Button
        Me.btnColorAdd = New System.Windows.Forms.Button
        Me.lblSize = New System.Windows.Forms.Label
        Me.lblOrderQty = New System.Windows.Forms.Label
        Me.grdAssort = New AxFPSpread.AxvaSpread
        Me.lblCompany = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.btnSizeSub = New System.Windows.Forms.Button
        Me.btnSizeAdd = New System.Windows.Forms.Button
        Me.TxtGarment = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtSeason = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtColors = New System.Windows.Forms.TextBox
        Me.txtSizes = New System.Windows.Forms.TextBox
        Me.GrpSize = New System.Windows.Forms.GroupBox
        Me.lblCaption = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblFab = New System.Windows.Forms.Label
        Me.lblTrim = New System.Windows.Forms.Label
        Me.lblWo = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.txtDest = New System.Windows.Forms.TextBox
        Me.lblCountry = New System.Windows.Forms.Label
        Me.lblDest = New System.Windows.Forms.Label
        Me.pnlView = New System.Windows.Forms.Panel
        Me.Dg = New System.Windows.Forms.DataGrid
        Me.btnView = New System.Windows.Forms.Button
        Me.CmbSizes = New System.Windows.Forms.ComboBox
        Me.Btn_AddSize = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Txtdeldt = New System.Windows.Forms.TextBox
        CType(Me.grdAssort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Tag = ""
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "Cancel"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Tag = ""
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Close"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Tag = ""
        Me.ToolBarButton9.Text = "Print"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(1000, 42)
        '
        'pnlTop
        '
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.TabIndex = 0
        Me.pnlTop.Location = New System.Drawing.Point(8, 46)
        Me.pnlTop.Size = New System.Drawing.Size(235, 22)
        '
        'txtArtNo
        '
        Me.txtArtNo.Name = "txtArtNo"
        Me.txtArtNo.TabIndex = 1
        Me.txtArtNo.Location = New System.Drawing.Point(253, 46)
        Me.txtArtNo.Size = New System.Drawing.Size(235, 22)
        '
        'txtStyle
        '
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.TabIndex = 2
        Me.txtStyle.Location = New System.Drawing.Point(498, 46)
        Me.txtStyle.Size = New System.Drawing.Size(235, 22)
        '
        'lblArtNo
        '
        Me.lblArtNo.Name = "lblArtNo"
        Me.lblArtNo.TabIndex = 3
        Me.lblArtNo.Location = New System.Drawing.Point(743, 49)
        Me.lblArtNo.Size = New System.Drawing.Size(98, 20)
        Me.lblArtNo.Text = "Art No"
        '
        'lblStyle
        '
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.TabIndex = 4
        Me.lblStyle.Location = New System.Drawing.Point(8, 77)
        Me.lblStyle.Size = New System.Drawing.Size(98, 20)
        Me.lblStyle.Text = "Style"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.TabIndex = 5
        Me.txtOrderNo.Location = New System.Drawing.Point(108, 74)
        Me.txtOrderNo.Size = New System.Drawing.Size(135, 22)
        '
        'txtIpoNo
        '
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.TabIndex = 6
        Me.txtIpoNo.Location = New System.Drawing.Point(253, 74)
        Me.txtIpoNo.Size = New System.Drawing.Size(235, 22)
        '
        'txtBuyer
        '
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.TabIndex = 7
        Me.txtBuyer.Location = New System.Drawing.Point(498, 74)
        Me.txtBuyer.Size = New System.Drawing.Size(235, 22)
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.TabIndex = 8
        Me.lblOrderNo.Location = New System.Drawing.Point(743, 77)
        Me.lblOrderNo.Size = New System.Drawing.Size(98, 20)
        Me.lblOrderNo.Text = "Order No"
        '
        'lblIpoNo
        '
        Me.lblIpoNo.Name = "lblIpoNo"
        Me.lblIpoNo.TabIndex = 9
        Me.lblIpoNo.Location = New System.Drawing.Point(8, 105)
        Me.lblIpoNo.Size = New System.Drawing.Size(98, 20)
        Me.lblIpoNo.Text = "Ipo No"
        '
        'lblBuyer
        '
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.TabIndex = 10
        Me.lblBuyer.Location = New System.Drawing.Point(253, 105)
        Me.lblBuyer.Size = New System.Drawing.Size(98, 20)
        Me.lblBuyer.Text = "Buyer"
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 11
        Me.Label4.Location = New System.Drawing.Point(498, 105)
        Me.Label4.Size = New System.Drawing.Size(98, 20)
        Me.Label4.Text = ""
        '
        'Shape1
        '
        Me.Shape1.Name = "Shape1"
        Me.Shape1.TabIndex = 12
        Me.Shape1.Location = New System.Drawing.Point(743, 105)
        Me.Shape1.Size = New System.Drawing.Size(98, 20)
        Me.Shape1.Text = "Shape1"
        '
        'txtEnterQty
        '
        Me.txtEnterQty.Name = "txtEnterQty"
        Me.txtEnterQty.TabIndex = 13
        Me.txtEnterQty.Location = New System.Drawing.Point(843, 102)
        Me.txtEnterQty.Size = New System.Drawing.Size(135, 22)
        '
        'lblEnter
        '
        Me.lblEnter.Name = "lblEnter"
        Me.lblEnter.TabIndex = 14
        Me.lblEnter.Location = New System.Drawing.Point(8, 133)
        Me.lblEnter.Size = New System.Drawing.Size(98, 20)
        Me.lblEnter.Text = "Enter"
        '
        'txtTotalQty
        '
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.TabIndex = 15
        Me.txtTotalQty.Location = New System.Drawing.Point(108, 130)
        Me.txtTotalQty.Size = New System.Drawing.Size(135, 22)
        '
        'optRatio
        '
        Me.optRatio.Name = "optRatio"
        Me.optRatio.TabIndex = 16
        Dim pnlRadio17 As New System.Windows.Forms.Panel
        pnlRadio17.Location = New System.Drawing.Point(253, 130)
        pnlRadio17.Size = New System.Drawing.Size(235, 24)
        Me.optRatio.Location = New System.Drawing.Point(0, 0)
        Me.optRatio.Size = New System.Drawing.Size(117, 22)
        Me.optRatio.Text = "Ratio"
        pnlRadio17.Controls.Add(Me.optRatio)
        Me.optSolid.Name = "optSolid"
        Me.optSolid.Location = New System.Drawing.Point(117, 0)
        Me.optSolid.Size = New System.Drawing.Size(117, 22)
        Me.optSolid.Text = "Solid"
        pnlRadio17.Controls.Add(Me.optSolid)
        Me.Controls.Add(pnlRadio17)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 17
        Me.Label1.Location = New System.Drawing.Point(498, 133)
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.Text = ""
        '
        'lblColor
        '
        Me.lblColor.Name = "lblColor"
        Me.lblColor.TabIndex = 18
        Me.lblColor.Location = New System.Drawing.Point(743, 133)
        Me.lblColor.Size = New System.Drawing.Size(98, 20)
        Me.lblColor.Text = "Color"
        '
        'grpColor
        '
        Me.grpColor.Name = "grpColor"
        Me.grpColor.TabIndex = 19
        Me.grpColor.Location = New System.Drawing.Point(8, 158)
        Me.grpColor.Size = New System.Drawing.Size(235, 22)
        Me.grpColor.Text = "Color"
        '
        'btColorSub
        '
        Me.btColorSub.Name = "btColorSub"
        Me.btColorSub.TabIndex = 20
        Me.btColorSub.Location = New System.Drawing.Point(253, 158)
        Me.btColorSub.Size = New System.Drawing.Size(235, 22)
        Me.btColorSub.Text = "Color Sub"
        '
        'btnColorAdd
        '
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.TabIndex = 21
        Me.btnColorAdd.Location = New System.Drawing.Point(498, 158)
        Me.btnColorAdd.Size = New System.Drawing.Size(235, 22)
        Me.btnColorAdd.Text = "Color Add"
        '
        'lblSize
        '
        Me.lblSize.Name = "lblSize"
        Me.lblSize.TabIndex = 22
        Me.lblSize.Location = New System.Drawing.Point(743, 161)
        Me.lblSize.Size = New System.Drawing.Size(98, 20)
        Me.lblSize.Text = "Size"
        '
        'lblOrderQty
        '
        Me.lblOrderQty.Name = "lblOrderQty"
        Me.lblOrderQty.TabIndex = 23
        Me.lblOrderQty.Location = New System.Drawing.Point(8, 189)
        Me.lblOrderQty.Size = New System.Drawing.Size(98, 20)
        Me.lblOrderQty.Text = "Order Qty"
        '
        'lblCompany
        '
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.TabIndex = 24
        Me.lblCompany.Location = New System.Drawing.Point(253, 189)
        Me.lblCompany.Size = New System.Drawing.Size(98, 20)
        Me.lblCompany.Text = "Company"
        '
        'txtCompany
        '
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.TabIndex = 25
        Me.txtCompany.Location = New System.Drawing.Point(353, 186)
        Me.txtCompany.Size = New System.Drawing.Size(135, 22)
        '
        'btnSizeSub
        '
        Me.btnSizeSub.Name = "btnSizeSub"
        Me.btnSizeSub.TabIndex = 26
        Me.btnSizeSub.Location = New System.Drawing.Point(498, 186)
        Me.btnSizeSub.Size = New System.Drawing.Size(235, 22)
        Me.btnSizeSub.Text = "Size Sub"
        '
        'btnSizeAdd
        '
        Me.btnSizeAdd.Name = "btnSizeAdd"
        Me.btnSizeAdd.TabIndex = 27
        Me.btnSizeAdd.Location = New System.Drawing.Point(743, 186)
        Me.btnSizeAdd.Size = New System.Drawing.Size(235, 22)
        Me.btnSizeAdd.Text = "Size Add"
        '
        'TxtGarment
        '
        Me.TxtGarment.Name = "TxtGarment"
        Me.TxtGarment.TabIndex = 28
        Me.TxtGarment.Location = New System.Drawing.Point(8, 214)
        Me.TxtGarment.Size = New System.Drawing.Size(235, 22)
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 29
        Me.Label2.Location = New System.Drawing.Point(253, 217)
        Me.Label2.Size = New System.Drawing.Size(98, 20)
        Me.Label2.Text = ""
        '
        'TxtSeason
        '
        Me.TxtSeason.Name = "TxtSeason"
        Me.TxtSeason.TabIndex = 30
        Me.TxtSeason.Location = New System.Drawing.Point(353, 214)
        Me.TxtSeason.Size = New System.Drawing.Size(135, 22)
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 31
        Me.Label3.Location = New System.Drawing.Point(498, 217)
        Me.Label3.Size = New System.Drawing.Size(98, 20)
        Me.Label3.Text = ""
        '
        'txtColors
        '
        Me.txtColors.Name = "txtColors"
        Me.txtColors.TabIndex = 32
        Me.txtColors.Location = New System.Drawing.Point(598, 214)
        Me.txtColors.Size = New System.Drawing.Size(135, 22)
        '
        'txtSizes
        '
        Me.txtSizes.Name = "txtSizes"
        Me.txtSizes.TabIndex = 33
        Me.txtSizes.Location = New System.Drawing.Point(743, 214)
        Me.txtSizes.Size = New System.Drawing.Size(235, 22)
        '
        'GrpSize
        '
        Me.GrpSize.Name = "GrpSize"
        Me.GrpSize.TabIndex = 34
        Me.GrpSize.Location = New System.Drawing.Point(8, 242)
        Me.GrpSize.Size = New System.Drawing.Size(235, 22)
        Me.GrpSize.Text = "Grp Size"
        '
        'lblCaption
        '
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.TabIndex = 35
        Me.lblCaption.Location = New System.Drawing.Point(253, 245)
        Me.lblCaption.Size = New System.Drawing.Size(98, 20)
        Me.lblCaption.Text = "Caption"
        '
        'Label8
        '
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 36
        Me.Label8.Location = New System.Drawing.Point(498, 245)
        Me.Label8.Size = New System.Drawing.Size(98, 20)
        Me.Label8.Text = ""
        '
        'lblFab
        '
        Me.lblFab.Name = "lblFab"
        Me.lblFab.TabIndex = 37
        Me.lblFab.Location = New System.Drawing.Point(743, 245)
        Me.lblFab.Size = New System.Drawing.Size(98, 20)
        Me.lblFab.Text = "Fab"
        '
        'lblTrim
        '
        Me.lblTrim.Name = "lblTrim"
        Me.lblTrim.TabIndex = 38
        Me.lblTrim.Location = New System.Drawing.Point(8, 273)
        Me.lblTrim.Size = New System.Drawing.Size(98, 20)
        Me.lblTrim.Text = "Trim"
        '
        'lblWo
        '
        Me.lblWo.Name = "lblWo"
        Me.lblWo.TabIndex = 39
        Me.lblWo.Location = New System.Drawing.Point(253, 273)
        Me.lblWo.Size = New System.Drawing.Size(98, 20)
        Me.lblWo.Text = "Wo"
        '
        'Panel2
        '
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 40
        Me.Panel2.Location = New System.Drawing.Point(498, 270)
        Me.Panel2.Size = New System.Drawing.Size(235, 22)
        '
        'Label11
        '
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 41
        Me.Label11.Location = New System.Drawing.Point(743, 273)
        Me.Label11.Size = New System.Drawing.Size(98, 20)
        Me.Label11.Text = ""
        '
        'txtCountry
        '
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.TabIndex = 42
        Me.txtCountry.Location = New System.Drawing.Point(843, 270)
        Me.txtCountry.Size = New System.Drawing.Size(135, 22)
        '
        'txtDest
        '
        Me.txtDest.Name = "txtDest"
        Me.txtDest.TabIndex = 43
        Me.txtDest.Location = New System.Drawing.Point(8, 298)
        Me.txtDest.Size = New System.Drawing.Size(235, 22)
        '
        'lblCountry
        '
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.TabIndex = 44
        Me.lblCountry.Location = New System.Drawing.Point(253, 301)
        Me.lblCountry.Size = New System.Drawing.Size(98, 20)
        Me.lblCountry.Text = "Country"
        '
        'lblDest
        '
        Me.lblDest.Name = "lblDest"
        Me.lblDest.TabIndex = 45
        Me.lblDest.Location = New System.Drawing.Point(498, 301)
        Me.lblDest.Size = New System.Drawing.Size(98, 20)
        Me.lblDest.Text = "Dest"
        '
        'pnlView
        '
        Me.pnlView.Name = "pnlView"
        Me.pnlView.TabIndex = 46
        Me.pnlView.Location = New System.Drawing.Point(743, 298)
        Me.pnlView.Size = New System.Drawing.Size(235, 22)
        '
        'btnView
        '
        Me.btnView.Name = "btnView"
        Me.btnView.TabIndex = 47
        Me.btnView.Location = New System.Drawing.Point(8, 326)
        Me.btnView.Size = New System.Drawing.Size(235, 22)
        Me.btnView.Text = "View"
        '
        'CmbSizes
        '
        Me.CmbSizes.Name = "CmbSizes"
        Me.CmbSizes.TabIndex = 48
        Me.CmbSizes.Location = New System.Drawing.Point(253, 326)
        Me.CmbSizes.Size = New System.Drawing.Size(235, 22)
        '
        'Btn_AddSize
        '
        Me.Btn_AddSize.Name = "Btn_AddSize"
        Me.Btn_AddSize.TabIndex = 49
        Me.Btn_AddSize.Location = New System.Drawing.Point(498, 326)
        Me.Btn_AddSize.Size = New System.Drawing.Size(235, 22)
        Me.Btn_AddSize.Text = "Add Size"
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 50
        Me.Label5.Location = New System.Drawing.Point(743, 329)
        Me.Label5.Size = New System.Drawing.Size(98, 20)
        Me.Label5.Text = ""
        '
        'Txtdeldt
        '
        Me.Txtdeldt.Name = "Txtdeldt"
        Me.Txtdeldt.TabIndex = 51
        Me.Txtdeldt.Location = New System.Drawing.Point(843, 326)
        Me.Txtdeldt.Size = New System.Drawing.Size(135, 22)
        '
        'grdAssort
        '
        Me.grdAssort.Name = "grdAssort"
        Me.grdAssort.TabIndex = 52
        Me.grdAssort.Location = New System.Drawing.Point(8, 386)
        Me.grdAssort.Size = New System.Drawing.Size(980, 260)
        '
        'Dg
        '
        Me.Dg.Name = "Dg"
        Me.Dg.TabIndex = 53
        Me.Dg.Location = New System.Drawing.Point(8, 654)
        Me.Dg.Size = New System.Drawing.Size(980, 260)
        '
        'frmAssortmentCry
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.Dg)
        Me.Controls.Add(Me.grdAssort)
        Me.Controls.Add(Me.Txtdeldt)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Btn_AddSize)
        Me.Controls.Add(Me.CmbSizes)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.pnlView)
        Me.Controls.Add(Me.lblDest)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.txtDest)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblWo)
        Me.Controls.Add(Me.lblTrim)
        Me.Controls.Add(Me.lblFab)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.GrpSize)
        Me.Controls.Add(Me.txtSizes)
        Me.Controls.Add(Me.txtColors)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtSeason)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtGarment)
        Me.Controls.Add(Me.btnSizeAdd)
        Me.Controls.Add(Me.btnSizeSub)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblOrderQty)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.btnColorAdd)
        Me.Controls.Add(Me.btColorSub)
        Me.Controls.Add(Me.grpColor)
        Me.Controls.Add(Me.lblColor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTotalQty)
        Me.Controls.Add(Me.lblEnter)
        Me.Controls.Add(Me.txtEnterQty)
        Me.Controls.Add(Me.Shape1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblBuyer)
        Me.Controls.Add(Me.lblIpoNo)
        Me.Controls.Add(Me.lblOrderNo)
        Me.Controls.Add(Me.txtBuyer)
        Me.Controls.Add(Me.txtIpoNo)
        Me.Controls.Add(Me.txtOrderNo)
        Me.Controls.Add(Me.lblStyle)
        Me.Controls.Add(Me.lblArtNo)
        Me.Controls.Add(Me.txtStyle)
        Me.Controls.Add(Me.txtArtNo)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "frmAssortmentCry"
        Me.Text = "Assortment Details"
        CType(Me.grdAssort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
