' Hooks the style table's ColumnChanging event, which fires before each proposed value is stored,
' and singles out changes to the Factory column.
Partial Class BookedOrderReport_Dataset
    Partial Class USP_BookedOrderStyleDataTable
        Private Sub USP_BookedOrderStyleDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares column names rather than DataColumn objects.
            If (e.Column.ColumnName = Me.FactoryColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
