-- The Admin and Master screens: the columns their saves send to the tables of admin.sql and
-- lookups.sql, and the tables those files do not hold. Run after both (files run in name order).
alter table tblCompanyMst add column Tel text default '';
alter table tblCompanyMst add column AreaCode text default '';
alter table tblCompanyMst add column Cell text default '';
alter table tblCompanyMst add column Fax text default '';
alter table tblCompanyMst add column Person text default '';
alter table tblCompanyMst add column MailId text default '';
alter table tblCompanyMst add column WebSite text default '';
alter table tblCompanyMst add column STaxNo text default '';
alter table tblCompanyMst add column CTaxNo text default '';
alter table tblCompanyMst add column IACNo text default '';
alter table tblCompanyMst add column SBINo text default '';
alter table tblCompanyMst add column RegNo text default '';
alter table tblCompanyMst add column ESICode text default '';
alter table tblCompanyMst add column PFCode text default '';
alter table tblCompanyMst add column PanNo text default '';
alter table tblCompanyMst add column STINNo text default '';
alter table tblCompanyMst add column ToMailId text default '';
alter table tblCompanyMst add column EmailPassword text default '';
alter table tblCompanyMst add column SMTPServer text default '';
alter table tblCompanyMst add column SSLRequired text default '';
alter table tblCompanyMst add column SMTPPort text default '';
alter table tblCompanyMst add column VATNo text default '';
alter table tblCompanyMst add column BankId integer default 0;

alter table tblGenMst add column VATNo text default '';
alter table tblGenMst add column EUROIBANCode text default '';
alter table tblGenMst add column GBPIBANCode text default '';
alter table tblGenMst add column USDIBANCode text default '';
alter table tblGenMst add column AccNo text default '';
alter table tblGenMst add column CompanyId integer default 0;

alter table tblParameters add column CostUnApproval text default 'N';
alter table tblParameters add column InvAuto text default 'N';
alter table tblParameters add column FabCostingApprovalRequired text default 'N';


alter table tblFabricMst add column LstUpdtOn text default '';
alter table tblTrimMst add column SecUnit text default '';
alter table tblTrimMst add column ConvCalc text default '';
alter table tblProdProcessMst add column ProdCode text default '';
alter table tblProdProcessMst add column Slno integer default 0;
alter table tblProdProcessMst add column DepdProcessid integer default 0;
alter table tblProdProcessMst add column Defal text default 'N';
alter table tblProdProcessMst add column Active text default 'Y';
alter table tblSalesCountryMst add column CreatedOn text default '';
alter table tblSalesCountryMst add column ModifiedOn text default '';
-- The account type a category was given for (the general master saves and reads it).
alter table tblCategoryAssignDtl add column AccType text default '';

