' Declares the designer-generated half of a Windows Forms form. It holds the form's labels, text
' box, picture boxes, combo box, button and check boxes, plus integer constants that name column
' positions. The constructor builds the controls through InitializeComponent. Dispose releases the
' designer's component container before the base form disposes itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AlterFabricStockReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it creates and assigns that control.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form still disposes even if releasing the
        ' component container throws.
        Try
            ' components is Nothing when the designer registered no components. Owned resources
            ' are released only when disposing is True, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtDWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblDWidth As System.Windows.Forms.Label
    Friend WithEvents pnlImage As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CmbFabricType As System.Windows.Forms.ComboBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkGRNNo_Date As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRackNo As System.Windows.Forms.CheckBox
    Friend WithEvents ChkUnit As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPreparedBy As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFabricType As System.Windows.Forms.CheckBox
    Friend WithEvents ChkHOD As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSeason As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIPO_Style As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSampleType As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDivision As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBuyer As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

    ''' <summary>
    ''' These indexes run from 1 through 25 with no gaps or repeats, so inserting a column means
    ''' renumbering every constant after it.
    ''' </summary>
    Public Const ColChallanRef As Integer = 1
    Public Const ColChallanDate As Integer = 2
    Public Const ColGRNNo As Integer = 3
    Public Const ColGRNDate As Integer = 4
    Public Const colSupplier As Integer = 5
    Public Const colBuyerGrp As Integer = 6
    Public Const colBuyer As Integer = 7
    Public Const colDivision As Integer = 8
    Public Const ColSampleType As Integer = 9
    Public Const ColIPO As Integer = 10
    Public Const colSeason As Integer = 11
    Public Const ColHOD As Integer = 12
    Public Const colFabricType As Integer = 13
    Public Const colFabricQuality As Integer = 14
    Public Const colfabComp As Integer = 15
    Public Const colGSM As Integer = 16
    Public Const colWidth As Integer = 17
    Public Const colcolor As Integer = 18
    Public Const colPreparedBy As Integer = 19
    Public Const colUnit As Integer = 20
    Public Const ColRackNo As Integer = 21
    Public Const colReceivedQty As Integer = 22
    Public Const ColIssuedQty As Integer = 23
    Public Const colAvailable As Integer = 24
    Public Const colImage As Integer = 25

    ''' <summary>
    ''' This second set reuses the values 1 through 5 for a separate layout, so 3 means ColGRNNo
    ''' above but colDIssueTo here; mixing the sets selects the wrong column.
    ''' </summary>
    Public Const ColDGRNno As Integer = 1
    Public Const ColDIssueDate As Integer = 2
    Public Const colDIssueTo As Integer = 3
    Public Const ColDIssueStyle As Integer = 4
    Public Const ColDIssueQty As Integer = 5

    ''' <summary>
    ''' As a form-level field, the image stays referenced for the form instance's lifetime, not just
    ''' for one method call.
    ''' </summary>
    Dim TempImg As System.Drawing.Image

End Class
