-- The users' updates of schedule @TANO (frmUpdateTA): each row of @doc's tbltauserdtl (by TASlNo
-- and SlNo) sets that user's state, date (sent month first, MM/dd/yyyy) and remarks.
update tblTAUserDtl
   set Status = (select D.Status from temp.doc_tbltauserdtl D where D.TASlNo = tblTAUserDtl.TASlNo and D.SlNo = tblTAUserDtl.SlNo),
       ActualDt = (select substr(D.ActualDt, 7, 4) || '-' || substr(D.ActualDt, 1, 2) || '-' || substr(D.ActualDt, 4, 2)
                     from temp.doc_tbltauserdtl D where D.TASlNo = tblTAUserDtl.TASlNo and D.SlNo = tblTAUserDtl.SlNo),
       Remarks = (select ifnull(D.Remarks, '') from temp.doc_tbltauserdtl D where D.TASlNo = tblTAUserDtl.TASlNo and D.SlNo = tblTAUserDtl.SlNo)
 where TANo = @TANO
   and exists (select 1 from temp.doc_tbltauserdtl D where D.TASlNo = tblTAUserDtl.TASlNo and D.SlNo = tblTAUserDtl.SlNo);
