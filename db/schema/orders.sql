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
    SCountryId INTEGER,
    S_FabSpec TEXT DEFAULT 'N',
    S_TrimSpec TEXT DEFAULT 'N'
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
    AssortQty INTEGER DEFAULT 0,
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
    Cancelled TEXT DEFAULT 'N',
    LCRequestStatus TEXT DEFAULT 'N'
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
SELECT D.OrderId, D.IPONO, D.OrderNo, D.OrderSLNo, D.ModelNo, D.ArtNo, D.Style, H.StyleNo, H.IPODt, D.OrderDt,
       D.ShipDt, D.FacDelDt, D.Qty, D.ShipQty, D.WdQty, D.Rate, D.Curr, D.Exchange_Rate AS Exchange,
       D.CostNo, D.FabSpec, D.TrimSpec, D.PropSpec, D.FabLockDt, D.TrimLockDt, D.Assorted,
       D.Closed, D.Cancelled, D.LCRequestStatus, H.OrderType, H.GarmentType, H.Sample,
       ifnull((SELECT sum(A.Qty) FROM tblAssortDtl A WHERE A.OrderId = D.OrderId), 0) AS AssortQty,
       D.CompanyId, ifnull(C.Company,'') AS Company, D.BuyerId, ifnull(B.Buyer,'') AS Buyer, ifnull(B.ShCode,'') AS BShCode,
       B.GBuyerId AS BuyerGroupId, ifnull(G.Buyer,'') AS BuyerGroup,
       D.GarmentId, ifnull(GM.Garment,'') AS Garment, D.SeasonId, ifnull(S.Season,'') AS Season, D.CountryId, ifnull(CO.Country,'') AS Country,
       H.Division_Id, ifnull(DV.Division,'') AS Division, H.SampleTypeId, ifnull(ST.SampleType,'') AS SampleType, H.UserId, ifnull(U.UserName,'') AS UserName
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
       H.F_SampleNo, H.F_SampleNo AS SampleSNo, DV.Division, U.UserName AS Merchandiser,
       H.StyleNo AS Style, ifnull(GM.Garment,'') AS Garment, ifnull(S.Season,'') AS Season, ifnull(B.Buyer,'') AS Buyer,
       H.BuyerId, H.UserId
FROM tblOrderHdr H
LEFT JOIN tblCompanyMst C ON C.CompanyId = H.CompanyId
LEFT JOIN tblDivMst DV ON DV.DivId = H.Division_Id
LEFT JOIN tblUserMst U ON U.UserId = H.UserId
LEFT JOIN tblGarmentMst GM ON GM.GarmentId = H.F_GarmentId
LEFT JOIN tblSeasonMst S ON S.SeasonId = H.F_SeasonId
LEFT JOIN tblBuyerMst B ON B.BuyerId = H.BuyerId;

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

