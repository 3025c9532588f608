-- Purchase, inventory, supplier PI and logistics: the trim and other purchase orders,
-- their receipts, QC and issues, the LC requests, as the screens save and read them.

-- A purchase order of any kind (PoType O other, G general trim, T trim; PurType R/A).
create table tblTrimPurHdr (
  PoNo integer primary key, PurNo integer, Finyear integer, PoDt datetime, DelDt datetime, PoType text,
  VendorID integer, Reference text default '', CompanyID integer, PurType text, BDetails text default '',
  MDetails text default '', PDestination text default '', POrigin text default '', FShip1 text default '',
  FShip2 text default '', FPMTBY text default '', FTerms text default '', FPTransmit text default '',
  FMode text default '', Curr text default '', Source text default '', ProcessPoNo text default '',
  TaxID integer default 0, SurPer float default 0, TaxPer float default 0, TaxAmt float default 0,
  SurAmt float default 0, NetAmt float default 0, TotAmt float default 0, Remarks text default '',
  ToUnit integer, Type text, OrderID integer default 0, ExRate float default 0, OtherTaxCap text default '',
  OtherTaxAmt float default 0, AdjCap text default '', RndAmt float default 0, SampleNo integer default 0,
  ProcPurNo text default '', ProcPoNo integer default 0, ETD text, ETA text, PartShip text default '',
  TranShip text default '', ExcessQty text default '', DrawBack text default 'N', BankID integer default 0,
  Process text default '', TestRpt text default 'N', EntryId integer, TotalDiscountAmt float default 0,
  ToSupp text default '', BillBy text default '', BillAt text default '', DeliveryBy text default '',
  DeliveryAt text default '', Approved text default 'N', PoClose text default 'N');

create table tblTrimPurDtl (
  PoNo integer, POSLNo integer, TrimId integer, SPNO integer default 0, Allow float default 0,
  nRate float default 0, nQty float default 0, Amount float default 0, Unit text default '',
  ActConvQty float default 0, FstConvQty float default 0, FstUnit text default '', FstActQty float default 0,
  SndConvQty float default 0, SndUnit text default '', SndActQty float default 0, Color text default '',
  ASize text default '', SDelDt text, Remarks text default '', StyleNo text default '',
  StylishId integer default 0, Ref1 text default '', Ref2 text default '', Qty_UomId integer default 0,
  Rate float default 0, Rate_UomId integer default 0, Closed text default 'N', Received float default 0);

create table tblPoTaxDtl (
  PoNo integer, SlNo integer, TaxName1 text, TaxName2 text, PoType text, TaxPer1 float default 0,
  TaxPer2 float default 0, TaxAmt1 float default 0, TaxAmt2 float default 0, TaxType text default '');

-- Receipts of purchases (trim receipts and other receipts alike; RecType tells them apart).
create table tblTrimRecHdr (
  RecNo integer primary key, RecSNo integer, Finyear integer, PONo integer, RecDt datetime, DCNO text default '',
  DCDt datetime, Remarks text default '', RecType text default '');

create table tblTrimRecDtl (
  RecNo integer, RecSLNO integer, PONo integer, POSLNo integer, TrimID integer, RecQty float default 0,
  Unit text default '', FstConvQty float default 0, Fstunit text default '', FstActQty float default 0,
  SndConvQty float default 0, Sndunit text default '', SndActQty float default 0, ActQty float default 0);
-- An order line's Received follows its receipts' lines (the receipt lookups ask nQty-Received).
create trigger tblTrimRecDtlReceived after insert on tblTrimRecDtl begin
  update tblTrimPurDtl set Received = Received + new.RecQty where PoNo = new.PONo and POSLNo = new.POSLNo;
end;
create trigger tblTrimRecDtlReturned after delete on tblTrimRecDtl begin
  update tblTrimPurDtl set Received = Received - old.RecQty where PoNo = old.PONo and POSLNo = old.POSLNo;
end;

