' Declares the state and control references of a Windows Forms window, with a constructor that
' builds its controls and a Dispose override that releases them. The WithEvents control fields are
' filled only once the constructor has run InitializeComponent. The other fields are strings, a
' Long, an image, a DataSet and a Boolean, each starting at its default or initial value.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports BMS.Business
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core


Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' FromArgb with three arguments gives full alpha, so this is an opaque pale yellow-green (R
    ''' 247, G 254, B 214).
    ''' </summary>
    Dim intHlpColor As System.Drawing.Color = System.Drawing.Color.FromArgb(247, 254, 214)
    Public Sty_Art As String
    ''' <summary>
    ''' In VB, one As clause after a comma list types every name, so lngGarmentId is a String
    ''' despite its prefix.
    ''' </summary>
    Dim StrStyle, StrArtNo, StrGarment, lngGarmentId, StrShipdt, StrOrderNo As String
    Dim lngIpono As Long
    ''' <summary>
    ''' Holds a starting folder, defaulting to the C drive root.
    ''' </summary>
    Dim InitialDir As String = "C:\"
    Private TempImg As System.Drawing.Image
    ''' <summary>
    ''' Created at field initialization, so it is never Nothing and starts with no tables.
    ''' </summary>
    Private Format3Ds As System.Data.DataSet = New System.Data.DataSet
    ''' <summary>
    ''' A Boolean field starts as False until assigned.
    ''' </summary>
    Private AlrShown As Boolean

#Region "FORM_STUFFS"

    Friend WithEvents ChkOrderWise As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed objects are released only on an explicit Dispose (True), not during finalization
        ' (False).
        If disposing Then
            ' The container is Nothing when the designer placed no components in it, so the check
            ' avoids a null call.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed on every call, whichever branch ran above.
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

#End Region
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lilblCompany As System.Windows.Forms.LinkLabel
    Friend WithEvents lilblBuyer As System.Windows.Forms.LinkLabel
    Friend WithEvents lilblIpono As System.Windows.Forms.LinkLabel
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalQty As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents CmdDos As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdWindows As System.Windows.Forms.Button
    Friend WithEvents PnlDetails As System.Windows.Forms.Panel
    Friend WithEvents ChkStyleWise As System.Windows.Forms.CheckBox
    Friend WithEvents RadBuyerOrder As System.Windows.Forms.RadioButton
    Friend WithEvents RadColorWise As System.Windows.Forms.RadioButton
    Friend WithEvents RadColorAndSizeWise As System.Windows.Forms.RadioButton
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents ChkCtryWise As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAmend As System.Windows.Forms.CheckBox
    Friend WithEvents GrpAssort As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbFormat As System.Windows.Forms.ComboBox
    Friend WithEvents chkPckInst As System.Windows.Forms.CheckBox
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents llblOptions As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlSize As System.Windows.Forms.Panel
End Class
