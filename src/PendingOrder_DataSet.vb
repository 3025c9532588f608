Partial Class PendingOrder_DataSet
    Partial Class USP_PendingOrderReportDataTable

    End Class

End Class
