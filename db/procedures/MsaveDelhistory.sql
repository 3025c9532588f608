-- The deletion log: @HeaderDoc is the XML of the tbldellog row that the screen built (user,
-- form, what was deleted and why); it is kept whole in Remarks.
insert into tbldellog (UserName, FormName, TranDesc, Remarks, Reason) values ('', '', 'Deleted', @HeaderDoc, '');
