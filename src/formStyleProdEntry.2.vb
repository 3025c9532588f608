Imports System.Data.SqlClient
Imports ADODB

Partial Public Class formStyleProdEntry
    Inherits System.Windows.Forms.Form


End Class
