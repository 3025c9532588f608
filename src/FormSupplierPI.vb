' Declares the controls and form-level state for a Windows Forms window. The controls are filter
' inputs for buyer, article number and order number, a checkbox beside a from/to pair of ship-date
' pickers, load and insert buttons, and boxes for a total PO quantity, a total rate, a currency
' choice with a conversion rate and apply button, and a bill amount. Two sets of integer constants
' give column positions for a summary grid and a detail grid.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormSupplierPI
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent creates the WithEvents controls, so no other code in the form can touch
    ''' them until it has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes base disposal run even if releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose, when disposing is True, and
            ' only if the container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelStyle As System.Windows.Forms.Label
    Friend WithEvents TextBoxBuyer As System.Windows.Forms.TextBox
    Friend WithEvents LabelBuyer As System.Windows.Forms.Label
    Friend WithEvents TextBoxARTNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelArtNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelOrderNo As System.Windows.Forms.Label
    Friend WithEvents CheckBoxshipdate As System.Windows.Forms.CheckBox
    Friend WithEvents DtpShipDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelToDate As System.Windows.Forms.Label
    Friend WithEvents DtpShipDateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelShipDate As System.Windows.Forms.Label
    Friend WithEvents ButtonLoad As System.Windows.Forms.Button
    Friend WithEvents ButtonInsert As System.Windows.Forms.Button
    Friend WithEvents TxtTotalPOQty As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTotalRate As System.Windows.Forms.TextBox
    Friend WithEvents LabelRate As System.Windows.Forms.Label
    Friend WithEvents TextBoxConvertRate As System.Windows.Forms.TextBox
    Friend WithEvents LblConvertRate As System.Windows.Forms.Label
    Friend WithEvents CmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonApplyRate As System.Windows.Forms.Button
    Friend WithEvents TextBoxBillAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelBillAmount As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
#End Region

    Private OpType As String
    Private StringCond As String
    ''' <summary>
    ''' The DataSet exists from construction and is Public, so code outside the form can read or
    ''' fill it.
    ''' </summary>
    Public DataAttach As New DataSet


#Region "   Const   "


    ''' <summary>
    ''' Summary-grid column positions run from 1 to 9 with COLSEl first.
    ''' </summary>
    Const COLSEl As Integer = 1
    Const COLIPONO As Integer = 2
    Const COLBUYER As Integer = 3
    Const COLSTYLE As Integer = 4
    Const COLARTNO As Integer = 5
    Const COLORDERNO As Integer = 6
    Const COLORDERQTY As Integer = 7
    Const COLORDERDATE As Integer = 8
    Const COLSHIPDATE As Integer = 9


    ''' <summary>
    ''' Detail-grid positions reuse the values 1 to 9, so a constant from one set must not index the
    ''' other grid.
    ''' </summary>
    Const COLPRODUCT As Integer = 1
    Const COLDTLIPONO As Integer = 2
    Const COLDTLSTYLE As Integer = 3
    Const COLDTLORDERNO As Integer = 4
    Const COLDTLORDERDATE As Integer = 5
    Const COLDTLORDERQTY As Integer = 6
    Const COLDTLPOQTY As Integer = 7
    Const COLRATE As Integer = 8
    Const COLTOTALAMOUNT As Integer = 9

#End Region

End Class
