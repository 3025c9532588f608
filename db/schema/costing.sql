-- Marketing costing (pre costing and factory costing), their amendments, the pictures, the global
-- budget and the supplier costing. Dates are kept as text, yyyy-MM-dd.
create table tblPreCostHdr (
  CostNo integer primary key, CostSno integer, CostDt text, EnqNo text, EnqDt text, CostSize text,
  OrderType text, GarmentId integer, SeasonId integer, BuyerId integer, CompanyId integer, Curr text,
  ArrivedPrice_Factory float default 0, TargetPrice_Factory float default 0, ArrivedPrice_Buyer float default 0,
  TargetPrice_Buyer float default 0, ArrivedPrice_PaidByTorsatra float default 0, Orderno text, Style text,
  FabricCost float default 0, TrimCost float default 0, ProcessCost float default 0, ProfitPer float default 0,
  Profit float default 0, Qty float default 0, Qty_UOMId integer, Fabric text, Status text, WithGSP text,
  Merch_UserId integer, App_UserId integer, AppFlag text default 'N', AppDt text, AppMode integer default 0,
  FinYear integer, Fabric_AllowPer float default 0, Group1_FGTotal float default 0, Group2_FGTotal float default 0,
  Group3_FGTotal float default 0, Group4_FGTotal float default 0, Group1_FNTotal float default 0,
  Group2_FNTotal float default 0, Group3_FNTotal float default 0, Group4_FNTotal float default 0,
  Trims_GTotal float default 0, Trims_NTotal float default 0, Trims_AllowPer float default 0,
  Process_GTotal float default 0, Process_NTotal float default 0, Process_AllowPer float default 0,
  Created_UserId integer, Created_Date text, Modify_UserId integer, Modify_Date text, AdjOper text,
  AdjValue float default 0, Amended text default 'N', CnfGroup text default '0', ImageID integer default 0,
  DivId integer, Approved text default 'N', FinFactoryPrice float default 0, FactoryNameId integer,
  Ref_CostNo integer default 0, Amendedcount integer default 0);

create table tblPreCostFabricDtl (
  CostNo integer, FabId integer, Cons float, Cons_UOMId integer, Rate float, Rate_UOMId integer, Currc text,
  Cost_Dzn float, MainFabric text, GroupList text, Source text, SupplierId integer, Remarks text,
  FromTorsatra text, StylishId integer, Slno integer);

create table tblPreCostTrimDtl (
  CostNo integer, TrimId integer, Cons float, Cons_UOMId integer, Rate float, Rate_UOMId integer, Currc text,
  Cost_Dzn float, Source text, SupplierId integer, Remarks text, FromTorsatra text, StylishId integer,
  Slno integer, GroupList text);

create table tblPreCostProcessDtl (
  CostNo integer, Process text, ProdProcessId integer, Currc text, Cost_Dzn float, SupplierId integer,
  Remarks text, FromTorsatra text, StylishId integer, Slno integer, GroupList text);

create table tblPreCostBreakDownDtl (
  CostNo integer, CostBreakDown text, Currc text, Group1 float, Group2 float, Group3 float, Group4 float,
  Cost_Break_Type text, Slno integer);

create table tblPreCostDocAttachDtl (
  CostNo integer, DocName text, DocType text, FileUploadDt text, FileUploadby integer, FileModifydDt text,
  FileModifyby integer, Slno integer);

-- The factory costing keeps the same rows in tables of its own.
create table tblFactoryCostHdr as select * from tblPreCostHdr where 0;
create table tblFactoryCostFabricDtl as select * from tblPreCostFabricDtl where 0;
create table tblFactoryCostTrimDtl as select * from tblPreCostTrimDtl where 0;
create table tblFactoryCostProcessDtl as select * from tblPreCostProcessDtl where 0;
create table tblFactoryCostBreakDownDtl as select * from tblPreCostBreakDownDtl where 0;
create table tblFactoryCostDocAttachDtl as select * from tblPreCostDocAttachDtl where 0;

