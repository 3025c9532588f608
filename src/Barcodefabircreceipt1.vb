Partial Class Barcodefabircreceipt
    Partial Class BarcodeDataTable

    End Class

End Class
