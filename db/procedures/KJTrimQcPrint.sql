-- The QC pass @QCNO for its report: Table the pass with its receipt and vendor, Table1 its lines.
select H.QcSNo as QcNo, strftime('%d/%m/%Y', H.QcDt) as QcDt, R.RecSNo as RecNo, strftime('%d/%m/%Y', R.RecDt) as RecDt, R.DCNO,
       ifnull(G.AccName, '') as Vendor, ifnull(C.Company, '') as Company, H.Remarks
  from tblTrimQcHdr H join tblTrimRecHdr R on R.RecNo = H.RecNo left join tblTrimPurHdr P on P.PoNo = R.PONo
  left join tblGenMst G on G.AccId = P.VendorID left join tblCompanyMst C on C.CompanyId = P.CompanyID
 where H.QcNo = @QCNO;
select ifnull(T.ItemCode, R.TrimID) as Item, ifnull(T.ItemDesc, '') as Description, Q.QcQty as Passed, Q.Reject,
       Q.ExcessQty as Excess, Q.Unit
  from tblTrimQcDtl Q join tblTrimQcHdr H on H.QcNo = Q.QcNo join tblTrimRecDtl R on R.RecNo = H.RecNo and R.RecSLNO = Q.RecSLNO
  left join tblTrimMst T on T.TrimId = R.TrimID
 where Q.QcNo = @QCNO order by Q.SLNo;
