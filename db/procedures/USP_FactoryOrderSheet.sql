-- Factory Order Report (FormFactoryOrderSheet): a row a work order and order line with its
-- factory (G) and quantities; @StrCond is the screen's condition on O, G and VWH.
select VWH.WoNo, strftime('%d/%m/%Y', VWH.WoDt) as WoDt, O.IPONO as Ipono, O.OrderNo, O.Buyer, O.StyleNo, O.Garment,
       G.AccName as Factory, O.Qty as OrderQty, VWH.WoQty, VWH.Rate, VWH.WoQty * VWH.Rate as Amount,
       strftime('%d/%m/%Y', VWH.FacDelDate) as FacDelDate, O.Closed
  from (select W.WoNo, W.WoDt, W.UnitId, D.OrderId, sum(D.Qty) as WoQty, max(D.Rate) as Rate, max(D.Factory_Delivery_Date) as FacDelDate
          from tblWoHdr W join tblWoDtl D on D.WoNo = W.WoNo group by W.WoNo, W.WoDt, W.UnitId, D.OrderId) VWH
  join QryBookedOrders O on O.OrderId = VWH.OrderId left join tblGenMst G on G.AccId = VWH.UnitId
 where 1 = 1 {@StrCond}
 order by VWH.WoNo, O.OrderNo;
