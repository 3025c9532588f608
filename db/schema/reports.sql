-- The report selection screens (FrmReportSel, FrmReportSelNew): the order lines as their order
-- review lists them (USP_OrderReview), the shipped quantity being the line's own and the pending
-- value what is left to ship at its rate.
create view QryOrderReview AS
SELECT D.OrderId, D.IPONO, D.OrderNo, D.Style, D.CompanyId, D.BuyerId, D.GarmentId, D.SeasonId,
       ifnull(B.Buyer,'') AS Buyer, ifnull(G.Garment,'') AS Garment, ifnull(S.Season,'') AS Season,
       ifnull(strftime('%d/%m/%Y', D.OrderDt),'') AS OrderDt, D.ShipDt AS ShipDt, ifnull(D.ShipMode,'') AS ShipMode,
       D.Qty, ifnull(D.ShipQty,0) AS ShipQty, (D.Qty - ifnull(D.ShipQty,0)) * ifnull(D.Rate,0) AS PendingValue,
       ifnull(D.Closed,'N') AS Closed, ifnull(D.Cancelled,'N') AS Cancelled, ifnull(H.OrderType,'') AS OrderType,
       'N' AS ORRFlag
FROM tblOrderDtl D
JOIN tblOrderHdr H ON H.IPONO = D.IPONO
LEFT JOIN tblBuyerMst B ON B.BuyerId = D.BuyerId
LEFT JOIN tblGarmentMst G ON G.GarmentId = D.GarmentId
LEFT JOIN tblSeasonMst S ON S.SeasonId = D.SeasonId;

-- M I S > Pending Order Detail, Format 2 (Proc_Pending, Proc_Pending_Openning): each booked order
-- line not cancelled, by the year and month it ships, with what it orders and what is shipped of
-- it (the pieces its commercial invoices ship, or the line's own shipped count where that is more)
-- and what is left to ship (Balance); ClosedBalance is what is left of a closed line.
create view QryPendingOrderLines AS
SELECT L.*, L.Qty - L.Shipped AS Balance, CASE L.Closed WHEN 'Y' THEN L.Qty - L.Shipped ELSE 0 END AS ClosedBalance
FROM (SELECT D.CompanyId, strftime('%Y%m%d', D.ShipDt) AS ShipYMD, cast(strftime('%Y', D.ShipDt) AS integer) AS Shipped_Year,
             strftime('%m', D.ShipDt) AS MonthNo, substr('JanFebMarAprMayJunJulAugSepOctNovDec', strftime('%m', D.ShipDt) * 3 - 2, 3) AS Shipped_Month,
             D.Qty, ifnull(D.Rate,0.0) AS Rate, D.Closed,
             max(ifnull(D.ShipQty,0), ifnull((SELECT sum(I.Shipped_Qty) FROM tblCommercialInvoiceDtl I WHERE I.OrderId = D.OrderId),0)) AS Shipped
      FROM tblOrderDtl D
      WHERE D.Cancelled = 'N') L;

-- An order's costing (the order line's CostNo): the cost of a piece in fabric, trims, process and
-- other expenses, which the Cost Estimation report multiplies by the ordered quantity.
create table tblCostHdr (
    CostNo INTEGER PRIMARY KEY,
    FabricCost REAL DEFAULT 0,
    TrimCost REAL DEFAULT 0,
    ProcessCost REAL DEFAULT 0,
    OthExp REAL DEFAULT 0,
    SampPic BLOB
);
