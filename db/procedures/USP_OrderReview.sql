-- The order lines that FrmReportSelNew lists (Order Closing, Order Cancelling, Order Review,
-- Order Reconciliation), @StrCond being the screen's condition on them (Q.CompanyId, Q.BuyerId,
-- ShipDt, Closed, ...); then the invoice numbers of each line, which no invoice here gives.
select OrderId, IPONO, OrderNo, Style, CompanyId, BuyerId, GarmentId, SeasonId, Buyer, Garment, Season, OrderDt,
       ifnull(strftime('%d/%m/%Y', ShipDt),'') as ShipDt, ShipMode, Qty, ShipQty, PendingValue, Closed, Cancelled, OrderType, ORRFlag,
       '' as InvoiceNo
from QryOrderReview as Q where 1 = 1 {@StrCond} order by IPONO, OrderId;
select OrderId, '' as InvoiceNo from QryOrderReview as Q where 1 = 1 {@StrCond};
