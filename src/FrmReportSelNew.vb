' Declares part of a Windows Forms form class: fixed column positions, a few form-level string and
' integer fields, and the panels, text boxes, link labels, date pickers, check boxes and buttons
' that make up the form. Option Strict Off allows late-bound calls and implicit narrowing
' conversions throughout the file, which matters for loosely typed ADODB values, while Option
' Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports ADODB
Imports EARS.CommonFunctions
Imports System.Drawing.Printing
Partial Public Class FrmReportSelNew
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Form-level fields that keep their values between event handlers; until assigned, the string
	''' starts as Nothing and the integer as 0.
	''' </summary>
	Dim StrReason As String
    Dim indexNo As Integer
    ''' <summary>
    ''' Column positions numbered consecutively from 1 to 9. Any code that addresses cells through
    ''' these constants relies on the columns staying in this order, so adding or moving a column
    ''' means renumbering every later constant.
    ''' </summary>
    Const COLSel As Integer = 1
    Const COLBUYER As Integer = 2
    Const COLIPONO As Integer = 3
    Const COLSTYLE As Integer = 4
    Const COLORDERNO As Integer = 5
    Const COLORDERDATE As Integer = 6
    Const COLORDERQTY As Integer = 7
    Const COLSHIPDATE As Integer = 8
    Const COLGARMENT As Integer = 9

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses. Assigning
    ''' a different control to one of these fields moves those handlers to the new object, and
    ''' setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents PanelColorTrasfer As System.Windows.Forms.Panel
    Friend WithEvents TextBoxBuyerNew As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabelBuyerNew As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBoxComanyNew As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabelCompanyNew As System.Windows.Forms.LinkLabel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBoxStyleNew As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBoxOrdernoNew As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxArtnoNew As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxIponoNew As System.Windows.Forms.TextBox
    Friend WithEvents LabelIponoNew As System.Windows.Forms.Label
    Friend WithEvents TextBoxColorNew As System.Windows.Forms.TextBox
    Friend WithEvents LabelNewColor As System.Windows.Forms.Label
    Friend WithEvents LabelOLdColor As System.Windows.Forms.Label
    Friend WithEvents TextBoxColorOld As System.Windows.Forms.TextBox
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
	Friend WithEvents LabelCaption As System.Windows.Forms.Label
	Friend WithEvents ChkIpoWise As System.Windows.Forms.CheckBox
	Friend WithEvents TextBoxIpoNo As System.Windows.Forms.TextBox
	Friend WithEvents LabelIPono As System.Windows.Forms.Label
    Friend WithEvents LabelSeason As System.Windows.Forms.Label
	Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
	Friend WithEvents Lblfromdate As System.Windows.Forms.Label
	Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
	Friend WithEvents Lbltodate As System.Windows.Forms.Label
	Friend WithEvents CheckBoxSelAll As System.Windows.Forms.CheckBox
	Friend WithEvents lblTotalQty As System.Windows.Forms.Label
	Friend WithEvents LabelTotalRecords As System.Windows.Forms.Label
	Dim strsd As String
	Dim strdt As String

    ''' <summary>
    ''' Several names here echo earlier fields with different casing, such as TxtIpono beside
    ''' TextBoxIpoNo. Visual Basic identifiers are case-insensitive, so any new field must differ by
    ''' more than letter case.
    ''' </summary>
    Friend WithEvents liLblCompany As System.Windows.Forms.LinkLabel
    Friend WithEvents liolblBuyerName As System.Windows.Forms.LinkLabel
    Friend WithEvents lilblIpoNo As System.Windows.Forms.LinkLabel
    Friend WithEvents lilblGarment As System.Windows.Forms.LinkLabel
    Friend WithEvents lilblSeason As System.Windows.Forms.LinkLabel
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyerName As System.Windows.Forms.TextBox
    Friend WithEvents TxtGarment As System.Windows.Forms.TextBox
    Friend WithEvents TxtSeason As System.Windows.Forms.TextBox
    Friend WithEvents TxtIpono As System.Windows.Forms.TextBox
    Friend WithEvents TxtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtStyle As System.Windows.Forms.TextBox
    Friend WithEvents TxtArtNo As System.Windows.Forms.TextBox
    Friend WithEvents PanelDtl As System.Windows.Forms.Panel
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents lblArtNo As System.Windows.Forms.Label
    Friend WithEvents PanelHead As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CmdUndoOrdClosing As System.Windows.Forms.Button
    ''' <summary>
    ''' Stays Nothing until initialization code assigns a container to it. It is declared as
    ''' IContainer so that any component type can be collected there.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
End Class
