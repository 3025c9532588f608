-- Target chat (FrmAlert). @Type JOIN puts @userID among the active users, ROLL takes them off;
-- JOIN and READ answer the messages to @userID not yet read (with the sender's code) and mark
-- them read.
insert or replace into tblChatUserList (UserID, JoinDt, Active)
  select @userID, datetime('now','localtime'), 'Y' where @Type = 'JOIN';
update tblChatUserList set Active = 'N' where UserID = @userID and @Type = 'ROLL';
select M.MsgId, U.UserCode, M.Msg, strftime('%d/%m/%Y %H:%M', M.MsgDt) as MsgDt
  from tblChatMsg M join tblUserMst U on U.UserId = M.FromUserId
 where M.UserId = @userID and M.Seen = 'N' and @Type <> 'ROLL'
 order by M.MsgId;
update tblChatMsg set Seen = 'Y' where UserId = @userID and @Type <> 'ROLL';
