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
-- and to the Master menu and Forum › DataBase Connection Informations.
insert into tblUserRights (UserId, MenuName, SlNo) values
  (1, 'mnuMasters', 10), (1, 'mnuCompanyMst', 11), (1, 'mnuBuyerMst', 12), (1, 'mnuGeneralMst', 13),
  (1, 'mnuDiv', 14), (1, 'mnuStylish', 15), (1, 'mnuSeasonMst', 16), (1, 'mnuTrackMstlst', 17),
  (1, 'MnuTrackMst', 18), (1, 'mnuContent', 19), (1, 'mnuFabric', 20), (1, 'mnuFabType', 21),
  (1, 'mnuFabricDet', 22), (1, 'mnuSampleType', 23), (1, 'mnuGarmentMst', 24), (1, 'mnuColorMst', 25),
  (1, 'mnuColorTemplateBuyerwise', 26), (1, 'MnuUOMMst', 27), (1, 'MnuUOMConv', 28), (1, 'mnuCountryMst', 29),
  (1, 'mnuSizeMst', 30), (1, 'mnuTrims', 31), (1, 'mnuTrimDtl', 32), (1, 'MenuItemBasicTrimTemplate', 33),
  (1, 'MenuItemCat', 34), (1, 'mnuBuyerLogMst', 35), (1, 'mnuProdProc', 36), (1, 'mnuHolidayMst', 37),
  (1, 'MenuItemCountryMapping', 38), (1, 'MnuSalesCtry', 39), (1, 'MenuItemDepartmentMaster', 40),
  (1, 'MenuItemDesignationMaster', 41), (1, 'mnuForum', 42), (1, 'MenuItemConnInfo', 43);
-- One division: the critical path status (frmCriticalPathrRPTs) lists the divisions and opens on the first.
insert into tblDivMst (DivId, Division) values (1, 'GENERAL');