-- An amendment keeps the reason, who and when, and the header as it stood before (with the
-- costing's number, date, style, order, buyer and flags that the Amend No lookups list).
create table tblPreCostAmendHdr (
  CostNo integer, AmendNo integer, AmendDt text, AmendReason text, Amendby text,
  FabricCost float, TrimCost float, ProcessCost float, ArrivedPrice_Buyer float, ArrivedPrice_Factory float,
  CostsNo integer, CostDt text, Style text, OrderNo text, BuyerID integer, Amended text, AppFlag text, ImageId integer);
create table tblFactoryCostAmendHdr as select * from tblPreCostAmendHdr where 0;
create view preCostAmendHdr as
  select A.*, ifnull(B.Buyer,'') as Buyer, ifnull(G.Garment,'') as Garment
  from tblPreCostAmendHdr A left join tblBuyerMst B on B.BuyerId = A.BuyerID
  left join tblPreCostHdr H on H.CostNo = A.CostNo left join tblGarmentMst G on G.GarmentId = H.GarmentId;

-- The costing lists the lookups show.
create view preCostHdr as
  select H.*, H.CostSno as CostsNo, ifnull(B.Buyer,'') as Buyer, ifnull(G.Garment,'') as Garment,
         ifnull(F.AccName,'') as FactoryName, ifnull(S.Season,'') as Season, ifnull(D.Division,'') as Division
  from tblPreCostHdr H left join tblBuyerMst B on B.BuyerId = H.BuyerId
  left join tblGarmentMst G on G.GarmentId = H.GarmentId left join tblGenMst F on F.AccId = H.FactoryNameId
  left join tblSeasonMst S on S.SeasonId = H.SeasonId left join tblDivMst D on D.DivId = H.DivId;
create view FactoryCostHdr as
  select H.*, H.CostSno as CostsNo, ifnull(B.Buyer,'') as Buyer, ifnull(G.Garment,'') as Garment,
         ifnull(F.AccName,'') as FactoryName
  from tblFactoryCostHdr H left join tblBuyerMst B on B.BuyerId = H.BuyerId
  left join tblGarmentMst G on G.GarmentId = H.GarmentId left join tblGenMst F on F.AccId = H.FactoryNameId;

-- The pictures of the costings (ImageSave, ImageIdSave, ImageRetrive).
create table tblImageMst (ImageId integer primary key, ImageData blob, Comments text);

-- Global budget: one header a company and year, one row a buyer, merchandiser and sales country.
create table tblGblBudgetHdr (
  BudgetId integer primary key, BudgetDate text, CompanyId integer, Year text, CreatedBy integer,
  CreatedOn text, ModifiedBy integer, ModifiedOn text);
create table tblGblBudgetDtl (
  BudgetDtlId integer primary key, BudgetId integer, Jan float default 0, Feb float default 0, Mar float default 0,
  Apr float default 0, May float default 0, Jun float default 0, Jul float default 0, Aug float default 0,
  Sep float default 0, Oct float default 0, Nov float default 0, Dec float default 0, Total float default 0,
  BuyerId integer, MerchandiserId integer, SalesCountryId integer);

-- Supplier costing of an order's processes.
create table tblSuppCostHdr (
  SuppCostNo integer primary key, CostDt text, DelDt text, Orderid integer, AvgCost float, SuppCost float,
  ConfimCost float, Confimby integer, ConfirmDt text, Unit text, SupplierId integer, Approved text);
create table tblSuppCostDtl (
  SuppCostNo integer, ProcessDesc text, AvgCost float, SuppCost float, Currc text, Slno integer);

-- What an amendment kept of the costing's break down, trims and processes (the cost reviews).
create table tblPreCostAmendBreakDownDtl as select *, 0 as AmendNo from tblPreCostBreakDownDtl where 0;
create table tblPreCostAmendTrimDtl as select *, 0 as AmendNo from tblPreCostTrimDtl where 0;
create table tblPreCostAmendProcessDtl as select *, 0 as AmendNo from tblPreCostProcessDtl where 0;
create table tblFactoryCostAmendBreakDownDtl as select *, 0 as AmendNo from tblPreCostBreakDownDtl where 0;
create table tblFactoryCostAmendTrimDtl as select *, 0 as AmendNo from tblPreCostTrimDtl where 0;
create table tblFactoryCostAmendProcessDtl as select *, 0 as AmendNo from tblPreCostProcessDtl where 0;

-- The last amendment of each factory costing, which the factory costing screen rebuilds
-- (TempAmend) and its lookup reads.
create table TempAmendNo (Amendno integer, CostNo integer);
