' Server stand-in operations of the report selection screens (FrmReportSel, FrmReportSelNew) and
' the report module (ModReport): the order and colour transfers, and the data of the reports they
' print.
Partial Public Class Operations

    ''' <summary>
    ''' Order Transfer: moves an IPO (its header and its order lines) to another company and buyer;
    ''' "" when done, "Error: ..." when the update fails.
    ''' </summary>
    Public Shared Function OrderTranfer(ByVal c As SoapCall) As Object
        Dim parameters As New Dictionary(Of String, Object)
        parameters("@CompanyId") = Val(c.Text("lngCompanyId"))
        parameters("@BuyerId") = Val(c.Text("lngBuyerId"))
        parameters("@Ipono") = Val(c.Text("lngIpono"))
        Return Statement(Function() Db.Run("update tblOrderHdr set CompanyId = @CompanyId, BuyerId = @BuyerId where IPONO = @Ipono;" &
                                           "update tblOrderDtl set CompanyId = @CompanyId, BuyerId = @BuyerId where IPONO = @Ipono", parameters))
    End Function

    ''' <summary>
    ''' Colour Transfer: renames a colour of an order line in its assortment; "" when done.
    ''' </summary>
    Public Shared Function ColorTranfer(ByVal c As SoapCall) As Object
        Dim parameters As New Dictionary(Of String, Object)
        parameters("@OrderId") = Val(c.Text("orderid"))
        parameters("@OldColor") = c.Text("oldcol")
        parameters("@NewColor") = c.Text("newcol")
        Return Statement(Function() Db.Run("update tblAssortHdr set Color = @NewColor where OrderId = @OrderId and Color = @OldColor;" &
                                           "update tblAssortDtl set Color = @NewColor where OrderId = @OrderId and Color = @OldColor", parameters))
    End Function

End Class
