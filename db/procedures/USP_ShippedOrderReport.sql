-- Shipped Order Detail (FormBookedOrder, Tag SOR): 0 the order lines shipped in part or in full
-- (OD, with @StrCond the screen's condition on them), 1 their IPOs' invoices: the program keeps
-- no invoices, so their numbers and dates are blank.
drop view if exists temp.ShippedLines;
create temp view ShippedLines as
select OD.IPONO as Ipono, strftime('%d/%m/%Y', OD.IPODt) as IpoDt, OD.OrderNo, OD.Company, OD.Buyer, OD.StyleNo, OD.Style,
       OD.Garment, OD.Season, OD.Country, OD.Qty, OD.ShipQty, OD.Qty - OD.ShipQty as BalanceQty, OD.Rate, OD.Curr,
       OD.ShipQty * OD.Rate as ShipValue, OD.ShipMode, strftime('%d/%m/%Y', OD.ShipDt) as ShipDt, '' as InvoiceNo, '' as InvoiceDate
  from (select Q.*, D.ShipMode from QryBookedOrders Q join tblOrderDtl D on D.OrderId = Q.OrderId) OD
 where OD.ShipQty > 0 {@StrCond};
select * from ShippedLines order by Ipono, OrderNo;
select distinct Ipono as IPONo, InvoiceNo, InvoiceDate from ShippedLines;
