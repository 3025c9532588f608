' Calls InitializeComponent when the form is built, and on disposal releases the components
' container before the base Form's own cleanup.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Windows.Forms.DateTimePicker
Imports System.Windows.Forms.LinkLabel
Imports System.Windows.Forms.Label
Imports System.Windows.Forms.Control
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Color
Imports System.Drawing.SystemColors
Imports System.Drawing.KnownColor
Imports System.Collections.CollectionBase
Imports CallavelControls
Imports Microsoft.Office.Interop

Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

    Dim InitialDir As String = "C:\"
    ''' <summary>
    ''' The field initializer creates this list before the constructor body calls
    ''' InitializeComponent.
    ''' </summary>
    Dim ImgLstt As New System.Windows.Forms.ImageList()
    Dim AppUser_Id As Integer = 0
    Dim OpType As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, not on the finalizer path.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base Form always does its own cleanup.
        MyBase.Dispose(disposing)
    End Sub

End Class
