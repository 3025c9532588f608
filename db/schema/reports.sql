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