-- A buyer's countries, the banks of a company, buyer or account, a company's registration and
-- VAT numbers (an account's categories, tblCategoryAssignDtl, stand in lookups.sql).
create table tblcountryDtl (BuyerId integer, CountryId integer, CompanyId integer, Slno integer);
create table tblBankAssignDtl (
  CompanyId integer default 0, BuyerId integer default 0, GenId integer default 0, BankId integer,
  BAccNo text default '', BSwiftCode text default '', BUSDIBANCode text default '',
  BEUROIBANCode text default '', BGBPIBANCode text default '', SortCode text default '', Slno integer);
create table tblRegAndVATDtl (CompanyId integer, RegistrationNo text, VATNo text, TaxNo text, Slno integer);

-- Terms and conditions: Ind is the kind (F fabric, T trim, O other, G grey) and the purchase
-- type (IndType: I import, L local, P purchase).
create table tblTermsAndcond (
  TermsId integer primary key, Description text, Ind text, IndType text, SLNO integer, CompanyId integer);

create table TblPayHolidayMst (HoliId integer primary key, HoliDt text, HoliName text);
create table TblCountryMapping (MapId integer primary key, BuyerId integer, Country text);

-- The trims of a basic trim template (tblBasicTrim_Template_Detail of lookups.sql) with what
-- FormBasicTrimsTemplate keeps of each and USP_BasicTrim_Template_Edit reads back.
alter table tblBasicTrim_Template_Detail add column Consumption float default 0;
alter table tblBasicTrim_Template_Detail add column Consumption_UomId integer default 0;
alter table tblBasicTrim_Template_Detail add column Rate float default 0;
alter table tblBasicTrim_Template_Detail add column Rate_UomId integer default 0;
alter table tblBasicTrim_Template_Detail add column Currency text default '';
alter table tblBasicTrim_Template_Detail add column Source text default '';
alter table tblBasicTrim_Template_Detail add column Slno integer default 0;

-- A screen's unsaved entry (SaveRestore, RestoreMe), under the machine's and the screen's name.
create table tblRestore (FileName text primary key, Snapshot text);

-- The history screens (frmDelHistory, frmInsertHistory) read each record's number and date.
alter table TblHistory add column HistoryId integer;
alter table TblHistory add column TranDate text;
create trigger TblHistoryNumber after insert on TblHistory
begin
  update TblHistory set HistoryId = new.rowid, TranDate = ifnull(new.DtTime, datetime('now','localtime')) where rowid = new.rowid;
end;
alter table tbldellog add column TranNo integer;
alter table tbldellog add column DtTime text;
create trigger tbldellogNumber after insert on tbldellog
begin
  update tbldellog set TranNo = new.rowid, DtTime = ifnull(new.DelDt, datetime('now','localtime')) where rowid = new.rowid;
end;

-- The screens of the history (History_Form_Id) by number.
create table tblFormdtl (Form_id integer primary key, Form_Name text);
insert into tblFormdtl (Form_id, Form_Name) values
  (1, 'Parameter Configuration'), (2, 'Terms And Conditions'), (7, 'Company Master'), (8, 'Buyer Master'),
  (9, 'General Master'), (10, 'Division Master'), (11, 'Garment Master'), (12, 'Color Master'),
  (14, 'UOM Converter'), (15, 'Country Master'), (16, 'Stylish Master'), (17, 'Season Master'),
  (18, 'Task Master'), (20, 'Composition Master'), (21, 'Size Master'), (22, 'Fabric Type Master'),
  (23, 'Fabric Master'), (24, 'Trim Master'), (25, 'Buyer Log'), (27, 'Production Process Master'),
  (28, 'Sample Type'), (29, 'Holiday Master'), (54, 'Garment Part'), (55, 'Count Construction Master'),
  (56, 'Yarn Type Master'), (57, 'Weave Type Master'), (58, 'Trim Description Master'), (59, 'Tax Master');

-- The records that others use, which the master screens may not delete (modCommon.Check4Del
-- reads "select count from MstV... where id = N"): one view a master, its ids as used.
create view MstVCountry as select CountryId as id from tblOrderDtl union all select CountryId from tblOrderCountryDtl union all select CountryId from tblSampleHdr union all select CountryId from tblPatternHdr union all select CountryId from tblTAhdr;
create view MStVHoliday as select HoliId as id from TblPayHolidayMst where 0;
create view MstVColor as select ColorId as id from tblColor_Template_Detail union all select ColorId from tblAssortDtl union all select ColorId from tblWoDtl;
create view MStvComponent as select ComponentId as id from tblGarCompMst;
create view MstVCount as select CountId as id from tblFabricMst union all select CountId from tblYarnMst union all select CountId from tblFabSpec;
create view MstVSample as select STypeId as id from tblSample_CutSlipHdr union all select STypeId from tblSample_DispatchHdr;
create view MstVTrimMst as select TrimId as id from tblBasicTrim_Template_Detail union all select TrimId from tblTrimSpec union all select TrimId from tblTrimPurDtl union all select TrimId from tblPreCostTrimDtl;
create view MstVUOM as select UOMId as id from tblFabricMst union all select UOMId from tblTrimMst union all select Base_UOMId from tblUOMConvertMst union all select Target_UOMId from tblUOMConvertMst;
create view MstvAcc as select AgentId as id from tblBuyerMst union all select BankId from tblBankAssignDtl union all select VendorId from tblTrimPurHdr union all select VendorId from tblFabSpec;
create view MstvContent as select ContentId as id from tblFabricMst union all select ContentId from tblTrimMst union all select ContentId from tblYarnMst;
create view MstvGarment as select GarmentId as id from tblOrderDtl union all select GarmentId from tblSampleHdr union all select GarmentId from tblPreCostHdr;
create view MstvSeason as select SeasonId as id from tblOrderDtl union all select SeasonId from tblSampleHdr union all select SeasonId from tblPreCostHdr;
create view MstvTax as select TaxId as id from tblTrimPurHdr;
create view MstvUser as select UserId as id from tblOrderHdr union all select UserId from tblSampleHdr;
create view MstvWeaven as select WeavenId as id from tblFabricMst union all select WeavenId from tblFabSpec;
create view mstvCompany as select CompanyId as id from tblOrderHdr union all select CompanyId from tblGenMst union all select CompanyId from tblTrimPurHdr;
create view mstvTrack as select TrackId as id from tblTrackAssign union all select TrackId from tblCPdtl;
create view mstvdivision as select DivId as id from tblGarmentMst union all select DeptId from tblBasicTrim_Template union all select DivId from tblPreCostHdr;

-- What frmMaster looks at before an account goes: the LCs of a bank, the purchases of a fabric
-- or yarn supplier.
create table tblLcHdr (LcId integer primary key, LcNo text, BankId integer, CompanyId integer, LCMasterId integer default 0);
create table tblFabPurHdr (FabPurId integer primary key, PurNo text, VendorId integer, CompanyId integer);
create table tblYarnPurHdr (YarnPurId integer primary key, PurNo text, VendorId integer, CompanyId integer);

-- The suppliers of a trim description (an item type), ticked in frmCommonMst (HSaveSupplier).
create table TblSupType (TypeId integer, SuppId integer);

-- The reports whose columns frmReportSetting lays out (Sh_ReportMaster).
create table tblReportMst (ReportId integer primary key, ReportName text, ReportCode text);
create table tblReportDtl (ReportId integer, ColumnName text, Selected text default 'T', Alignment integer default 0, ColWidth float default 10, Slno integer);
