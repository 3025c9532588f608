Imports Xunit

' The help lists narrow their query by what the user has typed (modHelp.QueryValidator).
Public Class HelpQueryTests

    <Fact>
    Public Sub TypedTextNarrowsAQueryWithoutWhere()
        ' The quote typed in Ab'c is doubled to 'Ab''c%'. Since the query has no Where, one is
        ' added before the rebuilt order by, which gains asc.
        Dim sql = Target.modHelp.QueryValidator("Select BuyerName, BuyerCode From Buyer Order By BuyerName", "Ab'c", "BuyerName")
        Assert.Equal("Select BuyerName, BuyerCode From Buyer  Where BuyerName Like 'Ab''c%' order by  BuyerName asc", sql)
    End Sub

    <Fact>
    Public Sub TypedTextJoinsTheWhereAndKeepsGroupAndOrder()
        Dim sql = Target.modHelp.QueryValidator("select a from t where b=1 group by a order by a desc", "x", "a", 1)
        ' The existing Where is joined to the typed text with and, and group by stays in place.
        ' StrWhere then holds the query's own where clause.
        Assert.Equal("select a from t  where  b=1  and a Like 'x%' group by  a  order by  a desc", sql)
        Assert.Equal(" where  b=1 ", Target.modHelp.StrWhere)
    End Sub
End Class
