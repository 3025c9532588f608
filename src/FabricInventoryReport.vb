' Designer half of a Windows Forms report form. The constructor builds the base form and then runs
' InitializeComponent, and Dispose releases the components container before the base form. The
' fields hold the form's controls: a fabric-type combo box, a print button, width text box,
' picture boxes and a group of checkboxes. Integer constants give fixed column positions for two
' separate column layouts.
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FabricInventoryReport
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Control fields stay Nothing until InitializeComponent runs, so code placed before that call
	''' cannot use them.
	''' </summary>
	Public Sub New()
		MyBase.New()
        'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Finally makes the base Dispose run even if disposing the container throws.
		Try
			If Disposing Then
				' The container can be Nothing, so it is checked before Dispose is called.
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents txtDWidth As System.Windows.Forms.TextBox
	Friend WithEvents lblDWidth As System.Windows.Forms.Label
    Friend WithEvents pnlImage As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CmbFabricType As System.Windows.Forms.ComboBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each checkbox name matches one of the column constants below, such as GRN number and date,
    ''' rack, unit or buyer.
    ''' </summary>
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
#End Region

#Region "Spread Columns"
    ''' <summary>
    ''' Main layout columns run 1 through 25 with no gaps, so inserting a column means renumbering
    ''' every later constant.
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
    ''' The ColD constants start again at 1, so they form a separate layout and must not be mixed
    ''' with the main column numbers.
    ''' </summary>
    Public Const ColDGRNno As Integer = 1
    Public Const ColDIssueDate As Integer = 2
    Public Const colDIssueTo As Integer = 3
    Public Const ColDIssueStyle As Integer = 4
    Public Const ColDIssueQty As Integer = 5
#End Region
    ''' <summary>
    ''' As a form-level field, an image stored here lasts across method calls until it is replaced.
    ''' </summary>
    Dim TempImg As System.Drawing.Image
End Class
