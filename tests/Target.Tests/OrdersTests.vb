Imports Xunit

' The merchandising and order screens (issue 11) against the server stand-in.
<Collection("WovenService")>
Public Class OrdersTests
    Private ReadOnly Server As WovenServiceFixture

    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
    End Sub

    Private Shared Function Table(ByVal name As String, ByVal ParamArray columnsAndValues() As Object) As DataTable
        Dim t As New DataTable(name)
        Dim r = t.NewRow
        For i = 0 To columnsAndValues.Length - 1 Step 2
            t.Columns.Add(CStr(columnsAndValues(i)))
        Next
        r = t.NewRow
        For i = 0 To columnsAndValues.Length - 1 Step 2
            r(CStr(columnsAndValues(i))) = columnsAndValues(i + 1)
        Next
        t.Rows.Add(r)
        Return t
    End Function

    Private Shared Function Doc(ByVal ds As DataSet) As Xml.XmlDocument
        Dim x As New Xml.XmlDocument
        x.LoadXml(ds.GetXml)
        Return x
    End Function

    ' The buyer order as frmBuyerOrder.Save sends it, read back as frmBuyerOrder.Retrieve reads it.
    <Fact>
    Public Sub ABuyerOrderSavedIsReadBackAndDeleted()
        Dim ds As New DataSet
        ds.Tables.Add(Table("tblBuyerHdr", "CompanyId", 1, "BuyerId", 0, "IPONO", 0, "IPODt", "20261201", "PckDt", "20261220", "UserId", 1, "TotalQty", 500, "OrderType", "B", "StyleNo", "ST-1", "OpType", "New"))
        ds.Tables.Add(Table("tblBuyerDtl", "OrderId", 0, "CompanyId", 1, "ORderNo", "ORD-T1", "Qty", 500, "Rate", 2.5, "OrderDt", "20261201", "ShipDt", "20270115", "FacDelDt", "19000101", "OrderSLNo", 1))
        ds.Tables.Add(Table("tblInstDtl", "IPONO", 0, "Inst", "Fold flat", "Instype", "P", "SlNO", 1))
        Dim countries As New DataSet("CountryOrder")
        countries.Tables.Add(Table("tblOrderCountryDtl", "IPONO", 0, "CountryID", 0, "nQty", 500, "OrderSLNO", 1, "ConSLNo", 1))
        Dim ipo = Server.Service().tBuyerOrderSaveV2(Doc(ds), Doc(countries))
        Assert.True(Val(ipo) > 0, ipo)

        Dim back = Server.Service().tBuyerOrderRetrieve(CInt(ipo))
        Assert.Equal("TableName1", back.Tables(1).Rows(0)(0))
        Assert.Equal(CDate("2026-12-01"), CDate(back.Tables(0).Rows(0)("IPODt")))
        Assert.Equal("TARGET GARMENTS|ST-1", back.Tables(0).Rows(0)("Company") & "|" & back.Tables(0).Rows(0)("StyleNo"))
        Assert.Equal("ORD-T1|500|19000101", back.Tables(2).Rows(0)("OrderNo") & "|" & back.Tables(2).Rows(0)("Qty") & "|" & back.Tables(2).Rows(0)("DelDt"))
        Assert.Equal("Fold flat|P", back.Tables(6).Rows(0)("Ins") & "|" & back.Tables(6).Rows(0)("InsType"))
        ' The same order number under another IPO is refused.
        Assert.Equal("~*~", Server.Service().tBuyerOrderSaveV2(Doc(ds), Doc(countries)))

        Assert.Equal("", Server.Service().tBuyerOrderDelete(CInt(ipo)))
        Assert.Equal(0, Server.Service().tBuyerOrderRetrieve(CInt(ipo)).Tables(0).Rows.Count)
    End Sub
End Class
