''' <summary>
''' The typed DataSet that ImageDsTableAdapters.ImageMstTableAdapter fills and saves: one table,
''' ImageMst, holding the sample picture (SamplePict) of tblSamplehdr.
''' </summary>
Partial Public Class ImageDs
    Inherits DataSet

    Public Sub New()
        Me.DataSetName = "ImageDs"
        Me.Tables.Add(New ImageMstDataTable())
    End Sub

    Public Class ImageMstDataTable
        Inherits DataTable

        Public Sub New()
            Me.TableName = "ImageMst"
            Me.Columns.Add("SamplePict", GetType(Byte()))
        End Sub
    End Class
End Class
