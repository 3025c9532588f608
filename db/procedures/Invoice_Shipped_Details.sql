-- The Sales Register's shipped lines (FormSalesTrackerReport: sheet 2 for the invoice double
-- clicked, sheet 3 for all the invoices loaded) of the invoices that @StrInvoiceId picks
-- (" And H.InvoiceId ..." on the invoice header H). 0 and 1 hold the same rows, a line an invoiced
-- order line: 0 its ids, 1 its invoice, buyer, order, the pieces shipped, the buyer's price, the
-- value in the invoice's currency and, at its rate, in US dollars.
drop table if exists temp.ShippedDetails;
create temp table ShippedDetails as
select H.InvoiceId, L.OrderId, H.InvoiceNo, ifnull(strftime('%d/%m/%Y', H.InvoiceDate),'') as InvoiceDate,
       ifnull(B.Buyer,'') as Customer, L.IPONO as IPono, L.Style as StyleNo, L.OrderNo,
       ifnull(strftime('%d/%m/%Y', L.OrderDt),'') as OrderDt, L.ArtNo, L.ModelNo, ifnull(strftime('%d/%m/%Y', L.ShipDt),'') as Ship_Date,
       L.Shipped_Qty as Shipped_QTY, L.Buyer_Price, H.Currency, L.Shipped_Qty * L.Buyer_Price as Invoice_Value,
       H.ExRate as Exchange_Rate, L.Shipped_Qty * L.Buyer_Price * H.ExRate as Invoice_Value_USD
  from tblCommercialInvoiceHdr H join QryCommercialInvoiceLines L on L.InvoiceId = H.InvoiceId
  left join tblBuyerMst B on B.BuyerId = H.BuyerId
 where 1 = 1 {@StrInvoiceId}
 order by H.InvoiceDate, H.InvoiceId, L.OrderNo;
select InvoiceId, OrderId from ShippedDetails;
select * from ShippedDetails;
