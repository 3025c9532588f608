' Declares an image list field on the partial form class.
Imports System.Data.SqlClient

Partial Public Class frmFabSpec
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' WithEvents lets methods using Handles clauses receive this list's events.
    ''' </summary>
    Public WithEvents ImageList3 As System.Windows.Forms.ImageList
#End Region

End Class
