-- Companies, units, users and their rights, the parameters and the history logs: what the start
-- and the login read. Dates are kept as text, yyyy-MM-dd HH:mm:ss.
create table tblCompanyMst (
  CompanyId integer primary key, Company text not null, ShCode text default '',
  Addr1 text default '', Addr2 text default '', Addr3 text default '', Area text default '',
  City text default '', State text default '', Country text default '', Pincode text default '');

create table tblGenMst (
  AccId integer primary key, AccName text not null, AccType text default '', Type text default '',
  ShCode text default '',
  Addr1 text default '', Addr2 text default '', Addr3 text default '', Area text default '',
  City text default '', State text default '', Country text default '', Pincode text default '',
  Tel text default '', Cell text default '', Fax text default '', Person text default '',
  MailId text default '', WebSite text default '', STaxNo text default '', CTaxNo text default '',
  IACNo text default '', AreaCode text default '', SBINo text default '', RegNo text default '',
  STINNo text default '', SwiftCode text default '', UnitPerProd float default 0, UnitPassword text default '');

-- The companies (Type C) and the units (tblGenMst, AccType U) that purchases go to.
create view KPurchaseUnit as
  select CompanyId as TypeID, Company as UnitName, 'C' as Type, ShCode from tblCompanyMst
  union all
  select AccId, AccName, 'U', ShCode from tblGenMst where AccType = 'U';

create table tblUserMst (
  UserId integer primary key, UserCode text not null, UserName text default '', Password text default '',
  Dept text default '', PatDept text default 'N', SampDept text default 'N', BuyerLog text default 'N',
  AdvOpts text default 'Y', MailId text default '', Logged integer default 0, LogTime text default '',
  Active text default 'Y', DeptId integer default 0, DesgId integer default 0, Desg text default '',
  Supr1UserId integer default 0, Supr2UserId integer default 0, MailPassword text default '',
  LCRequstActive text default 'N', LCRequstMailId integer default 0);

create table tblBuyerLog (UserId integer, BuyerId integer);

create table tblUserRights (
  UserId integer, MenuName text, Enable text default 'Y', Visible text default 'Y', New text default 'Y',
  Edit text default 'Y', Del text default 'Y', Search text default 'Y', Cancel text default 'Y',
  SlNo integer, Print text default 'Y', Save text default 'Y', Product text default 'T',
  DisplayName text default '', ModifyId integer default 0);

create table tblParameters (
  CompanyId integer primary key, FabPoDays integer default 0, FabFstDays integer default 0,
  FabSndDays integer default 0, TrimPoDays integer default 0, TrimFstDays integer default 0,
  TrimSndDays integer default 0, FabCode text default 'FAB', TrimCode text default 'TRIM',
  PackCode text default 'PACK', OtherCode text default 'OTH', FabApp text default 'N', TrimApp text default 'N',
  FabPoAllow float default 0, TrimPoAllow float default 0, FabRecAllow float default 0, TrimRecAllow float default 0,
  FabIssAllow float default 0, TrimIssAllow float default 0, OtherIssAllow float default 0,
  FabBuyCode text default '', TrimBuyCode text default '', InvCode text default '', ProCode text default '',
  SampCode text default '', FabLockDays integer default 0, TrimLockDays integer default 0,
  FabPoLockDays integer default 0, TrimPoLockDays integer default 0, TAutoT text default 'N',
  FAutoT text default 'N', FSecStock float default 0, TSecStock float default 0, ProcApp text default 'N',
  PreCostApp text default 'N', BudgetApp text default 'N', ProdSeq text default '', FinYear text default '',
  FRecDays integer default 0, TRecDays integer default 0, Pcs_UomId integer default 0,
  FabPoNoPrefix text default '', TrimPoNoPrefix text default '', FabPoCode text default '',
  TrimPoCode text default '', proEfficiency float default 0);

create table TblHistory (
  UserId integer, Form_Id integer, Transaction_Type text, Transaction_Comments text, TrackChanges text,
  Reason text, DtTime text default (datetime('now','localtime')));

create table tbldellog (
  UserName text, FormName text, TranDesc text, Machine text, Remarks text, ReadFlag text default 'N',
  ReadUser text default '', Reason text, DelDt text default (datetime('now','localtime')));
