-- Alerts that users send one another (FrmAlerts); the main window shows a user's at login.
create table tblalertmsg (
  AltertId integer primary key, AlMsg text default '', AlSubj text default '', AlPriority integer default 3,
  AlCrBy integer, AlCrDt text default (datetime('now','localtime')), AlLifeTime integer default 1,
  PAlertId integer default 0);

create table tblalertmsgDtl (AltertId integer, UserId integer);
