-- Orders: the buyer order (IPO) header, its order lines, their country split and instructions.
create table tblOrderHdr (
  IpoNo integer primary key, CompanyId integer, BuyerId integer, IPODt text, PckDt text,
  UserId integer, TotalQty integer default 0, WithLc text default 'N', OrderType text default 'B',
  Term1 text default '', Term2 text default '', IsAmend text default 'N', GarmentType text default 'W',
  Sample text default '', Label text default '', Amendby text default '', AmendReason text default '',
  F_GarmentId integer default 0, F_SeasonId integer default 0, StyleNo text default '', Fabric text default '',
  F_ImageId integer default 0, F_CostNo integer default 0, F_EnqNo integer default 0, F_SampleNo integer default 0,
  Composition_Id integer default 0, Division_Id integer default 0, SCountryId integer default 0,
  Approved text default 'N', Closed text default 'N');
create table tblOrderDtl (
  OrderId integer primary key, IpoNo integer, CompanyId integer, BuyerId integer, CountryId integer default 0,
  OrderNo text, ModelNo text default '', ArtNo text default '', Qty integer default 0, Rate real default 0,
  Costno integer default 0, SampleNo integer default 0, Exchange_Rate real default 0, Curr text default '',
  Unit text default '', ShipMode text default '', OrderDt text, ShipDt text, FacDelDt text default '19000101',
  Dest text default '', CatCode text default '', IsAmend text default 'N', OrderSLNo integer,
  FabLockDt text, TrimLockDt text, GarmentDesc text default '', StylishId integer default 0,
  Assorted text default 'N', Cancelled text default 'N', Closed text default 'N');
create table tblOrderCountryDtl (
  IPONO integer, CountryID integer, Dest text default '', Rate real default 0, nQty integer default 0,
  OrderSLNO integer, ConSLNo integer, DelDt text default '', Remarks text default '');
create table tblInstDtl (IPONO integer, Inst text default '', InsType text default 'S', SlNo integer);
