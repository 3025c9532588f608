' Server stand-in operations of the merchandising and order screens (issue 11): the buyer order
' (frmBuyerOrder) saved, read back and deleted in tblOrderHdr, tblOrderDtl, tblOrderCountryDtl and
' tblInstDtl.
Imports System.Xml
Imports System.Text.RegularExpressions

Partial Public Class Operations

    ''' <summary>
    ''' xmlDoc holds tblBuyerHdr (one row), tblBuyerDtl (the order lines) and tblInstDtl;
    ''' xmlDoc1 holds tblOrderCountryDtl. A new order gets the next IpoNo; an edited one is
    ''' written again under its own. Answers the IpoNo, "~*~" when an order number belongs to
    ''' another IPO, and "~" with the message when the save fails.
    ''' </summary>
    Public Shared Function tBuyerOrderSaveV2(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "xmlDoc"), cds = XmlArg(c, "xmlDoc1")
        Dim hdr = ds.Tables("tblBuyerHdr").Rows(0)
        Dim ipo = CLng(Val(hdr("IPONO")))
        Try
            If ipo = 0 Then ipo = NextNumber("tblOrderHdr", "IpoNo")
            If ds.Tables.Contains("tblBuyerDtl") Then
                For Each r As DataRow In ds.Tables("tblBuyerDtl").Rows
                    Dim p As New Dictionary(Of String, Object) From {{"@OrderNo", r("OrderNo")}, {"@IpoNo", ipo}}
                    If Db.Run("select 1 from tblOrderDtl where OrderNo = @OrderNo and IpoNo <> @IpoNo", p).Tables(0).Rows.Count > 0 Then Return "~*~"
                Next
            End If
            Dim key As New Dictionary(Of String, Object) From {{"@IpoNo", ipo}}
            Db.Run("delete from tblOrderHdr where IpoNo = @IpoNo; delete from tblOrderCountryDtl where IPONO = @IpoNo; delete from tblInstDtl where IPONO = @IpoNo", key)
            InsertRow("tblOrderHdr", hdr, New Dictionary(Of String, Object) From {{"IpoNo", ipo}})
            Dim kept As New List(Of String)
            If ds.Tables.Contains("tblBuyerDtl") Then
                For Each r As DataRow In ds.Tables("tblBuyerDtl").Rows
                    Dim id = CLng(Val(r("OrderId")))
                    If id = 0 Then id = NextNumber("tblOrderDtl", "OrderId")
                    Db.Run("delete from tblOrderDtl where OrderId = " & id, Nothing)
                    InsertRow("tblOrderDtl", r, New Dictionary(Of String, Object) From {{"OrderId", id}, {"IpoNo", ipo}})
                    kept.Add(id.ToString)
                Next
            End If
            Db.Run("delete from tblOrderDtl where IpoNo = @IpoNo and OrderId not in (" & String.Join(",", kept.Concat({"0"})) & ")", key)
            If cds.Tables.Contains("tblOrderCountryDtl") Then
                For Each r As DataRow In cds.Tables("tblOrderCountryDtl").Rows
                    InsertRow("tblOrderCountryDtl", r, New Dictionary(Of String, Object) From {{"IPONO", ipo}})
                Next
            End If
            If ds.Tables.Contains("tblInstDtl") Then
                For Each r As DataRow In ds.Tables("tblInstDtl").Rows
                    InsertRow("tblInstDtl", r, New Dictionary(Of String, Object) From {{"IPONO", ipo}})
                Next
            End If
            Return ipo.ToString
        Catch ex As Exception
            Return "~" & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Pairs of tables: the data, then a one-row table naming it (TableName1 the header with the
    ''' names of its masters, TableName2 the order lines, TableName3 the country split, TableName4
    ''' the instructions), as frmBuyerOrder renames them.
    ''' </summary>
    Public Shared Function tBuyerOrderRetrieve(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@IpoNo", Val(c.Text("IPONO"))}}
        Dim ds = Db.Run(
            "select h.*, ifnull(cm.Company,'') as Company, ifnull(b.Buyer,'') as Buyer, ifnull(u.UserName,'') as UserName," &
            " ifnull(ct.Content,'') as Composition, ifnull(d.Division,'') as Division, ifnull(s.Season,'') as Season," &
            " h.F_SeasonId as SeasonId, ifnull(g.Garment,'') as Garment, h.F_GarmentId as GarmentId, 0 as BufferDays," &
            " h.F_SampleNo as Samplesno, h.F_SampleNo as SampNo, h.F_CostNo as Costsno, '' as CostRate, ifnull(sc.CountryName,'') as CountryName" &
            " from tblOrderHdr h left join tblCompanyMst cm on cm.CompanyId = h.CompanyId left join tblBuyerMst b on b.BuyerId = h.BuyerId" &
            " left join tblUserMst u on u.UserId = h.UserId left join tblContentMst ct on ct.ContentId = h.Composition_Id" &
            " left join tblDivMst d on d.DivId = h.Division_Id left join tblSeasonMst s on s.SeasonId = h.F_SeasonId" &
            " left join tblGarmentMst g on g.GarmentId = h.F_GarmentId left join tblSalesCountryMst sc on sc.CountryId = h.SCountryId" &
            " where h.IpoNo = @IpoNo; select 'TableName1';" &
            "select o.*, ifnull(cn.Country,'') as Country, ifnull(st.StylishDesc,'') as Stylish," &
            " case when o.FacDelDt = '19000101' then o.FacDelDt else strftime('%d/%m/%Y', o.FacDelDt) end as DelDt" &
            " from tblOrderDtl o left join tblCountryMst cn on cn.CountryId = o.CountryId left join tblStylishMst st on st.StylishId = o.StylishId" &
            " where o.IpoNo = @IpoNo order by o.OrderSLNo; select 'TableName2';" &
            "select cd.*, ifnull(cn.Country,'') as Country from tblOrderCountryDtl cd left join tblCountryMst cn on cn.CountryId = cd.CountryID" &
            " where cd.IPONO = @IpoNo order by cd.OrderSLNO, cd.ConSLNo; select 'TableName3';" &
            "select IPONO, Inst as Ins, InsType, SlNo from tblInstDtl where IPONO = @IpoNo order by SlNo; select 'TableName4'", key)
        Return ds
    End Function

    ''' <summary>
    ''' Removes the IPO and its lines; "" when done, the reason when its lines are assorted.
    ''' </summary>
    Public Shared Function tBuyerOrderDelete(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@IpoNo", Val(c.Text("IPONO"))}}
        If Db.Run("select 1 from tblOrderDtl where IpoNo = @IpoNo and Assorted = 'Y'", key).Tables(0).Rows.Count > 0 Then Return "Assortment has been made, cannot be deleted"
        Db.Run("delete from tblInstDtl where IPONO = @IpoNo; delete from tblOrderCountryDtl where IPONO = @IpoNo;" &
               " delete from tblOrderDtl where IpoNo = @IpoNo; delete from tblOrderHdr where IpoNo = @IpoNo", key)
        Return ""
    End Function

    ''' <summary>
    ''' An XmlNode argument that carries a DataSet's XML (GetXMLDoc).
    ''' </summary>
    Private Shared Function XmlArg(ByVal c As SoapCall, ByVal name As String) As DataSet
        Dim ds As New DataSet
        Dim e = c.Arg(name)
        If e IsNot Nothing AndAlso e.FirstChild IsNot Nothing Then ds.ReadXml(New XmlNodeReader(e.FirstChild))
        Return ds
    End Function

    Private Shared Function NextNumber(ByVal table As String, ByVal column As String) As Long
        Return CLng(Db.Run("select ifnull(max(" & column & "),0) + 1 from " & table, Nothing).Tables(0).Rows(0)(0))
    End Function

    ''' <summary>
    ''' Inserts the row's columns that the table has (the values of fixed overriding them); an
    ''' eight-digit date (yyyyMMdd) of a date column is kept as yyyy-MM-dd.
    ''' </summary>
    Private Shared Sub InsertRow(ByVal table As String, ByVal r As DataRow, ByVal fixedValues As Dictionary(Of String, Object))
        Dim cols = Db.Run("pragma table_info(" & table & ")", Nothing).Tables(0)
        Dim names As New List(Of String), values As New Dictionary(Of String, Object)
        For Each col As DataRow In cols.Rows
            Dim name = CStr(col("name")), value As Object = Nothing
            If fixedValues.ContainsKey(name) Then
                value = fixedValues(name)
            Else
                For Each dc As DataColumn In r.Table.Columns
                    If String.Equals(dc.ColumnName, name, StringComparison.OrdinalIgnoreCase) Then value = r(dc)
                Next
                If value Is Nothing Then Continue For
                If name.EndsWith("Dt") AndAlso name <> "DelDt" AndAlso Regex.IsMatch(CStr(value), "^\d{8}$") AndAlso CStr(value) <> "19000101" Then
                    value = CStr(value).Substring(0, 4) & "-" & CStr(value).Substring(4, 2) & "-" & CStr(value).Substring(6, 2)
                End If
            End If
            names.Add("[" & name & "]")
            values("@p" & values.Count) = value
        Next
        Db.Run("insert into [" & table & "] (" & String.Join(",", names) & ") values (" & String.Join(",", values.Keys) & ")", values)
    End Sub

End Class