-- LC requests (FormLCRequest) and their orders.
create table tblLCRequestHdr (
  LCRequestID integer primary key, LCRequestDate datetime, CompanyId integer, FactoryId integer,
  LCExpiryDateNeeded text, Currency text default '', LCValue float default 0, ShipDate text,
  PresentationPeriod text default '', BankId integer default 0, GoodsDesc text default '',
  AttnPerson text default '', Payment text default '', BuyerBankId integer default 0, Header text default '',
  Footer text default '', Subject text default '', CreatedBy text, CreatedDate text, ModifiedBy text,
  ModifiedDate text, BuyerId integer, LCRequestRcd text default 'N', LCEntryStatus text default 'N');

create table tblLCRequestDtl (
  LCRequestID integer, LCRequestDetailID integer primary key, OrderId integer, GoodsDescription text default '',
  Dest text default '', ModeofShipment text default '', FOB float default 0, FactoryFOB float default 0,
  OrderQty float default 0, Amount float default 0, FactoryAmount float default 0, Slno integer,
  LCEntryStatus text default 'N');

-- Issues of trims and other items to a unit (Type G: general issues; RefType G, R order, S sample).
create table tblTrimIssueHdr (
  IssueNo integer primary key, IssuesNo integer, Finyear integer, UnitId integer, CompanyId integer,
  Pupose text default '', IssueDt datetime, Type text default 'G', RefNo integer default 0, RefType text default 'G',
  CurrUnit integer default 0, CType text default '');

create table tblTrimIssueDtl (
  IssueNo integer, SlNo integer, TrimId integer, Unit text default '', nQty float default 0,
  IssQtyA float default 0, IssQtyB float default 0, SPNO integer default 0, StyleNo text default '',
  StylishId integer default 0, Ref1 text default '', Ref2 text default '', Qty_UomId integer default 0);

-- Supplier proforma invoices (FormSupplierPI, adjusted by FormSupplierPIAdjustment) for the
-- orders a factory makes, and their payments (FormSupplierPIPayment).
create table TblSupplierPIHeader (
  PIID integer primary key, PINO integer, PIDate datetime, CompanyID integer, SupplierID integer,
  Currency text default '', DeliveryDate text, DueDate text, ETDDate text, PaymentTerms text default '',
  Remarks text default '', FactoryId integer default 0, BuyerId integer default 0, TotalAmount float default 0,
  TotalAdjustAmount float default 0, TotalPOQty float default 0, PaidAmount float default 0,
  SupplierPINO text default '', SupplierPIDate text, CreatedBy integer, CreatedDate text, ModifiedBy integer,
  ModifiedDate text, RatePerPcs float default 0, ConvertRate float default 0, TotalRate float default 0,
  BillAmount float default 0);

create table TblSupplierPIDetail (
  PIID integer, ProductId integer default 0, IpoNO integer, OrderId integer, OrderNo text default '',
  OrderDate text, OrderQty float default 0, POQty float default 0, RatePerPcs float default 0, Amount float default 0,
  AdjustRate float default 0, AdjustAmount float default 0, Remarks text default '');

create table TblSupplierPIPaymentHeader (
  PaymentID integer primary key, PaymentNO integer, PaymentDate datetime, CompanyID integer, SupplierID integer,
  Paymode text default '', Remarks text default '', TotalAmount float default 0, Balance float default 0,
  CreatedBy integer, CreatedDate text, ModifiedBy integer, ModifiedDate text);

create table TblSupplierPIPaymentDetail (
  PaymentID integer, PIID integer, PIAmount float default 0, AlreadyPaid float default 0, PayNow float default 0,
  Balance float default 0, PaidOn text, Remarks text default '');

-- Trim purchase orders raised from the orders' trim specifications (FormTrimPurchase), with the
-- addresses they deliver and bill to and the terms template they print.
create table tblTrimPurchaseHdr (
  Trim_Po_Id integer primary key, Trim_Pono text, Trim_PoDate text, Trim_DelDate text, PurType_O_G text,
  PoType_R_A text, Vendor_Id integer, Company_Id integer, Currc text default '', Source text default '',
  SourceType text default '', LCTerms text default '', PaymentTerms text default '', PaymentMode text default '',
  Bank_Id integer default 0, TotalAmount float default 0, Terms_Template_Id integer default 0, DocAttachId integer default 0,
  Approved text default 'N', ApprovedDate text, Approved_User_Id integer default 0, PoClose text default 'N',
  Created_By text, Created_Date text, Modified_By text, Modified_Date text);

