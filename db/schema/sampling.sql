-- Sampling and sample inventory: the sample (frmSample) with its assortment, fabrics, trims,
-- processes and approvals; its cut slip (frmCutSlips) and dispatch (frmDispatch); the fabric
-- goods receipt (SamFabricReceipt) and delivery notes (SamFabricIssue). Columns as the screens
-- send them; dates kept as yyyy-MM-dd.

create table tblSampleHdr (
  SampNo integer primary key, SamplesNo integer, Finyear integer, SampDate datetime, BuyerID integer,
  GarmentID integer, CountryID integer, CompID integer, Quantity integer, Instructions text,
  PatternType text, Purpose text, FabricWash text, GmtWash text, DelReqDate datetime, MFinished text,
  UserID integer, WashDesc text, Style text, EnqNo integer, OrderID text, Type text, SBoth text,
  Others text, OrderNo text, IpoNo integer, OrderDt datetime, SampleType text, GarmentType text,
  FabType text, GSM float, Wgt float, ArtNo text, Reference text, ReqTime text, ImporterID integer,
  AmendHis text, Label text, SeasonID integer, SuppId integer, ModelNo text, UOMId integer,
  WITHGSP text, CostNo float, Fabric text, PackingIns text, SampleSize text, FabricOrigin text,
  CadRcdDate datetime, OriginalSampleReceiptDate datetime, FabricRcdTargetDate datetime,
  FabricRcdDate datetime, SampleSendingDate datetime, EmbroideryDesc text, PrintDesc text,
  DivId integer, OrigSampleReq text, Approved text default 'N', App_UserId integer default 0,
  AppDt datetime, SampPic blob);

create table tblSampleAssort (
  SampNo integer, OrdID integer, Colour text, OrdQty integer, Asize text, SizeSlno text,
  ColorSlno text, ColorId integer);

create table tblSampleFabricDtl (
  SampNo integer, FabID integer, Position text, Fabric_ColorId integer, Garment_ColorId integer,
  Qty integer, Cons float, UOMId integer, Allow float, TotCons float, StylishId integer,
  FromTorsatra text, MainFabric text, Source text, SuppId integer, Remarks text, SLNo integer);

create table tblSampleTrims (
  SampNo integer, TrimID integer, Garment_ColorId integer, GrSize text, Qty integer, Cons float,
  UOMId integer, Allow float, TotCons float, StylishId integer, FromTorsatra text, source text,
  suppId integer, Remarks text, TSLNO integer);

create table tblProdProcess (SampNo integer, ProdProcessID integer, SLNo integer);

create table tblAPP (
  SampNo integer, AppDesc text, ExpDt datetime, SentDt datetime, Remarks text, SLNO text);

create table tblSample_CutSlipHdr (
  SCutSlipId integer primary key, SCutSlipNo integer, SCutslipDate datetime, BuyerId integer,
  STypeId integer, StylishId integer, GarmentID integer, Company_id integer, Fiscal_Year text,
  BoxNo text);

create table tblSample_CutSlipFabricDtl (
  SCutSlipId integer, SFabId integer, Brcode integer, FabricType text, FabricQuaility text,
  FabricComposition text, GSM text, Width text, Color text, HOD text);

create table TblSample_CutSlipAssortDtl (
  SAssortDtlId integer primary key, SCutSlipId integer, SColorID integer, Colour text,
  Qty integer, Size text, Abarcode integer);

create table tblSample_DispatchHdr (
  DispatchId integer primary key, DispatchNo integer, DispatchDate datetime, DispatchToId integer,
  SCutSlipId integer, BuyerId integer, Buyer text, STypeId integer, SampleType text,
  SeasonId integer, Season text, StyleId integer, Style text, GarmentId integer,
  GarmentDescription text, Company_id integer, Fiscal_Year text);

create table tblSample_DispatchDtl (
  DispatchId integer, SAssortDtlId integer, GBarCode integer, Colour text, Size text,
  TotalQty float, BalanceQty float, IssueQty float);

create table tblFabricRecHdr (
  FabRecid integer primary key, ChallanRef text, SupplierId integer, Company_id integer,
  Remarks text, Grn_no integer, Grn_date datetime, Receiveddate datetime, GatePass text,
  Created_by integer, Created_on datetime, Modified_on datetime, Modified_by integer,
  Fiscal_Year integer, Closed text default 'N', ClosedBy integer default 0, ClosedOn datetime);

create table tblFabricRecDtl (
  FabRecDtlid integer primary key, FabRecid integer, BuyerId integer, BuyerGrp integer,
  Style text, Ipo_No text, OrderId integer, Orderref text, ModelRef text, DivisionId integer,
  SeasonId integer, HOD text, Sample_Type text, Fabric_Type integer, FabComp integer, GSM integer,
  Width integer, Color text, NoofRoll float, Qty_Received float, Rate float, Uomid integer,
  Store_No text, SwatImage blob, Remarks text, Sno integer, FabricTypeNew text, Fbarcode text,
  updateIssQty float default 0);

create table tblFabricIssueHdr (
  FabricIssue_id integer primary key, Company_id integer, Issue_to text, Remarks text,
  Gdn_no integer, Gdn_date datetime, Created_by integer, Created_on datetime,
  Modified_on datetime, Modified_by integer, Fiscal_Year integer);

