-- Booked Order Detail (FormBookedOrder, Tag Booked): the booked order lines with their IPO and
-- masters; @StrCond is the screen's condition on them (O); @WithImage is not kept.
select O.IPONO as IpoNo, strftime('%d/%m/%Y', O.IPODt) as IpoDt, O.OrderNo, O.Company, O.Buyer, O.BuyerGroup, O.StyleNo,
       O.Style, O.ArtNo, O.ModelNo, O.Garment, O.Season, O.Division, O.Country, O.Qty, O.Rate, O.Curr,
       O.Qty * O.Rate as Amount, O.ShipMode, strftime('%d/%m/%Y', O.ShipDt) as ShipDt, O.UserName as Merchandiser
  from (select Q.*, D.ShipMode from QryBookedOrders Q join tblOrderDtl D on D.OrderId = Q.OrderId) O
 where 1 = 1 {@StrCond}
 order by O.IPONO, O.OrderNo;
