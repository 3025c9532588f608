Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class frmTrimGenPurchase
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' OpType, MaxCount, blnSelectall, Finyear and StrReason are declared with Dim at class level,
    ''' so they are Private to this form and shared by all of its instance methods. Each starts at
    ''' its default value: Nothing for the Strings, 0 for the numbers and False for the Boolean,
    ''' until code assigns it.
    ''' </summary>
    Dim OpType As String
    Dim MaxCount As Integer
    Dim blnSelectall As Boolean
    ''' <summary>
    ''' Finyear is a Long, a 64-bit integer in Visual Basic .NET, while MaxCount is a 32-bit
    ''' Integer. Copying Finyear into MaxCount or any Integer narrows it and throws an
    ''' OverflowException if the value exceeds 2,147,483,647.
    ''' </summary>
    Dim Finyear As Long
    Dim StrReason As String
    ''' <summary>
    ''' Column numbers of grdDetails, running 1 to 15 with no gaps. Spread numbers data columns from
    ''' 1, with column 0 used as the row header. To insert a column, shift every later constant up
    ''' by one, and make sure the grid's column count reaches the highest constant.
    ''' </summary>
    Const ColSel = 1
    ''' <summary>
    ''' None of these Const declarations has an As clause, so each takes its type, Integer, from its
    ''' literal. The values are fixed at compile time and cannot be changed at run time.
    ''' </summary>
    Const COLSTYLENO = 2
    Const COLTRIMDESC = 3
    Const COLITEMCODE = 4
    Const COLSTYLISH = 5
    Const COLREF1 = 6
    Const COLREF2 = 7
    Const ColStock = 8
    Const ColPoQty = 9

    ''' <summary>
    ''' ColRemarks, at 15, is the largest column constant declared. A grid with only 14 data columns
    ''' therefore has no cell for the remarks column, so setting a cell in it reaches past the last
    ''' column.
    ''' </summary>
    Const ColREQQDT = 14
    Const ColRemarks = 15

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses can bind their events.
    ''' Removing WithEvents from a control stops every handler that names it with Handles from
    ''' compiling.
    ''' </summary>
    Friend WithEvents TabTrimPur As System.Windows.Forms.TabPage
    ''' <summary>
    ''' ActiveX Spread grid holding the style-wise trim lines. Its cells are addressed through the
    ''' column constants above rather than by literal numbers.
    ''' </summary>
    Friend WithEvents grdDetails As AxFPSpread.AxvaSpread
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnColorAdd As System.Windows.Forms.Button
    ''' <summary>
    ''' txtTotAmt and txtnetAmt expose their contents only as String through Text, so any arithmetic
    ''' needs an explicit numeric conversion. A blank or non-numeric entry makes a conversion such
    ''' as CDbl throw an InvalidCastException.
    ''' </summary>
    Friend WithEvents txtTotAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtnetAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPoNo As System.Windows.Forms.TextBox
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents pnlorderby As System.Windows.Forms.Panel
    ''' <summary>
    ''' Only one radio button can be checked inside each panel. That is how pnlorderby, Panel6 and
    ''' Panel1 each give a single ordering, billing or delivery party.
    ''' </summary>
    Friend WithEvents RBSelf As System.Windows.Forms.RadioButton
    Friend WithEvents RBFactory As System.Windows.Forms.RadioButton
    Friend WithEvents RBBuyer As System.Windows.Forms.RadioButton
    Friend WithEvents RBSupplier As System.Windows.Forms.RadioButton
    Friend WithEvents pnltype As System.Windows.Forms.Panel
    Friend WithEvents RBGeneral As System.Windows.Forms.RadioButton
    Friend WithEvents RBSample As System.Windows.Forms.RadioButton
    Friend WithEvents txtSampNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSampNo As System.Windows.Forms.Label
    ''' <summary>
    ''' txtPoDT and txtDelDt are DateTimePickers despite their txt prefix. Their Value is a DateTime
    ''' structure that can never be Nothing, so code reading them always receives a concrete date
    ''' and time.
    ''' </summary>
    Friend WithEvents txtPoDT As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCurr As System.Windows.Forms.TextBox
    ''' <summary>
    ''' cboSource, CBAdjustment and cboPayment are ComboBoxes whose SelectedIndex is -1 while
    ''' nothing is selected. Indexing Items with that value throws, so the selection must be checked
    ''' first.
    ''' </summary>
    Friend WithEvents cboSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblpono As System.Windows.Forms.Label
    Friend WithEvents lblvendor As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents txtadjustment As System.Windows.Forms.TextBox
    Friend WithEvents CBAdjustment As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lbldynamicbilling As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents RBBillBuyer As System.Windows.Forms.RadioButton
    Friend WithEvents RBBillOthrs As System.Windows.Forms.RadioButton
    Friend WithEvents RBBillSelf As System.Windows.Forms.RadioButton
    Friend WithEvents RBBillFactory As System.Windows.Forms.RadioButton
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtbillunit As System.Windows.Forms.TextBox
    Friend WithEvents lbldynamicdelivery As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RBDelOthers As System.Windows.Forms.RadioButton
    Friend WithEvents RBDelSelf As System.Windows.Forms.RadioButton
    Friend WithEvents RBDelFactory As System.Windows.Forms.RadioButton
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtcreditterms As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboPayment As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtremarks As System.Windows.Forms.TextBox
    Friend WithEvents txtspecialins As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtDelDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' LngDefCol is declared as a 32-bit Integer despite its Lng prefix, so it cannot hold a Long
    ''' such as Finyear without narrowing.
    ''' </summary>
    Dim LngDefCol As Integer

    ''' <summary>
    ''' components is the container the Windows Forms designer pattern uses to collect components
    ''' for disposal. It stays Nothing until something assigns it, so a Dispose override must test
    ''' it before calling components.Dispose.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' tbrGeneral is the classic ToolBar, whose ButtonClick event passes the clicked ToolBarButton
    ''' in e.Button. A handler tells ToolBarButton1 through ToolBarButton10 apart by that reference
    ''' or by its position in Buttons, and reordering the collection changes any position-based
    ''' mapping.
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' lblCompany is a LinkLabel rather than a plain Label, so it can raise LinkClicked when its
    ''' link area is clicked.
    ''' </summary>
    Friend WithEvents lblCompany As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' XmlDs is a DataSet field that starts as Nothing. Any method that reads XmlDs.Tables before a
    ''' DataSet has been created and assigned gets a NullReferenceException.
    ''' </summary>
    Dim XmlDs As DataSet
End Class
