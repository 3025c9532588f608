-- A T&A schedule as frmShedTA shows it: the header with its names (Table), the tasks with their
-- names and the task each depends on (Table1), each task's users (Table2) and the order line of
-- its order number (Table3); the header's dates as its pickers show them (dd/MM/yyyy).
select H.TANo, strftime('%d/%m/%Y', H.TADt) as TADt, H.CompanyId, ifnull(C.Company, '') as Company, H.CountryId, ifnull(CO.Country, '') as Country,
       H.BuyerId, ifnull(B.Buyer, '') as Buyer, H.OrderNo, H.Style, H.Reference, H.RefId, strftime('%d/%m/%Y', H.RefDt) as RefDt, H.GarmentId,
       ifnull(G.Garment, '') as Garment, H.SeasonId, ifnull(S.Season, '') as Season, H.Type, H.Closed, H.ExcludeSun,
       H.TemplateDays as templatedays
  from tblTAhdr H left join tblCompanyMst C on C.CompanyId = H.CompanyId left join tblCountryMst CO on CO.CountryId = H.CountryId
  left join tblBuyerMst B on B.BuyerId = H.BuyerId left join tblGarmentMst G on G.GarmentId = H.GarmentId
  left join tblSeasonMst S on S.SeasonId = H.SeasonId
 where H.TANo = @TANO;
select D.MarkRow, ifnull(M.TrackName, '') as TrackName, D.TrackId, D.PlannedDt, D.Purpose, ifnull(DM.TrackName, '') as Depend,
       D.DependentId as DependID, D.LeadDays as Days, D.Description, D.Remarks
  from tbltadtl D left join tblTrackMst M on M.TrackId = D.TrackId left join tblTrackMst DM on DM.TrackId = D.DependentId
 where D.TANo = @TANO order by D.TASlNo;
select U.TASlNo, ifnull(US.UserName, '') as UserName, U.UserId as UserID, U.Days, U.CancelAll, U.Snoozeallowed, U.Completed
  from tblTAUserDtl U left join tblUserMst US on US.UserId = U.UserId
 where U.TANo = @TANO order by U.TASlNo, U.SlNo;
select O.OrderId from tblOrderDtl O join tblTAhdr H on H.OrderNo = O.OrderNo where H.TANo = @TANO limit 1;
