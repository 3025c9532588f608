-- GRN Close: the receipts that @Strcond picks, with who prepared and who closed them.
select fh.FabRecid, fh.Grn_no, fh.ChallanRef, strftime('%d/%m/%Y', fh.Receiveddate) as Receiveddate,
       fh.GatePass, ifnull(A.AccName, '') as AccName, ifnull(P.UserName, '') as PreparedBy, fh.Closed,
       case when fh.Closed = 'Y' then strftime('%d/%m/%Y', fh.ClosedOn) else '' end as ClosedOn,
       ifnull(C.UserName, '') as ClosedBy
  from tblFabricRecHdr fh
  left join tblGenMst A on A.AccId = fh.SupplierId
  left join tblUserMst P on P.UserId = fh.Created_by
  left join tblUserMst C on C.UserId = fh.ClosedBy
 where 1=1 {@Strcond}
 order by fh.Grn_no;
