Public Class frmChangeCompany

    ''' <summary>
    ''' Without InitializeComponent, the window keeps its default size and has no title.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
