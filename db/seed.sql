-- The least data a start needs: one company, one unit, one user to log in with (ADMIN, password
-- admin) and that user's rights to the Admin menu.
insert into tblCompanyMst (CompanyId, Company, ShCode, Addr1, City, State, Country)
  values (1, 'TARGET GARMENTS', 'TG', 'No. 1, Main Road', 'Tiruppur', 'Tamil Nadu', 'India');
insert into tblGenMst (AccId, AccName, AccType, ShCode) values (1, 'MAIN UNIT', 'U', 'MU');
insert into tblUserMst (UserId, UserCode, UserName, Password, Dept) values (1, 'ADMIN', 'Administrator', 'admin', 'ADMIN');
insert into tblParameters (CompanyId) values (1);
insert into tblUserRights (UserId, MenuName, SlNo) values
  (1, 'mnuAdmin', 1),
  (1, 'mnuUserrights', 2),
  (1, 'MenuItemTermsAndConditions', 3),
  (1, 'mnuParamConfig', 4),
  (1, 'mnuUser', 5),
  (1, 'mnuLogOff', 6),
  (1, 'mnuChangePass', 7),
  (1, 'MnuDelHis', 8),
  (1, 'mnuEx', 9);
-- One division: the critical path status (frmCriticalPathrRPTs) lists the divisions and opens on the first.
insert into tblDivMst (DivId, Division) values (1, 'GENERAL');