create table tblFabricIssueDtl (
  FabricIssueDtl_id integer primary key, FabricIssue_id integer, Challan_Ref text,
  FabRecid integer, FabRecDtlId integer, Qty_Received float, Issue_Qty float, Issue_To_Ipo text,
  Issue_To_Style text, Remarks text, Fbarcode text);

-- The issue note's tables under the names the program's lookups read (the saves send them as
-- tblFabricIssueHdr/Dtl); the note's preparer is its creator.
create view tbl_Fabric_Issue_Hdr as select *, Created_by as Prapered_by from tblFabricIssueHdr;
create view tbl_Fabric_Issue_Dtl as select * from tblFabricIssueDtl;

-- A fabric receipt's line with the names the GRN, GDN and inventory screens show: the line's own
-- columns and ids (fd.*), no other column of its receipt, which the procedures join as fh.
create view FabricReceiptLines as
select fd.*, strftime('%d/%m/%Y', fh.Grn_date) as GrnDate, strftime('%d/%m/%Y', fh.Receiveddate) as RecDate,
  ifnull(A.AccName, '') as AccName,
  ifnull(B.Buyer, '') as Buyer, ifnull(BG.Buyer, '') as BuyerGroupName, ifnull(D.Division, '') as Division,
  ifnull(S.Season, '') as Season, fd.Sample_Type as SampleType, ifnull(T.ItemType, '') as FabricType,
  ifnull(C.Content, '') as FabCompName, ifnull(U.UOMDesc, '') as UOMDesc
from tblFabricRecDtl fd
join tblFabricRecHdr fh on fh.FabRecid = fd.FabRecid
left join tblGenMst A on A.AccId = fh.SupplierId
left join tblBuyerMst B on B.BuyerId = fd.BuyerId
left join tblBuyerMst BG on BG.BuyerId = fd.BuyerGrp
left join tblDivMst D on D.DivId = fd.DivisionId
left join tblSeasonMst S on S.SeasonId = fd.SeasonId
left join tblTypeMst T on T.TypeId = fd.Fabric_Type
left join tblContentMst C on C.ContentId = fd.FabComp
left join tblUOMMst U on U.UOMId = fd.Uomid;

-- A cut slip with the names its labels and reports show: buyer, sample type, garment, the style's
-- received line (style, season, challan, supplier) and its first fabric.
create view SampleCutSlipNames as
select CH.SCutSlipId, CH.SCutSlipNo, strftime('%d/%m/%Y', CH.SCutslipDate) as CutDate, CH.BoxNo,
  ifnull(B.Buyer, '') as Buyer, ifnull(T.SampleType, '') as SampleType, ifnull(G.Garment, '') as Garment,
  ifnull(R.Style, '') as Style, ifnull(R.Season, '') as Season, ifnull(RH.ChallanRef, '') as Challan_Ref,
  ifnull(R.AccName, '') as SuppilerName, ifnull(F.FabricQuaility, '') as FabricQuaility,
  ifnull(F.FabricComposition, '') as FabricComposition, ifnull(F.GSM, '') as GSM, ifnull(F.HOD, '') as HOD,
  trim(ifnull(F.FabricType, '') || ' ' || ifnull(F.FabricQuaility, '') || ' ' || ifnull(F.FabricComposition, '')) as FabricDescription
from tblSample_CutSlipHdr CH
left join tblBuyerMst B on B.BuyerId = CH.BuyerId
left join tblSampleTypeMst T on T.STypeId = CH.STypeId
left join tblGarmentMst G on G.GarmentId = CH.GarmentID
left join FabricReceiptLines R on R.FabRecDtlid = CH.StylishId
left join tblFabricRecHdr RH on RH.FabRecid = R.FabRecid
left join tblSample_CutSlipFabricDtl F on F.rowid = (select min(rowid) from tblSample_CutSlipFabricDtl where SCutSlipId = CH.SCutSlipId);

-- The garments of the cut slips that USPSampleCutSlipHelp last picked, with what is left to
-- dispatch of each; the dispatch's garment lookup reads it.
create table TempSampleCutSlipAssortDtl (
  SAssortDtlId integer, SCutSlipId integer, BarCode integer, Colour text, Size text, Qty float, BalQty float);

-- The pictures kept for an order (IPONO) or a sample (SAMPLENO) in the Sample Viewer
-- (frmSamplePicView); MARKING_IMAGE_ID names the picture.
create table ORDER_IMAGE_MARK (
  ORDER_IMAGE_MARK_ID integer primary key, BUYERID integer, SEASONID integer, IPONO integer,
  SAMPLENO integer, IMAGE_NAME text, SAMPLE_TYPE_ID integer, MARKING_IMAGE_ID integer,
  LAST_UPDATED_BY integer, LAST_UPDATION_TIME datetime, COMMENTS text);

-- The sample status (frmSampDetails): the garments finished of each sample, its job processes
-- and the patterns.
create table tblSampleSizeDtl (
  SampNo integer, Progid integer, slno integer, Color text, ASize text, ColorSlNo integer,
  SizeSlNo integer, FinQty float, CompleteOn datetime, CompleteTime text);
create table tbljobProcdtl (
  SampNo integer, slNo integer, Process text, StartDate datetime, StartTime text, EndDate datetime,
  EndTime text);
create table tblPatternHdr (
  PatternNo integer primary key, CompId integer, UserId integer, BuyerId integer, CountryId integer,
  GarmentId integer, Style text, SSizeSet text, SPurpose text, IDeliveryOn datetime,
  JtobeCompDate datetime, JRemarks text);
