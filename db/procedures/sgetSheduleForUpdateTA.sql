-- A T&A schedule as frmUpdateTA shows it for updating: the header with its names (Table) and one
-- row a task and user, with the user's state, date and remarks and the keys the update sends back
-- (TASLNO, SLNO) (Table1); the dates as the screen's pickers show them (dd/MM/yyyy   hh:mm:ss  tt
-- for the schedule's date).
select H.TANo, strftime('%d/%m/%Y   %I:%M:%S  ', H.TADt) || case when strftime('%H', H.TADt) < '12' then 'AM' else 'PM' end as TADt, H.CompanyId, ifnull(C.Company, '') as Company, H.CountryId, ifnull(CO.Country, '') as Country,
       H.BuyerId, ifnull(B.Buyer, '') as Buyer, H.OrderNo, H.Style, H.Reference, H.RefId, strftime('%d/%m/%Y', H.RefDt) as RefDt, H.GarmentId,
       ifnull(G.Garment, '') as Garment, H.SeasonId, ifnull(S.Season, '') as Season, H.Type
  from tblTAhdr H left join tblCompanyMst C on C.CompanyId = H.CompanyId left join tblCountryMst CO on CO.CountryId = H.CountryId
  left join tblBuyerMst B on B.BuyerId = H.BuyerId left join tblGarmentMst G on G.GarmentId = H.GarmentId
  left join tblSeasonMst S on S.SeasonId = H.SeasonId
 where H.TANo = @TANO;
select ifnull(M.TrackName, '') as TrackName, D.TrackId, D.PlannedDt, ifnull(U.Status, '') as status, U.ActualDt, U.UserId as UserID,
       ifnull(US.UserName, '') as UserName, ifnull(U.Remarks, '') as Remarks, U.SlNo as SLNO, U.TASlNo as TASLNO
  from tbltadtl D join tblTAUserDtl U on U.TANo = D.TANo and U.TASlNo = D.TASlNo
  left join tblTrackMst M on M.TrackId = D.TrackId left join tblUserMst US on US.UserId = U.UserId
 where D.TANo = @TANO order by D.TASlNo, U.SlNo;
