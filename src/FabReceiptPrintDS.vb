Partial Class FabReceiptPrintDS
    Partial Class FabricReceiptPrintDataTable

    End Class

End Class
