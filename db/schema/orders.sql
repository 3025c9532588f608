-- The buyer orders (an IPO header, its order lines and their country split) and the views over
-- them that the order lookups (IPOHelp and the others of clsGblSearch) read.

create table tblOrderHdr (
    IPONO INTEGER PRIMARY KEY,
    IPODt TEXT,
    PckDt TEXT,
    CompanyId INTEGER,
    BuyerId INTEGER,
    UserId INTEGER,
    TotalQty INTEGER DEFAULT 0,
    WithLc TEXT,
    OrderType TEXT,
    Term1 TEXT,
    Term2 TEXT,
    IsAmend TEXT,
    GarmentType TEXT,
    Sample TEXT,
    SampleTypeId INTEGER DEFAULT 0,
    Label TEXT,
    Amendby TEXT,
    AmendReason TEXT,
    F_GarmentId INTEGER,
    F_SeasonId INTEGER,
    StyleNo TEXT,
    Fabric TEXT,
    F_ImageId INTEGER,
    F_CostNo INTEGER DEFAULT 0,
    F_EnqNo INTEGER DEFAULT 0,
    F_SampleNo INTEGER DEFAULT 0,
    Composition_Id INTEGER,
    Division_Id INTEGER,
    TAStatus TEXT DEFAULT 'N',
    SCountryId INTEGER
);

create table tblOrderDtl (
    OrderId INTEGER PRIMARY KEY,
    IPONO INTEGER,
    CompanyId INTEGER,
    BuyerId INTEGER,
    CountryId INTEGER,
    GarmentId INTEGER,
    SeasonId INTEGER,
    OrderNo TEXT,
    ModelNo TEXT,
    ArtNo TEXT,
    Style TEXT,
    GarmentDesc TEXT,
    Qty INTEGER DEFAULT 0,
    ShipQty INTEGER DEFAULT 0,
    WdQty INTEGER DEFAULT 0,
    Rate REAL DEFAULT 0,
    CostNo INTEGER DEFAULT 0,
    SampleNo INTEGER DEFAULT 0,
    Exchange_Rate REAL DEFAULT 1,
    Curr TEXT,
    Unit TEXT,
    ShipMode TEXT,
    OrderDt TEXT,
    ShipDt TEXT,
    FacDelDt TEXT,
    Dest TEXT,
    CatCode TEXT,
    IsAmend TEXT,
    OrderSLNo INTEGER,
    FabLockDt TEXT,
    TrimLockDt TEXT,
    StylishId INTEGER,
    FabSpec TEXT DEFAULT 'N',
    TrimSpec TEXT DEFAULT 'N',
    PropSpec TEXT DEFAULT 'N',
    Assorted TEXT DEFAULT 'N',
    BudgetFlag TEXT DEFAULT 'N',
    Closed TEXT DEFAULT 'N',
    Cancelled TEXT DEFAULT 'N'
);

-- The quantity of an order line that goes to each country.
create table tblOrderCountryDtl (
    IPONO INTEGER,
    OrderSLNo INTEGER,
    ConSLNo INTEGER,
    CountryId INTEGER,
    Dest TEXT,
    Rate REAL DEFAULT 0,
    nQty INTEGER DEFAULT 0,
    DelDt TEXT,
    Remarks TEXT
);

-- Each order line with its IPO header and the names of its buyer, company, garment, season,
-- country, division, sample type, buyer group and merchandiser.
create view QryBookedOrders AS
SELECT D.OrderId, D.IPONO, D.OrderNo, D.ModelNo, D.ArtNo, D.Style, H.StyleNo, H.IPODt, D.OrderDt,
       D.ShipDt, D.FacDelDt, D.Qty, D.ShipQty, D.WdQty, D.Rate, D.Curr, D.Exchange_Rate AS Exchange,
       D.CostNo, D.FabSpec, D.TrimSpec, D.PropSpec, D.FabLockDt, D.TrimLockDt, D.Assorted,
       D.Closed, D.Cancelled, H.OrderType, H.GarmentType, H.Sample,
       D.CompanyId, C.Company, D.BuyerId, B.Buyer, B.ShCode AS BShCode,
       B.GBuyerId AS BuyerGroupId, G.Buyer AS BuyerGroup,
       D.GarmentId, GM.Garment, D.SeasonId, S.Season, D.CountryId, CO.Country,
       H.Division_Id, DV.Division, H.SampleTypeId, ST.SampleType, H.UserId, U.UserName
FROM tblOrderDtl D
JOIN tblOrderHdr H ON H.IPONO = D.IPONO
LEFT JOIN tblCompanyMst C ON C.CompanyId = D.CompanyId
LEFT JOIN tblBuyerMst B ON B.BuyerId = D.BuyerId
LEFT JOIN tblBuyerMst G ON G.BuyerId = B.GBuyerId
LEFT JOIN tblGarmentMst GM ON GM.GarmentId = D.GarmentId
LEFT JOIN tblSeasonMst S ON S.SeasonId = D.SeasonId
LEFT JOIN tblCountryMst CO ON CO.CountryId = D.CountryId
LEFT JOIN tblDivMst DV ON DV.DivId = H.Division_Id
LEFT JOIN tblSampleTypeMst ST ON ST.STypeId = H.SampleTypeId
LEFT JOIN tblUserMst U ON U.UserId = H.UserId;

-- An IPO header with its company, division and merchandiser, and the costing and sample it was
-- booked from.
create view QryBookedOrderHeader AS
SELECT H.IPONO, H.CompanyId, C.Company, H.F_CostNo AS CostNo, H.F_CostNo AS CostsNo,
       H.F_SampleNo, H.F_SampleNo AS SampleSNo, DV.Division, U.UserName AS Merchandiser
FROM tblOrderHdr H
LEFT JOIN tblCompanyMst C ON C.CompanyId = H.CompanyId
LEFT JOIN tblDivMst DV ON DV.DivId = H.Division_Id
LEFT JOIN tblUserMst U ON U.UserId = H.UserId;

-- Each country's share of an order line.
create view QryCountryOrders AS
SELECT D.OrderId, D.IPONO, D.OrderNo, D.Style, D.ArtNo, D.OrderSLNo, CD.ConSLNo, CD.CountryId,
       CO.Country, CD.Dest, CD.Rate, CD.nQty AS OrderQty, CD.DelDt, D.Curr, D.CompanyId, C.Company,
       D.BuyerId, B.Buyer, GM.Garment, S.Season
FROM tblOrderCountryDtl CD
JOIN tblOrderDtl D ON D.IPONO = CD.IPONO AND D.OrderSLNo = CD.OrderSLNo
LEFT JOIN tblCountryMst CO ON CO.CountryId = CD.CountryId
LEFT JOIN tblCompanyMst C ON C.CompanyId = D.CompanyId
LEFT JOIN tblBuyerMst B ON B.BuyerId = D.BuyerId
LEFT JOIN tblGarmentMst GM ON GM.GarmentId = D.GarmentId
LEFT JOIN tblSeasonMst S ON S.SeasonId = D.SeasonId;

create view IPOStyleView AS
SELECT DISTINCT IPONO, Style FROM tblOrderDtl;
