' Server stand-in operations of the merchandising and order screens: the buyer order
' (frmBuyerOrder) saved, read back and deleted in tblOrderHdr, tblOrderDtl, tblOrderCountryDtl,
' tblInstDtl and tblOrderProcMst; the assortment of an order line (frmAssortment); the fabric
' specification (frmFabSpec).
Imports System.Xml
Imports System.Text.RegularExpressions

Partial Public Class Operations

    ''' <summary>
    ''' xmlDoc holds tblBuyerHdr (one row), tblBuyerDtl (the order lines), tblInstDtl and
    ''' tblOrderProcMst (the processes);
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
            Db.Run("delete from tblOrderHdr where IpoNo = @IpoNo; delete from tblOrderCountryDtl where IPONO = @IpoNo; delete from tblInstDtl where IPONO = @IpoNo; delete from tblOrderProcMst where Ipono = @IpoNo", key)
            InsertRow("tblOrderHdr", hdr, New Dictionary(Of String, Object) From {{"IpoNo", ipo}})
            Dim kept As New List(Of String)
            If ds.Tables.Contains("tblBuyerDtl") Then
                For Each r As DataRow In ds.Tables("tblBuyerDtl").Rows
                    ' A new IPO gets lines of its own, a repeated one too (its lines carry the ids of the
                    ' IPO they were copied from).
                    Dim id = If(Val(hdr("IPONO")) = 0, 0, CLng(Val(r("OrderId"))))
                    If id = 0 Then id = NextNumber("tblOrderDtl", "OrderId")
                    Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"OrderId", id}, {"IpoNo", ipo}, {"GarmentId", Field(hdr, "F_GarmentId")}, {"SeasonId", Field(hdr, "F_SeasonId")}, {"Style", Field(hdr, "StyleNo")}}
                    ' An edited line keeps what the screen does not send (assorted, issued, specified, shipped).
                    Dim before = Db.Run("select * from tblOrderDtl where OrderId = " & id, Nothing).Tables(0)
                    For Each col As DataColumn In before.Columns
                        If before.Rows.Count > 0 AndAlso Not r.Table.Columns.Contains(col.ColumnName) AndAlso Not values.ContainsKey(col.ColumnName) Then values(col.ColumnName) = before.Rows(0)(col)
                    Next
                    Db.Run("delete from tblOrderDtl where OrderId = " & id, Nothing)
                    InsertRow("tblOrderDtl", r, values)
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
            If ds.Tables.Contains("tblOrderProcMst") Then
                For Each r As DataRow In ds.Tables("tblOrderProcMst").Rows
                    InsertRow("tblOrderProcMst", r, New Dictionary(Of String, Object) From {{"Ipono", ipo}})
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
    ''' the instructions, tblImage the order's picture, tblOrderProcMst its processes), as
    ''' frmBuyerOrder renames them. A split's DelDt goes back as MM/dd/yyyy, which the split grid
    ''' shows as dd/MM/yyyy.
    ''' </summary>
    Public Shared Function tBuyerOrderRetrieve(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@IpoNo", Val(c.Text("IPONO"))}}
        Return Db.Run(
            "select h.*, ifnull(cm.Company,'') as Company, ifnull(b.Buyer,'') as Buyer, ifnull(u.UserName,'') as UserName," &
            " ifnull(ct.Content,'') as Composition, ifnull(d.Division,'') as Division, ifnull(s.Season,'') as Season," &
            " h.F_SeasonId as SeasonId, ifnull(g.Garment,'') as Garment, h.F_GarmentId as GarmentId, ifnull(b.LeadDays,0) as BufferDays," &
            " ifnull(sn.SamplesNo,0) as Samplesno, h.F_SampleNo as SampNo, ifnull(pc.CostSno,'') as Costsno, ifnull(pc.ArrivedPrice_Buyer,'') as CostRate, ifnull(sc.CountryName,'') as CountryName" &
            " from tblOrderHdr h left join tblCompanyMst cm on cm.CompanyId = h.CompanyId left join tblBuyerMst b on b.BuyerId = h.BuyerId" &
            " left join tblUserMst u on u.UserId = h.UserId left join tblContentMst ct on ct.ContentId = h.Composition_Id" &
            " left join tblDivMst d on d.DivId = h.Division_Id left join tblSeasonMst s on s.SeasonId = h.F_SeasonId" &
            " left join tblGarmentMst g on g.GarmentId = h.F_GarmentId left join tblSalesCountryMst sc on sc.CountryId = h.SCountryId" &
            " left join tblPreCostHdr pc on pc.CostNo = h.F_CostNo left join tblSampleHdr sn on sn.SampNo = h.F_SampleNo where h.IpoNo = @IpoNo; select 'TableName1';" &
            "select o.*, ifnull(cn.Country,'') as Country, ifnull(st.StylishDesc,'') as Stylish," &
            " case when o.FacDelDt = '1900-01-01' then '19000101' else strftime('%d/%m/%Y', o.FacDelDt) end as DelDt" &
            " from tblOrderDtl o left join tblCountryMst cn on cn.CountryId = o.CountryId left join tblStylishMst st on st.StylishId = o.StylishId" &
            " where o.IpoNo = @IpoNo order by o.OrderSLNo; select 'TableName2';" &
            "select cd.IPONO, cd.OrderSLNo, cd.ConSLNo, cd.CountryId, cd.Dest, cd.Rate, cd.nQty, cd.Remarks, ifnull(cn.Country,'') as Country," &
            " case when length(cd.DelDt) = 8 then substr(cd.DelDt,5,2) || '/' || substr(cd.DelDt,7,2) || '/' || substr(cd.DelDt,1,4) else cd.DelDt end as DelDt," &
            " ifnull(o.Assorted,'N') as Assorted from tblOrderCountryDtl cd left join tblCountryMst cn on cn.CountryId = cd.CountryID" &
            " left join tblOrderDtl o on o.IpoNo = cd.IPONO and o.OrderSLNo = cd.OrderSLNO where cd.IPONO = @IpoNo order by cd.OrderSLNO, cd.ConSLNo; select 'TableName3';" &
            "select IPONO, Inst as Ins, InsType, SlNo from tblInstDtl where IPONO = @IpoNo order by SlNo; select 'TableName4';" &
            "select i.ImageData as Image from tblOrderHdr h join tblImageMst i on i.ImageId = h.F_ImageId where h.IpoNo = @IpoNo; select 'tblImage';" &
            "select p.Ipono, p.ProdProcessId, ifnull(m.ProdName,'') as ProdName, p.StylishId, ifnull(st.StylishDesc,'') as StylishDesc, p.FromTorsatra, p.Slno" &
            " from tblOrderProcMst p left join tblProdProcessMst m on m.ProdProcessId = p.ProdProcessId left join tblStylishMst st on st.StylishId = p.StylishId" &
            " where p.Ipono = @IpoNo order by p.Slno; select 'tblOrderProcMst'", key)
    End Function

    ''' <summary>
    ''' Removes the IPO and its lines; "" when done, the reason when its lines are assorted.
    ''' </summary>
    Public Shared Function tBuyerOrderDelete(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@IpoNo", Val(c.Text("IPONO"))}}
        If Db.Run("select 1 from tblOrderDtl where IpoNo = @IpoNo and Assorted = 'Y'", key).Tables(0).Rows.Count > 0 Then Return "Assortment has been made, cannot be deleted"
        Db.Run("delete from tblInstDtl where IPONO = @IpoNo; delete from tblOrderProcMst where Ipono = @IpoNo; delete from tblOrderCountryDtl where IPONO = @IpoNo;" &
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
        Db.Run("update tblOrderDtl set Assorted = 'Y', AssortQty = (select ifnull(sum(Qty),0) from tblAssortDtl where OrderId = @OrderId) where OrderId = @OrderId", key)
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
        Return New Rows(Db.Run("select h.AssortType as Type, ifnull(cl.ColorCode,'') as ColorCode, ifnull(cl.ColorDesc, h.Color) as ColorDesc, h.ColorId," &
            " h.Allow as HdrAllow, h.AssortId, h.Rate as HdrRate, 0 as TranQty, h.OrderQty as HdrOrderQty, h.Qty as HdrQty," &
            " d.OrderQty as DtlOrderQty, d.Qty as DtlQty, d.Ratio, d.ASize, d.SizeId" &
            " from tblAssortHdr h join tblAssortDtl d on d.AssortId = h.AssortId left join tblColorMst cl on cl.ColorId = h.ColorId" &
            " where h.OrderId = @OrderId order by h.ColorSlNo, d.SizeSlNo", key))
    End Function

    Public Shared Function AssortDel(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@OrderId", Val(c.Text("lngOrderid"))}}
        If Db.Run("select 1 from tblFabSpec where OrderId = @OrderId union select 1 from tblTrimSpec where OrderId = @OrderId", key).Tables(0).Rows.Count > 0 Then Return "Spec has been raised, cannot be deleted"
        Db.Run("delete from tblAssortDtl where OrderId = @OrderId; delete from tblAssortHdr where OrderId = @OrderId;" &
               " update tblOrderDtl set Assorted = 'N', AssortQty = 0 where OrderId = @OrderId", key)
        Return ""
    End Function

    ''' <summary>
    ''' frmAssortmentCry: the assortment of one country's share of an order line (OrderSlno,
    ''' ConSlno), written in place of that share's. "" when done.
    ''' </summary>
    Public Shared Function bCAssortmentInsert(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "XmlDoc")
        If Not ds.Tables.Contains("tblAssortHdr") Then Return "No assortment to save"
        Dim first = ds.Tables("tblAssortHdr").Rows(0)
        Dim key As New Dictionary(Of String, Object) From {{"@OrderId", Val(first("Orderid"))}, {"@OrderSlno", Val(Field(first, "OrderSlno"))}, {"@ConSlno", Val(Field(first, "ConSlno"))}}
        Db.Run("delete from tblAssortDtl where OrderId = @OrderId and OrderSlno = @OrderSlno and ConSlno = @ConSlno;" &
               " delete from tblAssortHdr where OrderId = @OrderId and OrderSlno = @OrderSlno and ConSlno = @ConSlno", key)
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
        Db.Run("update tblOrderDtl set Assorted = 'Y', AssortQty = (select ifnull(sum(Qty),0) from tblAssortDtl where OrderId = @OrderId) where OrderId = @OrderId", key)
        Return ""
    End Function

    ''' <summary>
    ''' As AssortRet, for one country's share of the order line.
    ''' </summary>
    Public Shared Function bCAssortRet(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@OrderId", Val(c.Text("lngOrderid"))}, {"@OrderSlno", Val(c.Text("LngOrderSlno"))}, {"@ConSlno", Val(c.Text("lngConSlno"))}}
        Const Share = " OrderId = @OrderId and OrderSlno = @OrderSlno and ConSlno = @ConSlno"
        If c.Text("Optype") = "Size" Then
            Return New Rows(Db.Run("select ASize, SizeId from tblAssortDtl where" & Share & " group by SizeSlNo, ASize, SizeId order by SizeSlNo", key))
        End If
        Return New Rows(Db.Run("select h.AssortType as Type, h.Color, h.ColorId, h.Allow as HdrAllow, h.AssortId, h.Rate as HdrRate, h.OrderQty as HdrOrderQty," &
            " h.CancelQty as HdrCancelQty, h.HoldQty as HdrHoldQty, h.ShipQty as HdrShipQty, d.OrderQty as DtlOrderQty, d.Ratio, d.ASize, d.SizeId" &
            " from tblAssortHdr h join tblAssortDtl d on d.AssortId = h.AssortId where h." & Share.Trim().Replace(" and ", " and h.") & " order by h.ColorSlNo, d.SizeSlNo", key))
    End Function

    Public Shared Function CAssortDel(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@OrderId", Val(c.Text("lngOrderid"))}, {"@OrderSlno", Val(c.Text("lngOrderSlno"))}, {"@ConSlno", Val(c.Text("lngConSlno"))}}
        Db.Run("delete from tblAssortDtl where OrderId = @OrderId and OrderSlno = @OrderSlno and ConSlno = @ConSlno;" &
               " delete from tblAssortHdr where OrderId = @OrderId and OrderSlno = @OrderSlno and ConSlno = @ConSlno;" &
               " update tblOrderDtl set Assorted = case when exists (select 1 from tblAssortHdr where OrderId = @OrderId) then 'Y' else 'N' end, AssortQty = (select ifnull(sum(Qty),0) from tblAssortDtl where OrderId = @OrderId) where OrderId = @OrderId", key)
        Return ""
    End Function

    ''' <summary>
    ''' frmFabSpec: the rows of tblFabSpec, each written under its InsertId (a new one when 0) and
    ''' the order line's spec number (SpNo, the next one when 0); Del.DelId lists the InsertIds
    ''' taken off ("Z" for none). "" when done.
    ''' </summary>
    Public Shared Function FabricSpecSave(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "xmlDoc")
        ' FrmFabricSpec1 sends an IPO's spec (one number for the IPO), frmFabSpec an order line's.
        Dim byIpo = ds.Tables.Contains("tblFabSpec") AndAlso ds.Tables("tblFabSpec").Columns.Contains("Ipono")
        Return SaveSpec(ds, "tblFabSpec", If(byIpo, "Ipono", "OrderId"))
    End Function

    ''' <summary>
    ''' FrmFabricSpec1: an IPO's fabric specification in its grid's columns (as bTrimSpecRet).
    ''' </summary>
    Public Shared Function bFabSpecRet(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run("select s.Approved, ifnull(ft.ItemType,'') || '/' || ifnull(fm.Content,'') as Fabric, s.FabId as FabId_, ifnull(f.GSM,'') as GSM," &
            " ifnull(fc.ColorDesc,'') as FabColor, s.Fabric_ColorId as Fabric_ColorId_, s.Ref1," &
            " ifnull(st.StylishDesc,'') as Stylish, s.StylishId as StylishId_, ifnull(o.StyleNo,'') as Style," &
            " ifnull(o.OrderNo,'') as OrderNo, s.OrderId as OrderId_, ifnull(cl.ColorDesc,'') as GarColor, s.Garment_ColorId as Garment_ColorId_," &
            " ifnull(sz.Sizes,'') as GarSize, s.Garment_SizeId as Garment_SizeId_, s.Pos, s.QtyPcs, s.Cons, s.Allow, s.Estimate," &
            " ifnull(qu.UOMCode,'') as QtyUom, s.Qty_UOMID as Qty_UOMID_, s.Rate, ifnull(ru.UOMCode,'') as RateUom, s.Rate_UOMId as Rate_UOMId_," &
            " s.Amount, s.Currc, s.Source, s.SuppliedBy, ifnull(v.AccName,'') as Vendor, s.VendorId as VendorId_, s.Remarks, s.InsertId as InsertId_," &
            " case when s.FabReqDt in ('', '1900-01-01') then '' else strftime('%d/%m/%Y', s.FabReqDt) end as FabReqDt, s.SpNo as SPNO" &
            " from tblFabSpec s left join tblFabricMst f on f.FabId = s.FabId left join tblTypeMst ft on ft.TypeId = f.TypeId" &
            " left join tblContentMst fm on fm.ContentId = f.ContentId left join tblColorMst fc on fc.ColorId = s.Fabric_ColorId" &
            " left join tblStylishMst st on st.StylishId = s.StylishId left join QryBookedOrders o on o.OrderId = s.OrderId" &
            " left join tblColorMst cl on cl.ColorId = s.Garment_ColorId left join tblSizeMst sz on sz.SizeId = s.Garment_SizeId" &
            " left join tblUOMMst qu on qu.UOMId = s.Qty_UOMID left join tblUOMMst ru on ru.UOMId = s.Rate_UOMId left join tblGenMst v on v.AccId = s.VendorId" &
            " where s.Ipono = @Ipono order by s.InsertId", New Dictionary(Of String, Object) From {{"@Ipono", Val(c.Text("lngIpono"))}}))
    End Function

    ''' <summary>
    ''' The order lines' FabSpec and TrimSpec flags (a spec of the line or of its whole IPO; read by
    ''' QryBookedOrders) and their IPO's
    ''' S_FabSpec and S_TrimSpec (read by the IPO lookups) say whether a spec is held.
    ''' </summary>
    Private Shared Sub MarkSpecs()
        Db.Run("update tblOrderDtl set FabSpec = case when exists (select 1 from tblFabSpec f where f.OrderId = tblOrderDtl.OrderId or f.Ipono = tblOrderDtl.IPONO) then 'Y' else 'N' end," &
               " TrimSpec = case when exists (select 1 from tblTrimSpec t where t.OrderId = tblOrderDtl.OrderId or t.Ipono = tblOrderDtl.IPONO) then 'Y' else 'N' end;" &
               " update tblOrderHdr set S_FabSpec = case when exists (select 1 from tblOrderDtl o where o.IPONO = tblOrderHdr.IPONO and o.FabSpec = 'Y') then 'Y' else 'N' end," &
               " S_TrimSpec = case when exists (select 1 from tblOrderDtl o where o.IPONO = tblOrderHdr.IPONO and o.TrimSpec = 'Y') then 'Y' else 'N' end", Nothing)
    End Sub

    Private Shared Function SaveSpec(ByVal ds As DataSet, ByVal table As String, ByVal owner As String) As String
        If ds.Tables.Contains("Del") Then
            For Each r As DataRow In ds.Tables("Del").Rows
                For Each id In CStr(r("DelId")).Split(","c)
                    If Val(id) > 0 Then Db.Run("delete from " & table & " where InsertId = @Id", New Dictionary(Of String, Object) From {{"@Id", Val(id)}})
                Next
            Next
        End If
        If Not ds.Tables.Contains(table) Then Return ""
        Dim spNo As Long = 0
        For Each r As DataRow In ds.Tables(table).Rows
            If spNo = 0 Then spNo = CLng(Val(r("SpNo")))
            If spNo = 0 Then spNo = CLng(Val(Db.Run("select ifnull((select SpNo from " & table & " where " & owner & " = @Owner limit 1), (select ifnull(max(SpNo),0) + 1 from " & table & "))", New Dictionary(Of String, Object) From {{"@Owner", Val(r(owner))}}).Tables(0).Rows(0)(0)))
            Dim id = CLng(Val(r("InsertId")))
            If id = 0 Then id = NextNumber(table, "InsertId")
            Db.Run("delete from " & table & " where InsertId = " & id, Nothing)
            InsertRow(table, r, New Dictionary(Of String, Object) From {{"InsertId", id}, {"SpNo", spNo}})
        Next
        MarkSpecs()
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
        ' FrmFabricSpec1 names the IPO; frmFabSpec, whose rows carry no IPO, names their order line.
        Db.Run("delete from tblFabSpec where Ipono = @Id or (ifnull(Ipono, 0) = 0 and OrderId = @Id)", New Dictionary(Of String, Object) From {{"@Id", Val(c.Text("StrIpono"))}})
        MarkSpecs()
        Return ""
    End Function

    ''' <summary>
    ''' FrmTrimSpecification: the rows of tblTrimSpec of an IPO, each under its InsertId (a new one
    ''' when 0) and the IPO's spec number (Spno, the next one when 0); Del.DelId lists the
    ''' InsertIds taken off ("Z" for none). "" when done.
    ''' </summary>
    Public Shared Function TrimSpecSave(ByVal c As SoapCall) As Object
        Return SaveSpec(XmlArg(c, "xmlDoc"), "tblTrimSpec", "Ipono")
    End Function

    Public Shared Function TrimSpecDel(ByVal c As SoapCall) As Object
        Db.Run("delete from tblTrimSpec where Ipono = @Ipono", New Dictionary(Of String, Object) From {{"@Ipono", Val(c.Text("StrIpono"))}})
        MarkSpecs()
        Return ""
    End Function

    ''' <summary>
    ''' FrmTrimSpec: an order line's trim specification rows, as TrimSpecSave keeps an IPO's.
    ''' </summary>
    Public Shared Function bTrimSpecSave(ByVal c As SoapCall) As Object
        Return SaveSpec(XmlArg(c, "XmlDoc"), "tblTrimSpec", "OrderId")
    End Function

    ''' <summary>
    ''' FrmTrimSpec: "DelOpt" removes the order line's rows the caller's condition names
    ''' (" and Spno in (...)"); "Update" keeps the order lines' spec flags. True when done.
    ''' </summary>
    Public Shared Function bTrimSpecUpdDel(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@OrderId", Val(c.Text("lngOrderid"))}}
        If c.Text("Optype") = "DelOpt" Then Db.Run("delete from tblTrimSpec where OrderId = @OrderId " & Db.Translate(c.Text("StrCond")), key)
        MarkSpecs()
        Return True
    End Function

    Public Shared Function rTrimSpecDel(ByVal c As SoapCall) As Object
        Db.Run("delete from tblTrimSpec where OrderId = @OrderId", New Dictionary(Of String, Object) From {{"@OrderId", Val(c.Text("lngOrderid"))}})
        MarkSpecs()
        Return ""
    End Function

    ''' <summary>
    ''' The trim specification of an IPO in the columns of FrmTrimSpecification's grid, a column a
    ''' grid column; a name ending in "_" is the cell tag of the column before it (LoadGrid).
    ''' </summary>
    Public Shared Function bTrimSpecRet(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run("select s.Approved, s.ItemDesc, s.TrimId as TrimId_, s.ITSize, s.ITColor, s.ITStyle," &
            " ifnull(st.StylishDesc,'') as Stylish, s.StylishId as StylishId_, ifnull(o.StyleNo,'') as Style," &
            " ifnull(o.OrderNo,'') as OrderNo, s.OrderId as OrderId_, ifnull(cl.ColorDesc,'') as GarColor, s.Garment_ColorId as Garment_ColorId_," &
            " ifnull(sz.Sizes,'') as GarSize, s.Garment_SizeId as Garment_SizeId_, '' as Position, s.QtyPcs, s.Cons," &
            " ifnull(cu.UOMCode,'') as ConsUom, s.Cons_UOMId as Cons_UOMId_, s.Allow, s.Estimate, ifnull(qu.UOMCode,'') as QtyUom, s.Qty_UOMID as Qty_UOMID_," &
            " s.Rate, ifnull(ru.UOMCode,'') as RateUom, s.Rate_UOMId as Rate_UOMId_, s.Amount, s.Currc, s.Source, s.ItemType as ItemType_," &
            " s.SuppliedBy, ifnull(v.AccName,'') as Vendor, s.VendorId as VendorId_, s.Remarks, s.InsertId as InsertId_," &
            " case when s.TrimReqDt in ('', '1900-01-01') then '' else strftime('%d/%m/%Y', s.TrimReqDt) end as TrimReqDt, s.Spno as SPNO" &
            " from tblTrimSpec s left join tblStylishMst st on st.StylishId = s.StylishId left join QryBookedOrders o on o.OrderId = s.OrderId" &
            " left join tblColorMst cl on cl.ColorId = s.Garment_ColorId left join tblSizeMst sz on sz.SizeId = s.Garment_SizeId" &
            " left join tblUOMMst cu on cu.UOMId = s.Cons_UOMId left join tblUOMMst qu on qu.UOMId = s.Qty_UOMID" &
            " left join tblUOMMst ru on ru.UOMId = s.Rate_UOMId left join tblGenMst v on v.AccId = s.VendorId" &
            " where s.Ipono = @Ipono order by s.Slno", New Dictionary(Of String, Object) From {{"@Ipono", Val(c.Text("lngIpono"))}}))
    End Function

    ''' <summary>
    ''' The colours and sizes of an IPO's assorted lines: pairs of a one-row table naming the next
    ''' (OrderList, StyleColor, StyleSize, StyleColorSize, OrderColor, OrderSize, OrderColorSize).
    ''' </summary>
    Public Shared Function bSpecOrderColorSizeRet(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@Ipono", Val(c.Text("LngIpono"))}}
        Const Lines = " from tblAssortDtl d join tblOrderDtl o on o.OrderId = d.OrderId left join tblColorMst cl on cl.ColorId = d.ColorId where o.IpoNo = @Ipono"
        Return New Rows(Db.Run(
            "select 'OrderList'; select OrderId, OrderNo, Qty as OrdQty from tblOrderDtl where IpoNo = @Ipono order by OrderSLNo;" &
            "select 'StyleColor'; select d.ColorId, ifnull(cl.ColorCode,'') as ColorCode, ifnull(cl.ColorDesc, d.Color) as Color, sum(d.Qty) as Qty" & Lines & " group by d.ColorId, d.Color order by min(d.ColorSlNo);" &
            "select 'StyleSize'; select d.SizeId, d.ASize as Sizes, sum(d.Qty) as Qty" & Lines & " group by d.SizeId, d.ASize order by min(d.SizeSlNo);" &
            "select 'StyleColorSize'; select d.ColorId, ifnull(cl.ColorDesc, d.Color) as Color, d.SizeId, d.ASize as Sizes, sum(d.Qty) as Qty" & Lines & " group by d.ColorId, d.Color, d.SizeId, d.ASize;" &
            "select 'OrderColor'; select d.OrderId, d.ColorId, ifnull(cl.ColorCode,'') as ColorCode, ifnull(cl.ColorDesc, d.Color) as Color, sum(d.Qty) as Qty" & Lines & " group by d.OrderId, d.ColorId, d.Color;" &
            "select 'OrderSize'; select d.OrderId, d.SizeId, d.ASize as Sizes, sum(d.Qty) as Qty" & Lines & " group by d.OrderId, d.SizeId, d.ASize;" &
            "select 'OrderColorSize'; select d.OrderId, d.ColorId, ifnull(cl.ColorDesc, d.Color) as Color, d.SizeId, d.ASize as Sizes, d.Qty" & Lines, key))
    End Function

    ''' <summary>
    ''' The sizes ("Size"), colours ("Color") or colour and size rows ("") of an order line's
    ''' assortment, narrowed by the caller's condition (" and ColorSlno in (...)").
    ''' </summary>
    Public Shared Function ColorSizeRet(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@OrderId", Val(c.Text("lngOrderid"))}}
        Dim where = " from tblAssortDtl where OrderId = @OrderId " & c.Text("StrCond")
        Select Case c.Text("Optype")
            Case "Size" : Return New Rows(Db.Run("select ASize, SizeSlNo as SizeSlno, SizeId, sum(Qty) as OrdQty" & where & " group by SizeSlNo, ASize, SizeId order by SizeSlNo", key))
            Case "Color" : Return New Rows(Db.Run("select Color, ColorSlNo as ColorSlno, ColorId, sum(Qty) as OrdQty" & where & " group by ColorSlNo, Color, ColorId order by ColorSlNo", key))
            Case Else : Return New Rows(Db.Run("select Color, ColorSlNo as ColorSlno, ColorId, ASize, SizeSlNo as SizeSlno, SizeId, Qty as OrdQty" & where & " order by ColorSlNo, SizeSlNo", key))
        End Select
    End Function

    ''' <summary>
    ''' A new trim item (tblItemMst of the screens) in tblTrimMst: "OK" and its TrimId, or "EX" and
    ''' the TrimId of the item of the same type, description, size, colour and style.
    ''' </summary>
    Public Shared Function bTrimSave(ByVal c As SoapCall) As Object
        Dim r = XmlArg(c, "xmlDoc").Tables("tblItemMst").Rows(0)
        ' The trim master (frmTrimMst) also edits and deletes its item; it reads "" as done.
        If MasterField(r, "Optype") = "Edit" Then Return MasterDone(Sub() StoreMaster(r.Table, "tblTrimMst", "TrimId"))
        If MasterField(r, "Optype") = "Delete" Then Return RemoveMaster("tblTrimMst", "TrimId", MasterField(r, "TrimId"))
        Dim same As New Dictionary(Of String, Object) From {{"@TypeId", Val(r("TypeId"))}, {"@ItemDesc", r("ItemDesc")}, {"@ItSize", r("ItSize")}, {"@ItColor", r("ItColor")}, {"@ItStyle", r("ItStyle")}}
        Dim found = Db.Run("select TrimId from tblTrimMst where TypeId = @TypeId and ItemDesc = @ItemDesc and ItSize = @ItSize and ItColor = @ItColor and ItStyle = @ItStyle", same).Tables(0)
        If found.Rows.Count > 0 Then Return "EX" & found.Rows(0)(0)
        Dim id = NextNumber("tblTrimMst", "TrimId")
        ' The number is also the item code of an item given none, as the lookups show it.
        Dim code = If(Trim(MasterField(r, "ItemCode")) = "", CStr(id), MasterField(r, "ItemCode"))
        InsertRow("tblTrimMst", r, New Dictionary(Of String, Object) From {{"TrimId", id}, {"ItemCode", code}})
        ' The trim master (its row carries the item's category) reads the new number alone; the
        ' specification screens read "OK" and the number.
        Return IIf(r.Table.Columns.Contains("CatId"), CStr(id), "OK" & id)
    End Function

    ''' <summary>
    ''' frmWorkOrder: the header (the first table) and the colour and size quantities (the
    ''' second) of a factory order sheet, written in place of the sheet of the same WoNo (a new
    ''' number when 0); the order lines' WdQty follow. Answers the WoNo, or the message and "~".
    ''' </summary>
    Public Shared Function WorkOrderSave(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "XmlDoc")
        Try
            Dim hdr = ds.Tables(0).Rows(0)
            Dim woNo = CLng(Val(hdr("WoNo")))
            If woNo = 0 Then woNo = NextNumber("tblWoHdr", "WoNo")
            Dim key As New Dictionary(Of String, Object) From {{"@WoNo", woNo}}
            Db.Run("delete from tblWoDtl where WoNo = @WoNo; delete from tblWoHdr where WoNo = @WoNo", key)
            ' The sheet sends its confirmed cost as ConfimCost; the lookup reads it back as ConfirmCost.
            ' A sheet made from the IPO list, or found again, sends no OrderId: it keeps its first
            ' line's order, which the production entry's lookups join on.
            Dim orderId = Val(Field(hdr, "OrderId").ToString)
            If orderId = 0 AndAlso ds.Tables.Count > 1 AndAlso ds.Tables(1).Rows.Count > 0 Then orderId = Val(Field(ds.Tables(1).Rows(0), "OrderId").ToString)
            InsertRow("tblWoHdr", hdr, New Dictionary(Of String, Object) From {{"WoNo", woNo}, {"ConfirmCost", Val(Field(hdr, "ConfimCost").ToString)}, {"OrderId", orderId}})
            If ds.Tables.Count > 1 Then
                For Each r As DataRow In ds.Tables(1).Rows
                    InsertRow("tblWoDtl", r, New Dictionary(Of String, Object) From {{"WoNo", woNo}})
                Next
            End If
            MarkWorkOrders()
            Return woNo.ToString
        Catch ex As Exception
            Return ex.Message & "~"
        End Try
    End Function

    Public Shared Function WorkOrderDelete(ByVal c As SoapCall) As Object
        Db.Run("delete from tblWoDtl where WoNo = @WoNo; delete from tblWoHdr where WoNo = @WoNo", New Dictionary(Of String, Object) From {{"@WoNo", Val(c.Text("lngWoNo"))}})
        MarkWorkOrders()
        Return ""
    End Function

    Private Shared Sub MarkWorkOrders()
        Db.Run("update tblOrderDtl set WdQty = ifnull((select sum(Qty) from tblWoDtl w where w.OrderId = tblOrderDtl.OrderId), 0)", Nothing)
    End Sub

    ''' <summary>
    ''' A new factory order sheet of an IPO: a row a line and colour (OrderId, OrderNo, Color,
    ''' ColorId, FactoryPrice (the rate the line last went to a factory at, else the final price of its costing's factory costing), Buyer_Price, FacDelDt,
    ''' ShipDt, both dd/MM/yyyy) then a column a size holding what is assorted and not yet on a
    ''' sheet; tblSizeDtl the sizes.
    ''' </summary>
    Public Shared Function WorkOrderDetNew(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@Ipono", Val(c.Text("lngIpono"))}}
        Dim sizes = IpoSizes(key)
        Dim ds = Db.Run("select a.OrderId, o.OrderNo, a.Color, a.ColorId, coalesce((select max(w.Rate) from tblWoDtl w where w.OrderId = a.OrderId)," &
            " (select f.FinFactoryPrice from tblOrderHdr h join tblPreCostHdr p on p.CostNo = h.F_CostNo join tblFactoryCostHdr f on f.Ref_CostNo = p.CostSno" &
            " where h.IPONO = o.IPONO order by f.CostNo desc limit 1), 0) as FactoryPrice," &
            " o.Rate as Buyer_Price, ifnull(strftime('%d/%m/%Y', o.FacDelDt), '') as FacDelDt, ifnull(strftime('%d/%m/%Y', o.ShipDt), '') as ShipDt" & SizeColumns(sizes, "a.Qty - ifnull((select sum(w.Qty) from tblWoDtl w where w.OrderId = a.OrderId and w.ColorId = a.ColorId and w.SizeId = a.SizeId), 0)") &
            " from tblAssortDtl a join tblOrderDtl o on o.OrderId = a.OrderId where o.IpoNo = @Ipono group by a.OrderId, o.OrderNo, a.Color, a.ColorId order by o.OrderSLNo, min(a.ColorSlNo)", key)
        ds.Tables.Add(sizes)
        Return New Rows(ds)
    End Function

    ''' <summary>
    ''' A factory order sheet in its grid's rows: four a line and colour (1 what is assorted, 2 on
    ''' this sheet, 3 its allowance, 4 still to put on a sheet), each OrderId, OrderNo, Color,
    ''' ColorId, Rate, Allow, FacDelDt, then a column a size, then ShipDt and Buyer_Price (the dates
    ''' dd/MM/yyyy, "" where none); tblSizeDtl the sizes;
    ''' WoValidation what has been issued against the sheet.
    ''' </summary>
    Public Shared Function WorkOrderRet(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@Ipono", Val(c.Text("lngIpono"))}, {"@WoNo", Val(c.Text("lngWoNo"))}}
        Dim sizes = IpoSizes(key)
        Dim rows As String() = {"a.Qty", "ifnull(w.Qty, 0)", "ifnull(w.AllowQty, 0)", "a.Qty - ifnull((select sum(x.Qty) from tblWoDtl x where x.OrderId = a.OrderId and x.ColorId = a.ColorId and x.SizeId = a.SizeId), 0)"}
        Dim parts As New List(Of String)
        For i = 0 To 3
            parts.Add("select a.OrderId, case when " & i & " = 0 then o.OrderNo else '' end as OrderNo, a.Color, a.ColorId, max(ifnull(w.Rate, o.Rate)) as Rate, max(ifnull(w.Allow, 0)) as Allow," &
                " ifnull(strftime('%d/%m/%Y', max(w.Factory_Delivery_Date)), '') as FacDelDt" & SizeColumns(sizes, rows(i)) & ", ifnull(strftime('%d/%m/%Y', o.ShipDt), '') as ShipDt, o.Rate as Buyer_Price, o.OrderSLNo as Sort1, min(a.ColorSlNo) as Sort2, " & i & " as Sort3" &
                " from tblAssortDtl a join tblOrderDtl o on o.OrderId = a.OrderId left join tblWoDtl w on w.WoNo = @WoNo and w.OrderId = a.OrderId and w.ColorId = a.ColorId and w.SizeId = a.SizeId" &
                " where o.IpoNo = @Ipono group by a.OrderId, o.OrderNo, a.Color, a.ColorId")
        Next
        Dim ds = Db.Run(String.Join(" union all ", parts) & " order by Sort1, Sort2, Sort3;" &
            "select 0 as Fabiss, 0 as TrimIss, 0 as ProdIss, (select count(*) from tblWoHdr where Ipono = @Ipono and WoNo > @WoNo) as WoCount", key)
        ds.Tables(1).TableName = "WoValidation"
        ds.Tables.Add(sizes)
        Return New Rows(ds)
    End Function

    Private Shared Function IpoSizes(ByVal key As Dictionary(Of String, Object)) As DataTable
        Dim t = Db.Run("select a.ASize, a.SizeId from tblAssortDtl a join tblOrderDtl o on o.OrderId = a.OrderId where o.IpoNo = @Ipono group by a.SizeId, a.ASize order by min(a.SizeSlNo)", key).Tables(0)
        t.DataSet.Tables.Remove(t)
        t.TableName = "tblSizeDtl"
        Return t
    End Function

    ''' <summary>
    ''' A column a size (S1, S2, ...) summing the given quantity over the size's rows.
    ''' </summary>
    Private Shared Function SizeColumns(ByVal sizes As DataTable, ByVal quantity As String) As String
        Dim s = ""
        For i = 0 To sizes.Rows.Count - 1
            s &= ", sum(case when a.SizeId = " & CLng(sizes.Rows(i)("SizeId")) & " then " & quantity & " else 0 end) as S" & (i + 1)
        Next
        Return s
    End Function

    ''' <summary>
    ''' The first five tables of an IPO's printed sheets (frmBuyerOrder's order sheet, frmIPOReq's
    ''' requisitions): 0 the IPO, 1 its sizes, 2 its order lines, 3 a row a line and colour, 4 a
    ''' row a line, colour and size (every size, 0 where none).
    ''' </summary>
    Private Shared Function IpoSheet(ByVal key As Dictionary(Of String, Object)) As DataSet
        Const Lines = " from tblAssortDtl a join tblOrderDtl o on o.OrderId = a.OrderId where o.IPONO = @Ipono"
        Return Db.Run(
            "select h.IPONO as IpoNo, h.IPODt as IpoDt, ifnull((select group_concat(OrderNo, '/') from tblOrderDtl where IPONO = h.IPONO), '') as BuyerOrdNo," &
            " ifnull(b.Buyer,'') as Buyer, ifnull(cm.Company,'') as Company, h.F_EnqNo, h.StyleNo, ifnull(g.Garment,'') as Garment, h.TotalQty," &
            " ifnull((select Unit from tblOrderDtl where IPONO = h.IPONO limit 1), '') as Unit, h.Fabric, ifnull(s.Season,'') as Season, h.Label as Packing," &
            " h.Term1 as ShipSystem, ifnull((select ShipMode from tblOrderDtl where IPONO = h.IPONO limit 1), '') as Shipmode," &
            " ifnull((select min(ShipDt) from tblOrderDtl where IPONO = h.IPONO), h.PckDt) as DelDt, h.PckDt as ReqDt" &
            " from tblOrderHdr h left join tblBuyerMst b on b.BuyerId = h.BuyerId left join tblCompanyMst cm on cm.CompanyId = h.CompanyId" &
            " left join tblGarmentMst g on g.GarmentId = h.F_GarmentId left join tblSeasonMst s on s.SeasonId = h.F_SeasonId where h.IPONO = @Ipono;" &
            "select a.ASize as Sizes, a.SizeId" & Lines & " group by a.SizeId, a.ASize order by min(a.SizeSlNo);" &
            "select o.OrderId, o.OrderNo as AssortNo, o.ModelNo, o.Dest as Destination, o.ShipDt as Shipdt from tblOrderDtl o where o.IPONO = @Ipono order by o.OrderSLNo;" &
            "select a.OrderId, a.ColorId as Colorid, a.Color, ifnull(st.StylishDesc,'') as StylishDesc, sum(a.Qty) as Qty" &
            " from tblAssortDtl a join tblOrderDtl o on o.OrderId = a.OrderId left join tblStylishMst st on st.StylishId = o.StylishId where o.IPONO = @Ipono" &
            " group by a.OrderId, a.ColorId, a.Color, st.StylishDesc order by a.OrderId, min(a.ColorSlNo);" &
            "select c.OrderId, c.ColorId as Colorid, z.SizeId, ifnull((select sum(x.Qty) from tblAssortDtl x where x.OrderId = c.OrderId and x.ColorId = c.ColorId and x.SizeId = z.SizeId), 0) as Qty" &
            " from (select distinct a.OrderId, a.ColorId" & Lines & ") c, (select a.SizeId, min(a.SizeSlNo) as SizeSlNo" & Lines & " group by a.SizeId) z" &
            " order by c.OrderId, c.ColorId, z.SizeSlNo", key)
    End Function

    ''' <summary>
    ''' frmBuyerOrder's order sheet: IpoSheet, then 5 the lines' prices and 6 the IPO's
    ''' production processes (a blank row when there are none, as the sheet checks).
    ''' </summary>
    Public Shared Function OrderSheetPrinting(ByVal c As SoapCall) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@Ipono", Val(c.Text("LngIpono"))}}
        Dim ds = IpoSheet(key)
        For Each t As DataTable In Db.Run(
            "select ifnull(st.StylishDesc,'') as stylishDesc, o.Qty, o.Unit, o.Rate, o.Rate * o.Exchange_Rate as BuyerPrice" &
            " from tblOrderDtl o left join tblStylishMst st on st.StylishId = o.StylishId where o.IPONO = @Ipono" &
            " union all select '', 0, '', 0, 0 where not exists (select 1 from tblOrderDtl where IPONO = @Ipono) order by 1;" &
            "select '' as StylishDesc, '' as ProdName, '' as FromTorsatra", key).Tables.Cast(Of DataTable).ToList()
            t.DataSet.Tables.Remove(t)
            t.TableName = "Table" & ds.Tables.Count
            ds.Tables.Add(t)
        Next
        Return New Rows(ds)
    End Function

    ''' <summary>
    ''' frmIPOReq's fabric requisition: IpoSheet, then 5 the IPO's fabric specification.
    ''' </summary>
    Public Shared Function FabricReqPrinting(ByVal c As SoapCall) As Object
        Return IpoRequisition(c, "select ifnull(f.ItemCode,'') as fabric, ifnull(f.GSM,'') as Gsm, ifnull(fc.ColorDesc, s.Color) as Color, ifnull(cl.ColorDesc,'') as Gar_Color, s.Cons, s.Estimate as Qty," &
            " s.Source, s.Allow, s.Amount, ifnull(u.UOMCode, s.Unit) as UOMCode, s.FabReqDt as RequiredDate" &
            " from tblFabSpec s left join tblOrderDtl o on o.OrderId = s.OrderId left join tblFabricMst f on f.FabId = s.FabId left join tblColorMst fc on fc.ColorId = s.Fabric_ColorId" &
            " left join tblColorMst cl on cl.ColorId = s.Garment_ColorId left join tblUOMMst u on u.UOMId = s.Qty_UOMID where s.Ipono = @Ipono or o.IPONO = @Ipono order by s.InsertId")
    End Function

    ''' <summary>
    ''' frmIPOReq's trim requisition: IpoSheet, then 5 the IPO's trim specification.
    ''' </summary>
    Public Shared Function TrimReqPrinting(ByVal c As SoapCall) As Object
        Return IpoRequisition(c, "select s.ItemDesc, s.ITSize as Quality, s.ITColor as Color, ifnull(sz.Sizes,'') as GarSize, s.ITStyle as Ref, s.Cons, s.Estimate as Qty," &
            " s.Source, s.Allow, s.Amount, ifnull(u.UOMCode, s.Unit) as UOMCode, s.TrimReqDt as RequiredDate" &
            " from tblTrimSpec s left join tblSizeMst sz on sz.SizeId = s.Garment_SizeId left join tblUOMMst u on u.UOMId = s.Qty_UOMID" &
            " where s.Ipono = @Ipono order by s.Slno")
    End Function

    Private Shared Function IpoRequisition(ByVal c As SoapCall, ByVal items As String) As Object
        Dim key As New Dictionary(Of String, Object) From {{"@Ipono", Val(c.Text("LngIpono"))}}
        Dim ds = IpoSheet(key)
        Dim t = Db.Run(items, key).Tables(0)
        t.DataSet.Tables.Remove(t)
        If t.Rows.Count = 0 Then t.Rows.Add(t.NewRow)
        t.TableName = "Table5"
        ds.Tables.Add(t)
        Return New Rows(ds)
    End Function

    ''' <summary>
    ''' frmBuyerOrder's order sheet print: the IPO's picture (SamplePict); the argument is the IPO.
    ''' </summary>
    Public Shared Function ImagePrint(ByVal c As SoapCall) As Object
        Return Db.Run("select i.ImageData as SamplePict from tblImageMst i join tblOrderHdr h on h.F_ImageId = i.ImageId where h.IPONO = @Ipono",
                      New Dictionary(Of String, Object) From {{"@Ipono", Val(c.Text("lngCostno"))}})
    End Function

    ''' <summary>
    ''' frmBuyerOrder, when an IPO is booked from a costing: the costing's production processes,
    ''' then a one-row table naming them as the order's process list (tblOrderProcMst) that its
    ''' Process button shows and its save sends.
    ''' </summary>
    Public Shared Function RetrieveProcessName(ByVal c As SoapCall) As Object
        Return Db.Run("select p.ProdProcessId, p.Process as ProdName, p.StylishId, ifnull(st.StylishDesc,'') as StylishDesc, p.FromTorsatra, p.Slno" &
                      " from tblPreCostProcessDtl p left join tblStylishMst st on st.StylishId = p.StylishId where p.CostNo = @CostNo order by p.Slno;" &
                      "select 'tblOrderProcMst'", New Dictionary(Of String, Object) From {{"@CostNo", Val(c.Text("CostNo"))}})
    End Function

    ''' <summary>
    ''' A value of the sent row; a DataSet's XML leaves out empty values.
    ''' </summary>
    Private Shared Function Field(ByVal r As DataRow, ByVal name As String) As Object
        Return If(r.Table.Columns.Contains(name), r(name), DBNull.Value)
    End Function

    Private Shared Function NextNumber(ByVal table As String, ByVal column As String) As Long
        Return CLng(Db.Run("select ifnull(max(" & column & "),0) + 1 from " & table, Nothing).Tables(0).Rows(0)(0))
    End Function

    ''' <summary>
    ''' Inserts the row's columns that the table has (the values of fixed overriding them); an
    ''' eight-digit date (yyyyMMdd) of a date column (…Dt, …Date) is kept as yyyy-MM-dd.
    ''' </summary>
    Private Shared Sub InsertRow(ByVal table As String, ByVal r As DataRow, ByVal fixedValues As Dictionary(Of String, Object))
        Dim cols = Db.Run("pragma table_info(" & table & ")", Nothing).Tables(0)
        fixedValues = New Dictionary(Of String, Object)(fixedValues, StringComparer.OrdinalIgnoreCase)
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
                If (name.EndsWith("Dt") OrElse name.EndsWith("Date")) AndAlso name <> "DelDt" AndAlso Regex.IsMatch(CStr(value), "^\d{8}$") Then
                    value = CStr(value).Substring(0, 4) & "-" & CStr(value).Substring(4, 2) & "-" & CStr(value).Substring(6, 2)
                End If
            End If
            names.Add("[" & name & "]")
            values("@p" & values.Count) = value
        Next
        Db.Run("insert into [" & table & "] (" & String.Join(",", names) & ") values (" & String.Join(",", values.Keys) & ")", values)
    End Sub

End Class
