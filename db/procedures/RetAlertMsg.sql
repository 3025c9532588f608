-- The alerts sent to @userID that are still within their life time (days), with the sender's
-- name, as FrmAlerts reads them.
select M.AltertId, M.AlMsg, ifnull(U.UserName, '') as AlCrBy, M.AlPriority,
       strftime('%d/%m/%Y', M.AlCrDt) as CrDate, M.AlSubj, D.UserId as UID
  from tblalertmsg M
  join tblalertmsgDtl D on D.AltertId = M.AltertId
  left join tblUserMst U on U.UserId = M.AlCrBy
 where D.UserId = @userID
   and date(M.AlCrDt, '+' || M.AlLifeTime || ' days') >= date('now', 'localtime')
 order by M.AlPriority, M.AltertId desc;
