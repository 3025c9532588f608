-- Monthly Ordered and Shipped (FormOrderStatus): the order lines (OD) by buyer, factory (G, the
-- unit of their work orders) and shipment month. 0 the buyers, 1 the factories' months, 2 a row a buyer,
-- factory and month with the quantities and values ordered and shipped, 3 the factories, 4 the
-- buyers' factories. @StrCond is the screen's condition on OD, H and G.
drop view if exists temp.OrderShipSummary;
create temp view OrderShipSummary as
select OD.BuyerId, ifnull(B.Buyer,'') as buyer, ifnull(G.AccId,0) as FactoryId, ifnull(G.AccName,'') as Factory,
       cast(strftime('%m', OD.ShipDt) as integer) as Month, cast(strftime('%Y', OD.ShipDt) as integer) as Year,
       sum(OD.Qty) as OrderQty, sum(OD.Qty * OD.Rate) as Order_Value, sum(OD.ShipQty) as ShipQty, sum(OD.ShipQty * OD.Rate) as ShipValue
  from tblOrderDtl OD join tblOrderHdr H on H.IPONO = OD.IPONO left join tblBuyerMst B on B.BuyerId = OD.BuyerId
  left join (select distinct d.OrderId, w.UnitId from tblWoDtl d join tblWoHdr w on w.WoNo = d.WoNo) W on W.OrderId = OD.OrderId
  left join tblGenMst G on G.AccId = W.UnitId
 where 1 = 1 {@StrCond}
 group by OD.BuyerId, B.Buyer, G.AccId, G.AccName, strftime('%Y', OD.ShipDt), strftime('%m', OD.ShipDt);
select distinct BuyerId, buyer from OrderShipSummary order by buyer;
select distinct FactoryId, Month, Year from OrderShipSummary order by Year, Month;
select * from OrderShipSummary order by buyer, Factory, Year, Month;
select distinct FactoryId, Factory from OrderShipSummary order by Factory;
select distinct BuyerId, FactoryId from OrderShipSummary;
