-- Critical path (time and action): the task templates (frmTrackAssignment), the critical paths
-- of orders and samples with their tasks, users and work-in-progress notes (Form1,
-- frmCriticalPathUpdate, frmmyTask), the T&A schedules (frmShedTA, frmUpdateTA), the holidays the
-- plan skips and the target chat (FrmAlert).

-- Template rows: the tasks of a template (Type: R, S, E, G or the template's name), in Slno order.
create table tblTrackAssign (
  TrackID integer, Slno integer, Type text, Days integer default 0, DependID integer default 0,
  TaskGroup text default 'D', TemplateGroup text default '', UserList text default '');

-- One row a template, as the template lookup lists them.
create view ViewTrackAssign as
  select Type as TATemplateDays, Type, max(TemplateGroup) as TemplateGroup
    from tblTrackAssign group by Type;


-- The week's day off of each company (0 Sunday .. 6 Saturday), which the plan skips.
alter table tblCompanyMst add column WeekDays integer default 0;

-- A critical path: Type B (an order, by Ipono) or S (a sample, by SampleId).
create table tblCPhdr (
  TANo integer primary key, TADt text, Type text default 'B', CompanyID integer default 0,
  BuyerID integer default 0, Ipono integer default 0, SampleID integer default 0,
  SampleNo integer default 0, SampleDate text, OrderNo text default '', Qty integer default 0,
  UOM text default '', OrderDate text, ShipDt text, Style text default '', SeasonID integer default 0,
  GarmentID integer default 0, PlanDtBasedOn text default 'O', PlanDtType text default 'F',
  PlanBaseDate text, EntryUserID integer default 0, EntryDt text, LstModifyId integer default 0,
  LstUpdDt text, Closed text default 'N', Template_Type text default '');

create table tblCPdtl (
  TANo integer, TaSlno integer, TrackID integer, First_PlannedDt text, PlannedDt text,
  LeadDays integer default 0, Depend_TrackID integer default 0, TaskGroup text default 'D');

-- The users of each task (one row a colour for a colour-wise task), and how far each got.
create table tblCPuserdtl (
  TANo integer, TrackID integer, ColorID integer default 0, UserID integer,
  ActualDt text, Status text default 'N', Remarks text default '');

-- The work-in-progress notes of a task.
create table tblCPhistorydtl (
  TANo integer, TrackId integer, ColorId integer default 0, UserId integer default 0,
  WIPDt text, WIP text default '');

create view vCP as
  select H.*, ifnull(C.Company, '') as Company, ifnull(B.Buyer, '') as Buyer,
         ifnull(S.Season, '') as Season, ifnull(G.Garment, '') as Garment
    from tblCPhdr H
    left join tblCompanyMst C on C.CompanyId = H.CompanyID
    left join tblBuyerMst B on B.BuyerId = H.BuyerID
    left join tblSeasonMst S on S.SeasonId = H.SeasonID
    left join tblGarmentMst G on G.GarmentId = H.GarmentID;

create view vBulkCP as select * from vCP where Type = 'B';
create view vSampleCP as select * from vCP where Type = 'S';

create view vCPdetail as
  select D.*, T.TrackName, ifnull(DT.TrackName, '') as DependantTrack
    from tblCPdtl D
    join tblTrackMst T on T.TrackId = D.TrackID
    left join tblTrackMst DT on DT.TrackId = D.Depend_TrackID;

-- Target chat: who has joined, and the messages, each to one user.
create table tblChatUserList (UserID integer primary key, JoinDt text, Active text default 'Y');
create table tblChatMsg (
  MsgId integer primary key, UserId integer, FromUserId integer, Msg text,
  MsgDt text default (datetime('now','localtime')), Seen text default 'N');

-- The factories (units) that make each order, by its work orders: one row an IPO and unit, and
-- one an order line and unit, as the delivery schedule (frmSchedule) counts each order once a factory.
create view ViewWorkOrderwiseView as
  select W.Ipono as IPONO, W.UnitId, ifnull(G.AccName, '') as Factory, min(D.Factory_Delivery_Date) as Factory_Delivery_Date
    from tblWoHdr W left join tblGenMst G on G.AccId = W.UnitId left join tblWoDtl D on D.WoNo = W.WoNo
   group by W.Ipono, W.UnitId, G.AccName;
create view ViewWorkOrderOrderwiseView as
  select W.OrderId as OrderID, W.UnitId, ifnull(G.AccName, '') as Factory
    from tblWoHdr W left join tblGenMst G on G.AccId = W.UnitId
   group by W.OrderId, W.UnitId, G.AccName;

-- A T&A schedule (frmShedTA): its header, its tasks (TASlNo in the screen's order) and the users
-- of each task with their days, as the screen sends them in its Root document.
create table tblTAhdr (
  TANo integer primary key, TADt text, CompanyId integer default 0, BuyerId integer default 0, OrderNo text default '',
  Style text default '', Type text, Reference text default '', RefId integer default 0, RefDt text, GarmentId integer default 0,
  SeasonId integer default 0, UserId integer default 0, CountryId integer default 0, Closed text default 'N',
  ExcludeSun text default 'N', TemplateDays integer default 0, PlanType text default 'O');
create table tbltadtl (
  TANo integer, TASlNo integer, TrackId integer, PlannedDt text, Purpose text default '', LeadDays integer default 0,
  DependentId integer default 0, Description text default '', Remarks text default '', MarkRow text default 'N');
create table tblTAUserDtl (
  TANo integer, TASlNo integer, SlNo integer, UserId integer, ActualDt text, Remarks text default '', Status text default '',
  Days integer default 0, Snoozeallowed integer default 0, CancelAll integer default 0, Completed integer default 0);

-- Daily production entries (formStyleProdEntry): a header a process and day, its colours (each of
-- one work order) and their sizes, by the colour's place (ColorSlNo), and the day's headcount.
create table tblDlyProdHdr (
  ProdNo integer primary key, ProdDt datetime, Remarks text default '', WoNo integer default 0, Type text default 'D',
  VendorId integer default 0, DelDt text default '19000101', ProdProcessId integer default 0, EntryType integer default 0,
  CurrUnitID integer default 0, IssuedTo integer default 0, ProdType text default '', Shift integer default 0,
  LineId integer default 0);
create table tblDlyProdColorDtl (
  ProdNo integer, Color text, ColorSlNo integer, TotQty integer default 0, nRate float default 0, Amount float default 0,
  RetQty integer default 0, Wono integer, Wrkd integer default 0, LineId integer default 0);
create table tblDlyProdSizeDtl (
  ProdNo integer, Color text, ColorSlNo integer, SizeSlNo integer, ASize text, nQty integer default 0);
create table tbldlyProdworkerdtl (
  ProdNo integer, ProdProcessId integer, WoNo integer, CurrUnitID integer, WDate datetime, Preworker integer default 0,
  Absworker integer default 0);
-- A unit's sewing lines.
create table tbllinehdr (LineId integer primary key, LineName text not null, UnitId integer default 0);
-- The units that have work orders, with the orders' buyers and seasons.
create view ProcessView as
select distinct H.UnitId, ifnull(G.AccName, '') as UnitName, D.BuyerId, D.SeasonId
  from tblWoHdr H join tblOrderDtl D on D.OrderId = H.OrderId left join tblGenMst G on G.AccId = H.UnitId;
-- The production entries with their process and the style (IPO style no.) of their first work order.
create view MultiProdView as
select H.ProdNo, H.ProdDt, H.DelDt, '' as Vendor, H.Remarks, H.EntryType, H.Type, H.WoNo, H.ProdProcessId,
       ifnull(P.ProdName, '') as ProdName, ifnull(O.StyleNo, '') as Style
  from tblDlyProdHdr H left join tblProdProcessMst P on P.ProdProcessId = H.ProdProcessId
  left join tblWoHdr W on W.WoNo = (select min(C.Wono) from tblDlyProdColorDtl C where C.ProdNo = H.ProdNo)
  left join tblOrderDtl D on D.OrderId = W.OrderId left join tblOrderHdr O on O.IPONO = D.IPONO;
create view rDlyProdHelp as
select ProdNo, ProdDt, DelDt, Vendor, Remarks, EntryType, Type, WoNo, ProdProcessId from MultiProdView;
-- Each production entry's quantities a work order, colour and size, with its process.
create view DlyProdSizeView as
select S.ProdNo, H.ProdProcessId, C.Wono, S.Color, S.ASize, S.nQty
  from tblDlyProdSizeDtl S join tblDlyProdColorDtl C on C.ProdNo = S.ProdNo and C.ColorSlNo = S.ColorSlNo
  join tblDlyProdHdr H on H.ProdNo = S.ProdNo;
