Imports System.data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class FrmFabricSpec1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A field initializer, so each form instance gets its own clsGblSearch before the constructor
    ''' body runs.
    ''' </summary>
    Dim clsObj As New clsGblSearch
    Dim BlnMstAuto As Boolean = False

    ''' <summary>
    ''' These Public WithEvents fields can be read from outside the assembly, so renaming them or
    ''' narrowing them to Friend can break callers.
    ''' </summary>
    Public WithEvents txtSampleNo As System.Windows.Forms.TextBox
    Public WithEvents txtCostNo As System.Windows.Forms.TextBox
    Public Sub New()
        ' The base Form is built before InitializeComponent creates and adds the controls that
        ' depend on it.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True; a Dispose(False) call must not
        ' touch other managed objects, as they may already be finalized.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
        ' Runs after the base Dispose and outside the disposing check, so SelectType is cleared on
        ' every Dispose call, including Dispose(False).
        SelectType = ""
    End Sub

    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