-- The packing and special instructions of an IPO.
create table tblInstDtl (IPONO integer, Inst text default '', InsType text default 'S', SlNo integer);
-- The production processes of an IPO that frmBuyerOrder's Process picks, a row a process.
create table tblOrderProcMst (Ipono integer, ProdProcessId integer, StylishId integer default 0, FromTorsatra text default 'N', Slno integer);
-- The assortment of an order line (or of one country's share of it, OrderSlno and ConSlno): a row a
-- colour (tblAssortHdr), a row a colour and size (tblAssortDtl).
create table tblAssortHdr (
  AssortId integer primary key, OrderId integer, Color text default '', ColorSlNo integer, Qty integer default 0,
  OrderQty integer default 0, Allow float default 0, AssortType text default 'S', Rate float default 0, ColorId integer default 0,
  OrderSlno integer default 0, ConSlno integer default 0, Ipono integer default 0, CancelQty integer default 0,
  HoldQty integer default 0, ShipQty integer default 0);
create table tblAssortDtl (
  AssortId integer, OrderId integer, Color text default '', ColorSlNo integer, Qty integer default 0,
  OrderQty integer default 0, ASize text default '', SizeSlNo integer, Ratio integer default 0,
  ColorId integer default 0, SizeId integer default 0, OrderSlno integer default 0, ConSlno integer default 0);
-- The fabric and trim specification of an order line, a row an item.
create table tblFabSpec (
  InsertId integer primary key, SpNo integer, OrderId integer, Approved text default 'N', Cons float default 0,
  FabId integer default 0, Color text default '', Pos text default '', QtyPcs integer default 0, Estimate float default 0,
  VendorId integer default 0, Remarks text default '', ProcessText text default '', Process text default '',
  Source text default '', Allow float default 0, Emb text default '', EmbText text default '', Printing text default '',
  PrintingText text default '', Bleach text default '', BleachText text default '', FabReqDt text default '',
  TypeId integer default 0, ContentId integer default 0, Width text default '', WidthUnit text default '',
  CountId integer default 0, Reference text default '', Design text default '', Unit text default '',
  UserCode text default '', WeavenId integer default 0, SpecType text default 'F', ReqRcd text default 'N',
  Ipono integer default 0, Fabric_ColorId integer default 0, Ref1 text default '', StylishId integer default 0,
  Garment_ColorId integer default 0, Garment_SizeId integer default 0, Qty_UOMID integer default 0, Rate float default 0,
  Rate_UOMId integer default 0, Amount float default 0, Currc text default '', SuppliedBy text default '',
  FabReqMadeDt text default '');
create table tblTrimSpec (
  InsertId integer primary key, Spno integer, Ipono integer default 0, OrderId integer, Approved text default 'N',
  TrimId integer default 0, ItemDesc text default '', ITSize text default '', ITColor text default '',
  ItemType text default '', ITStyle text default '', StylishId integer default 0, Garment_ColorId integer default 0,
  Garment_SizeId integer default 0, Color text default '', ASize text default '', QtyPcs integer default 0,
  Cons float default 0, Cons_UOMId integer default 0, Allow float default 0, Estimate float default 0,
  Qty_UOMID integer default 0, Rate float default 0, Rate_UOMId integer default 0, Amount float default 0,
  Currc text default '', Source text default '', SuppliedBy text default '', VendorId integer default 0,
  Remarks text default '', Type text default '', Process text default '', ProcessText text default '',
  Unit text default '', Divide float default 0, TrimReqMadeDt text default '', TrimReqDt text default '',
  Slno integer default 0, ReqRcd text default 'N', Ordered float default 0);
-- The factory order sheet (work order) of an IPO: its header and its colour and size quantities.
create table tblWoHdr (
  WoNo integer primary key, OrderId integer default 0, Ipono integer default 0, WoDt text, UnitId integer default 0,
  DelDt text default '19000101', WoQty integer default 0, DeliverId integer default 0, Type text default '',
  DeliverIDT integer default 0, TypeT text default '', Mode text default '', SuppCostNo integer default 0,
  ConfimCost float default 0, LotClose text default 'N', Started text default 'N', LCMade text default 'N',
  ConfirmCost float default 0);
create table tblWoDtl (
  WoNo integer, OrderId integer, ColorSlNo integer, SizeSlNo integer, Allow float default 0, Rate float default 0,
  Color text default '', ColorId integer default 0, RowType integer default 0, Qty integer default 0,
  AllowQty integer default 0, ASize text default '', SizeId integer default 0, WoQty integer default 0,
  Factory_Delivery_Date text default '');
-- The fabric descriptions (type, content, GSM) the buyer order offers for its Fabric.
create view ViewFabricTypeContentGSM as
select distinct trim(ifnull(T.ItemType,'') || ' ' || ifnull(C.Content,'') || ' ' || ifnull(F.GSM,'')) as Fabric
  from tblFabricMst F left join tblTypeMst T on T.TypeId = F.TypeId left join tblContentMst C on C.ContentId = F.ContentId;
-- The trim specifications (SpNo) that a trim purchase has drawn on: such a spec cannot be deleted.
create view TransactionVTrimSpec as select SPNO as id from tblTrimPurDtl where SPNO <> 0;
