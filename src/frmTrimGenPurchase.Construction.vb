#Region "   Imports     "
Imports System.Data.SqlClient

#End Region

Partial Public Class frmTrimGenPurchase
    Inherits System.Windows.Forms.Form

#Region "   Component Designer generated code"

    Public Sub New()
        MyBase.New()

        ' XmlDs is created before InitializeComponent, so a WithEvents handler fired while the
        ' designer sets control properties finds it already allocated rather than Nothing.
        XmlDs = New System.Data.DataSet()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; on the finalizer path they
        ' may already be collected and must not be touched.
        If disposing Then
            ' components stays Nothing when the designer placed no container-owned components on
            ' the form.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths so the window handle and child controls are always
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Unlike the other controls this list is Public, so code outside the form can reach it.
    ''' </summary>
    Public WithEvents imgIcon As System.Windows.Forms.ImageList
#End Region
End Class
