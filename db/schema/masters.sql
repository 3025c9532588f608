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
alter table tblBasicTrim_Template_Detail add column Consumption real default 0;
alter table tblBasicTrim_Template_Detail add column Consumption_UomId integer default 0;
alter table tblBasicTrim_Template_Detail add column Rate real default 0;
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
  (28, 'Sample Type'), (29, 'Holiday Master');
