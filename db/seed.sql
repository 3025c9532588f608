-- The least data a start needs: one company with its financial year (which the costings keep and
-- their Search lists by), one unit, one user to log in with (ADMIN, password admin) and that
-- user's rights to every menu item
-- that has a name of its own (the items named "X" stay hidden).
insert into tblCompanyMst (CompanyId, Company, ShCode, Addr1, City, State, Country)
  values (1, 'TARGET GARMENTS', 'TG', 'No. 1, Main Road', 'Tiruppur', 'Tamil Nadu', 'India');
insert into tblGenMst (AccId, AccName, AccType, ShCode) values (1, 'MAIN UNIT', 'U', 'MU');
insert into tblUserMst (UserId, UserCode, UserName, Password, Dept) values (1, 'ADMIN', 'Administrator', 'admin', 'ADMIN');
insert into tblParameters (CompanyId, FinYear) values (1, '2026');
insert into tblUserRights (UserId, MenuName, SlNo) values
  (1, 'mnuAdmin', 1), (1, 'mnuUserrights', 2), (1, 'MenuItemTermsAndConditions', 3),
  (1, 'mnuParamConfig', 4), (1, 'mnuSepAd1', 5), (1, 'mnuUser', 6), (1, 'mnuLogOff', 7),
  (1, 'mnuChangePass', 8), (1, 'MenuItem2', 9), (1, 'MnuDelHis', 10), (1, 'mnuEx', 11),
  (1, 'mnuMasters', 12), (1, 'mnuCompanyMst', 13), (1, 'mnuBuyerMst', 14),
  (1, 'mnuGeneralMst', 15), (1, 'mnuMstSep1', 16), (1, 'mnuDiv', 17), (1, 'mnuGarmentMst', 18),
  (1, 'mnuColorMst', 19), (1, 'mnuMstSep2', 20), (1, 'MnuUOMMst', 21), (1, 'MnuUOMConv', 22),
  (1, 'mnuCountryMst', 23), (1, 'mnuStylish', 24), (1, 'mnuSeasonMst', 25),
  (1, 'mnuTrackMstlst', 26), (1, 'MnuTrackMst', 27), (1, 'Mnutatemp', 28), (1, 'mnuMstSep3', 29),
  (1, 'mnuContent', 30), (1, 'mnuSizeMst', 31), (1, 'mnuFabric', 32), (1, 'mnuFabType', 33),
  (1, 'mnuFabricDet', 34), (1, 'mnuTrims', 35), (1, 'MenuItemBasicTrimTemplate', 36),
  (1, 'mnuTrimDtl', 37), (1, 'mnuMstSep4', 38), (1, 'mnuBuyerLogMst', 39), (1, 'mnuMstSep5', 40),
  (1, 'mnuProdProc', 41), (1, 'mnuSampleType', 42), (1, 'mnuHolidayMst', 43),
  (1, 'mnuPreOrder', 44), (1, 'mnuPreCosting', 45), (1, 'mnuPreSep', 46), (1, 'mnuprePD', 47),
  (1, 'mnuSample', 48), (1, 'mnuOrderMod', 49), (1, 'mnuBuyerOrder', 50), (1, 'mnuAssortment', 51),
  (1, 'mnuBOSep1', 52), (1, 'mnuFabSpec', 53), (1, 'mnuTrimSpec', 54), (1, 'mnuJobWork', 55),
  (1, 'mnuRequisation', 56), (1, 'mnuCostingRep', 57), (1, 'mnuCostReview', 58),
  (1, 'mnuSampleReq', 59), (1, 'mnuReqSep3', 60), (1, 'mnuformat2', 61), (1, 'mnuFabReq', 62),
  (1, 'mnuTrimReq', 63), (1, 'mnuWorkOrderReq', 64), (1, 'mnuPlanning', 65),
  (1, 'mnuInventory', 66), (1, 'mnuOtherPurchase', 67), (1, 'mnuOtherReceipt', 68),
  (1, 'mnuOtherIssues', 69), (1, 'mnuForum', 70), (1, 'Sampling', 71), (1, 'mnuSampleViewer', 72),
  (1, 'MenuFabricReceipt', 73), (1, 'menuSamFabIssue', 74), (1, 'MnuCutSlip', 75),
  (1, 'MnuDispatch', 76), (1, 'menuSamInventory', 77), (1, 'menuGDNReport', 78),
  (1, 'menuGRNClose', 79), (1, 'menuGRNReport', 80), (1, 'MnuSampleProductionReport', 81),
  (1, 'MnuSampleDispatchReport', 82), (1, 'MnuSampleStockReport', 83), (1, 'mnuTargetChat', 84),
  (1, 'mnuSTA', 85), (1, 'mnuCriticalPathEntry', 86), (1, 'mnuCriticalPathStatus', 87),
  (1, 'mnuApprovals', 88), (1, 'mnuApp', 89), (1, 'MnuApp2', 90), (1, 'mnuMIS', 91),
  (1, 'mnuSampStatus', 92), (1, 'mnuCostStatus', 93), (1, 'mnuTrackingStatus', 94),
  (1, 'mnuPPR', 95), (1, 'mnuordship', 96), (1, 'mnuMISSep1', 97), (1, 'mnuMnthSchedule', 98),
  (1, 'mnuDaySchedule', 99), (1, 'mnuMISSep2', 100), (1, 'mnuFactoryPassword', 101),
  (1, 'MenuItemLCOrderStatus', 102), (1, 'MenuItemShipmentTracker', 103),
  (1, 'MenuItemLCRequest', 104), (1, 'Mnulogistics', 105), (1, 'MenuItemOrderClosing', 106),
  (1, 'mnuMerchandiserSummaryReport', 107), (1, 'mnuCriticalPathView', 108),
  (1, 'MenuItemSamplingApproval', 109), (1, 'MenuBookOrder', 110),
  (1, 'MenuItemPendingOrder', 111), (1, 'MenuItemShippedOrder', 112),
  (1, 'MenuFactoryOrderReport', 113), (1, 'mnuFactoryCosting', 114),
  (1, 'mnuFactoryCostingRep', 115), (1, 'MNULCRequestPrint', 116),
  (1, 'MenuItemFactoryCostingReview', 117), (1, 'MenuItemWeblink', 118),
  (1, 'MenuItemConnInfo', 119), (1, 'ToolStripMenuItemSalesTracker', 120),
  (1, 'MenuItemCountryMapping', 121), (1, 'MenuItemCat', 122), (1, 'MenuAlert', 123),
  (1, 'mnuTrimPurchase', 124), (1, 'mnuTrimPurchaseStatus', 125),
  (1, 'MenuItemProductionEntry', 126), (1, 'MenuItemOrderSummaryReport', 127),
  (1, 'MnuSalesCtry', 128), (1, 'MenuItemDepartmentMaster', 129),
  (1, 'mnuColorTemplateBuyerwise', 130), (1, 'MenuItemDesignationMaster', 131),
  (1, 'MnuSupplierPI', 132), (1, 'MnuSupplierPIPayment', 133),
  (1, 'MenuItemSupplierPIAdjustment', 134), (1, 'MnuBudgetIP', 135), (1, 'MnuGBRpt', 136),
  (1, 'MnuBVsA', 137);
-- One division: the critical path status (frmCriticalPathrRPTs) lists the divisions and opens on the first.
insert into tblDivMst (DivId, Division) values (1, 'GENERAL');
