-- Factory Order Report with summary (FormFactoryOrderSheet): 0 a row an IPO and factory with its
-- work order quantities (OrderNos filled in by the screen), 1 the IPO's order numbers.
select O.IPONO as Ipono, O.Buyer, O.StyleNo, G.AccName as Factory, sum(VWH.WoQty) as WoQty,
       sum(VWH.WoQty * VWH.Rate) as Amount, '' as OrderNos
  from (select W.WoNo, W.UnitId, D.OrderId, sum(D.Qty) as WoQty, max(D.Rate) as Rate, max(D.Factory_Delivery_Date) as FacDelDate
          from tblWoHdr W join tblWoDtl D on D.WoNo = W.WoNo group by W.WoNo, W.UnitId, D.OrderId) VWH
  join QryBookedOrders O on O.OrderId = VWH.OrderId left join tblGenMst G on G.AccId = VWH.UnitId
 where 1 = 1 {@StrCond}
 group by O.IPONO, O.Buyer, O.StyleNo, G.AccName
 order by O.IPONO;
select distinct O.IPONO as IPONo, O.OrderNo
  from tblWoDtl D join QryBookedOrders O on O.OrderId = D.OrderId;
