-- Pending Order Detail (FormBookedOrder, Tag Pending): the order lines not yet shipped in full,
-- with what is left to ship; @StrCond is the screen's condition on them (O).
select O.IPONO as IpoNo, O.OrderNo, O.Company, O.Buyer, O.StyleNo, O.Style, O.Garment, O.Season, O.Country,
       O.Qty, O.ShipQty, O.Qty - O.ShipQty as PendingQty, O.Rate, O.Curr, (O.Qty - O.ShipQty) * O.Rate as PendingValue,
       O.ShipMode, strftime('%d/%m/%Y', O.ShipDt) as ShipDt, strftime('%d/%m/%Y', O.FacDelDt) as FacDelDt
  from (select Q.*, D.ShipMode from QryBookedOrders Q join tblOrderDtl D on D.OrderId = Q.OrderId) O
 where O.Qty - O.ShipQty > 0 and O.Cancelled = 'N' {@StrCond}
 order by O.ShipDt, O.IPONO;
