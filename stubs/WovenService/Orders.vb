' Server stand-in operations of the merchandising and order screens (issue 11): the buyer order
' (frmBuyerOrder) saved, read back and deleted in tblOrderHdr, tblOrderDtl, tblOrderCountryDtl and
' tblInstDtl; the assortment of an order line (frmAssortment); the fabric specification (frmFabSpec).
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
    ''' frmAssortment: tblAssortHdr (a row a colour) and tblAssortDtl (a row a colour and size) of
    ''' one order line, written in place of its assortment; the line is then marked assorted.
    ''' "" when done.
    ''' </summary>
    Public Shared Function rAssortmentInsert(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "XmlDoc")
        If Not ds.Tables.Contains("tblAssortHdr") Then Return "No assortment to save"
        Dim key As New Dictionary(Of String, Object) From {{"@OrderId", Val(ds.Tables("tblAssortHdr").Rows(0)("Orderid"))}}
        Db.Run("delete from tblAssortDtl where OrderId = @OrderId; delete from tblAssortHdr where OrderId = @OrderId", key)
        Dim ids As New Dictionary(Of String, Long)
        For Each r As DataRow In ds.Tables("tblAssortHdr").Rows
            Dim id = NextNumber("tblAssortHdr", "AssortId")
            ids(CStr(r("ColorSlNo"))) = id
            InsertRow("tblAssortHdr", r, New Dictionary(Of String, Object) From {{"AssortId", id}})
        Next
        If ds.Tables.Contains("tblAssortDtl") Then
            For Each r As DataRow In ds.Tables("tblAssortDtl").Rows
                InsertRow("tblAssortDtl", r, New Dictionary(Of String, Object) From {{"AssortId", ids(CStr(r("ColorSlNo")))}})
            Next
        End If
        Db.Run("update tblOrderDtl set Assorted = 'Y' where OrderId = @OrderId", key)
        Return ""
    End Function

    ''' <summary>
    ''' "Size": the sizes of the line's assortment in order (ASize, SizeId); "Record": a row a
    ''' colour and size, with the colour's header values (Hdr...) beside the size's (Dtl...).
    ''' </summary>
    Public Shared Function AssortRet(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@OrderId", Val(c.Text("lngOrderid"))}}
        If c.Text("Optype") = "Size" Then
            Return New Rows(Db.Run("select ASize, SizeId from tblAssortDtl where OrderId = @OrderId group by SizeSlNo, ASize, SizeId order by SizeSlNo", key))
        End If
        Return New Rows(Db.Run("select h.AssortType as Type, ifnull(cl.ColorCode,'') as ColorCode, h.Color as ColorDesc, h.ColorId," &
            " h.Allow as HdrAllow, h.AssortId, h.Rate as HdrRate, 0 as TranQty, h.OrderQty as HdrOrderQty, h.Qty as HdrQty," &
            " d.OrderQty as DtlOrderQty, d.Qty as DtlQty, d.Ratio, d.ASize, d.SizeId" &
            " from tblAssortHdr h join tblAssortDtl d on d.AssortId = h.AssortId left join tblColorMst cl on cl.ColorId = h.ColorId" &
            " where h.OrderId = @OrderId order by h.ColorSlNo, d.SizeSlNo", key))
    End Function

    Public Shared Function AssortDel(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@OrderId", Val(c.Text("lngOrderid"))}}
        If Db.Run("select 1 from tblFabSpec where OrderId = @OrderId union select 1 from tblTrimSpec where OrderId = @OrderId", key).Tables(0).Rows.Count > 0 Then Return "Spec has been raised, cannot be deleted"
        Db.Run("delete from tblAssortDtl where OrderId = @OrderId; delete from tblAssortHdr where OrderId = @OrderId;" &
               " update tblOrderDtl set Assorted = 'N' where OrderId = @OrderId", key)
        Return ""
    End Function

    ''' <summary>
    ''' frmFabSpec: the rows of tblFabSpec, each written under its InsertId (a new one when 0) and
    ''' the order line's spec number (SpNo, the next one when 0); Del.DelId lists the InsertIds
    ''' taken off ("Z" for none). "" when done.
    ''' </summary>
    Public Shared Function FabricSpecSave(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "xmlDoc")
        If ds.Tables.Contains("Del") Then
            For Each r As DataRow In ds.Tables("Del").Rows
                For Each id In CStr(r("DelId")).Split(","c)
                    If Val(id) > 0 Then Db.Run("delete from tblFabSpec where InsertId = @Id", New Dictionary(Of String, Object) From {{"@Id", Val(id)}})
                Next
            Next
        End If
        If Not ds.Tables.Contains("tblFabSpec") Then Return ""
        Dim spNo As Long = 0
        For Each r As DataRow In ds.Tables("tblFabSpec").Rows
            If spNo = 0 Then spNo = CLng(Val(r("SpNo")))
            If spNo = 0 Then spNo = CLng(Val(Db.Run("select ifnull((select SpNo from tblFabSpec where OrderId = @OrderId limit 1), (select ifnull(max(SpNo),0) + 1 from tblFabSpec))", New Dictionary(Of String, Object) From {{"@OrderId", Val(r("OrderId"))}}).Tables(0).Rows(0)(0)))
            Dim id = CLng(Val(r("InsertId")))
            If id = 0 Then id = NextNumber("tblFabSpec", "InsertId")
            Db.Run("delete from tblFabSpec where InsertId = " & id, Nothing)
            InsertRow("tblFabSpec", r, New Dictionary(Of String, Object) From {{"InsertId", id}, {"SpNo", spNo}})
        Next
        Return ""
    End Function

    ''' <summary>
    ''' The fabric specification of an order line (the argument is its OrderId) with the names of
    ''' the fabric, its type, content, count, weave and vendor.
    ''' </summary>
    Public Shared Function FabricSpecRetrieve(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run("select s.*, ifnull(f.ItemCode,'') as ItemCode, ifnull(f.ItemType,'') as ItemType, ifnull(f.Content,'') as Content," &
            " ifnull(f.Counts,'') as Counts, ifnull(f.WeavenType,'') as WeavenType, ifnull(v.AccName,'') as Vendor, s.Cons as FinalCons, 0 as Ordered" &
            " from tblFabSpec s left join FabricMst f on f.FabId = s.FabId left join tblGenMst v on v.AccId = s.VendorId" &
            " where s.OrderId = @OrderId order by s.InsertId", New Dictionary(Of String, Object) From {{"@OrderId", Val(c.Text("StrIpono"))}}))
    End Function

    Public Shared Function FabricSpecDel(ByVal c As SoapCall) As Object
        Db.Run("delete from tblFabSpec where OrderId = @OrderId", New Dictionary(Of String, Object) From {{"@OrderId", Val(c.Text("StrIpono"))}})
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
