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
-- The assortment of an order line: a row a colour (tblAssortHdr), a row a colour and size (tblAssortDtl).
create table tblAssortHdr (
  AssortId integer primary key, OrderId integer, Color text default '', ColorSlNo integer, Qty integer default 0,
  OrderQty integer default 0, Allow real default 0, AssortType text default 'S', Rate real default 0, ColorId integer default 0);
create table tblAssortDtl (
  AssortId integer, OrderId integer, Color text default '', ColorSlNo integer, Qty integer default 0,
  OrderQty integer default 0, ASize text default '', SizeSlNo integer, Ratio integer default 0,
  ColorId integer default 0, SizeId integer default 0);
-- The fabric and trim specification of an order line, a row an item.
create table tblFabSpec (
  InsertId integer primary key, SpNo integer, OrderId integer, Approved text default 'N', Cons real default 0,
  FabId integer default 0, Color text default '', Pos text default '', QtyPcs integer default 0, Estimate real default 0,
  VendorId integer default 0, Remarks text default '', ProcessText text default '', Process text default '',
  Source text default '', Allow real default 0, Emb text default '', EmbText text default '', Printing text default '',
  PrintingText text default '', Bleach text default '', BleachText text default '', FabReqDt text default '',
  TypeId integer default 0, ContentId integer default 0, Width text default '', WidthUnit text default '',
  CountId integer default 0, Reference text default '', Design text default '', Unit text default '',
  UserCode text default '', WeavenId integer default 0, SpecType text default 'F', ReqRcd text default 'N');
create table tblTrimSpec (
  InsertId integer primary key, Spno integer, Ipono integer default 0, OrderId integer, Approved text default 'N',
  TrimId integer default 0, ItemDesc text default '', ITSize text default '', ITColor text default '',
  ItemType text default '', ITStyle text default '', StylishId integer default 0, Garment_ColorId integer default 0,
  Garment_SizeId integer default 0, Color text default '', ASize text default '', QtyPcs integer default 0,
  Cons real default 0, Cons_UOMId integer default 0, Allow real default 0, Estimate real default 0,
  Qty_UOMID integer default 0, Rate real default 0, Rate_UOMId integer default 0, Amount real default 0,
  Currc text default '', Source text default '', SuppliedBy text default '', VendorId integer default 0,
  Remarks text default '', Type text default '', Process text default '', ProcessText text default '',
  Unit text default '', Divide real default 0, TrimReqMadeDt text default '', TrimReqDt text default '',
  Slno integer default 0, ReqRcd text default 'N');
-- Every booked order line with its IPO, masters and progress, as the screens and lookups read it.
create view QryBookedOrders as
select o.OrderId, o.IpoNo, o.OrderNo, o.OrderSLNo, o.OrderDt, o.ShipDt, o.FacDelDt, o.FacDelDt as DelvDt,
  o.ModelNo, o.ArtNo, o.Qty, o.Rate, o.Curr, o.Curr as Currency, o.Unit, o.Exchange_Rate as Exchange,
  o.Qty * o.Rate as TotalAmount, o.ShipMode, o.Dest, o.CatCode, o.GarmentDesc, o.StylishId, o.CountryId,
  ifnull(cn.Country,'') as Country, o.FabLockDt, o.TrimLockDt, o.Assorted, o.Cancelled, o.Closed,
  h.IPODt as IpoDt, h.CompanyId, ifnull(cm.Company,'') as Company, h.BuyerId, ifnull(b.Buyer,'') as Buyer,
  h.StyleNo as Style, h.StyleNo, h.Fabric, h.F_GarmentId as GarmentId, ifnull(g.Garment,'') as Garment,
  h.GarmentType, h.F_SeasonId as SeasonId, ifnull(s.Season,'') as Season, h.OrderType, h.OrderType as Type,
  h.Sample, h.F_CostNo as CostNo, h.Division_Id, ifnull(d.Division,'') as Division, h.UserId,
  ifnull(u.UserName,'') as UserName, h.Approved,
  case when exists (select 1 from tblFabSpec f where f.OrderId = o.OrderId) then 'Y' else 'N' end as FabSpec,
  case when exists (select 1 from tblTrimSpec t where t.OrderId = o.OrderId) then 'Y' else 'N' end as TrimSpec,
  0 as WDQty, 0 as ShipQty, 0 as CancelQty, o.Qty as BalQty
from tblOrderDtl o join tblOrderHdr h on h.IpoNo = o.IpoNo
  left join tblCountryMst cn on cn.CountryId = o.CountryId left join tblCompanyMst cm on cm.CompanyId = h.CompanyId
  left join tblBuyerMst b on b.BuyerId = h.BuyerId left join tblGarmentMst g on g.GarmentId = h.F_GarmentId
  left join tblSeasonMst s on s.SeasonId = h.F_SeasonId left join tblDivMst d on d.DivId = h.Division_Id
  left join tblUserMst u on u.UserId = h.UserId;
