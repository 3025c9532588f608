Partial Class ShippedOrder_DataSet
    Partial Class USP_ShippedOrderReportDataTable

    End Class

End Class
