-- The order lines a supplier PI can be raised for, with the factory that makes them (its work
-- order); @Strcond is the screen's own condition on OD (tblOrderDtl) and D (tblWoHdr).
select OD.IPONO as IpoNo, OD.OrderId, ifnull(G.AccName, '') as Factory, ifnull(OD.Style, '') as Style,
       ifnull(OD.ArtNo, '') as ArtNo, OD.OrderNo, ifnull(strftime('%d/%m/%Y', OD.OrderDt), '') as OrderDt,
       ifnull(strftime('%d/%m/%Y', OD.ShipDt), '') as ShipDate, OD.Qty, OD.Rate, OD.Curr
  from tblOrderDtl OD
  left join tblWoHdr D on D.OrderId = OD.OrderId
  left join tblGenMst G on G.AccId = D.UnitId
 where 1 = 1 {@Strcond}
 order by OD.IPONO, OD.OrderId;
