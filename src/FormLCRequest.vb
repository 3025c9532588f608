' Declares a Windows Forms form with three string fields, the controls listed as WithEvents
' members, and integer column-index constants, with Dispose releasing the component container
' before the base form.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FormLCRequest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The three string fields start as empty strings, not Nothing, so they can be compared or
    ''' concatenated without a null check.
    ''' </summary>
    Dim OpType As String = ""
    Dim strRequestNo As String = ""
    Dim strFactoryName As String = ""

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not during finalization.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods use Handles clauses on these controls.
    ''' </summary>
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RichTextBoxSubject As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTotalBuyerAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBuyer As System.Windows.Forms.TextBox
    Friend WithEvents LabelBuyer As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFactoryAmountTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTotalOrderQuantity As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LabelCaption As System.Windows.Forms.Label

#End Region

#Region "Col Constants"
    ''' <summary>
    ''' The column indexes start at 1, and the factory amount column jumps from 9 to 16.
    ''' </summary>
    Const COLSEl As Integer = 1
    Const COLBUYER As Integer = 2
    Const COLIPONO As Integer = 3
    Const COLSTYLE As Integer = 4
    Const ColPONO As Integer = 5
    Const COLMODELNO As Integer = 6
    Const COLATRICLE As Integer = 7
    Const COLGOODSDESC As Integer = 8
    Const COLDESTPORT As Integer = 9
    Const COLFactoryAMOUNT As Integer = 16

#End Region

End Class