create table tblTrimPurchaseDtl (
  Trim_Po_Id integer, Trim_PoDetail_Id integer primary key, Spno integer default 0, TrimId integer, PoQty float default 0,
  Rate float default 0, Qty_UOM_Id integer default 0, Rate_UOM_Id integer default 0, Amount float default 0,
  Remarks text default '', Received_Qty_Upd float default 0, Qc_Qty_Upd float default 0, Return_Qty_Upd float default 0);
-- A trim specification's Ordered follows the trim purchase orders' lines on it (the screens ask
-- Estimate-Ordered).
create trigger tblTrimPurchaseDtlOrdered after insert on tblTrimPurchaseDtl begin
  update tblTrimSpec set Ordered = Ordered + new.PoQty where Spno = new.Spno and new.Spno <> 0;
end;
create trigger tblTrimPurchaseDtlUnordered after delete on tblTrimPurchaseDtl begin
  update tblTrimSpec set Ordered = Ordered - old.PoQty where Spno = old.Spno and old.Spno <> 0;
end;

create table tblDeliveryAddress (
  Delivery_Address_Id integer primary key, Trim_Po_Id integer default 0, Delivery_Address1 text default '',
  Delivery_Address2 text default '', Delivery_Address3 text default '', Delivery_Address4 text default '',
  Bill_Address1 text default '', Bill_Address2 text default '', Bill_Address3 text default '', Bill_Address4 text default '',
  FinFabric_Po_Id integer default 0, Yarn_Po_Id integer default 0);

-- The files attached to a trim purchase order (FormFileAttachment): the attachment, which the
-- order's DocAttachId names, and its files.
create table tbldocattach (DocAttachId integer primary key, Trim_Po_Id integer default 0);
create table tbldocattachDtl (DocAttachId integer, SlNo integer, DocName text default '', DocPath text default '');

create table tblTermsTemplateDtl (
  Terms_Template_Id integer, Terms_Template_Detail_Id integer primary key, Terms_Particulars text default '',
  Terms_Detail text default '');

-- QC passes of received trims (frmTrimQcPass): what of each receipt line passed, was rejected or
-- came in excess.
create table tblTrimQcHdr (
  QcNo integer primary key, QcSNo integer, Finyear integer, RecNo integer, QcDt datetime, Remarks text default '');

create table tblTrimQcDtl (
  QcNo integer, SLNo integer, RecSLNO integer, QcQty float default 0, QcQTyA float default 0, QcQtyB float default 0,
  ExcessQty float default 0, Shortage float default 0, Reject float default 0, Unit text default '', Reason text default '',
  ActQty float default 0, ActQcQTyA float default 0, actQcQtyB float default 0, ActRejQty float default 0,
  ActExcessQty float default 0, BinNo text default '');

-- Trim Purchase Status (FormTrimPurchaseStatus, Tag TRIM) and its lookups: each trim purchase
-- order line with its order, buyer, supplier and company.
create view View_TrimPurchaseStatus as
select H.Trim_Po_Id as TrimPOId, H.Trim_Pono as TrimPONo, strftime('%d/%m/%Y', H.Trim_PoDate) as TrimPODDdate,
       H.Trim_PoDate, H.Trim_DelDate, H.Source, H.Company_Id as CompanyId, ifnull(C.Company, '') as Company,
       H.Vendor_Id as VendorId, ifnull(G.AccName, '') as Supplier, ifnull(O.BuyerId, 0) as BuyerId,
       ifnull(B.Buyer, '') as Buyer, ifnull(S.Ipono, 0) as Ipono, ifnull(O.StyleNo, '') as Style,
       ifnull(T.ItemDesc, '') as ItemDesc
  from tblTrimPurchaseHdr H join tblTrimPurchaseDtl D on D.Trim_Po_Id = H.Trim_Po_Id
  left join tblTrimSpec S on S.Spno = D.Spno left join tblOrderHdr O on O.IPONO = S.Ipono
  left join tblBuyerMst B on B.BuyerId = O.BuyerId left join tblCompanyMst C on C.CompanyId = H.Company_Id
  left join tblGenMst G on G.AccId = H.Vendor_Id left join tblTrimMst T on T.TrimId = D.TrimId;
