-- The delivery challan of issue @IssueNo (@Type T: trims): the issue with its company (C...) and
-- the unit it went to (V...), then its lines as the challan's five columns (description, item code,
-- style, quantity, unit).
select H.IssuesNo as IssueNO, strftime('%d/%m/%Y', H.IssueDt) as IssueDt, H.Pupose,
       C.Company, C.Addr1 as CAddr1, C.Addr2 as CAddr2, C.Addr3 as CAddr3, C.Area as CArea, C.City as CCity,
       C.Pincode as CPin, '' as CTel, '' as CStINNO,
       G.AccName as Vendor, G.Addr1 as VAddr1, G.Addr2 as VAddr2, G.Addr3 as VAddr3, G.Area as VArea,
       G.City as VCity, G.Pincode as VPin, G.Tel as VTel, G.STINNo as VStINNO
  from tblTrimIssueHdr H
  left join tblCompanyMst C on C.CompanyId = H.CompanyId
  left join tblGenMst G on G.AccId = H.UnitId
 where H.IssueNo = @IssueNo;
select ifnull(T.ItemDesc, '') as Description, ifnull(T.ItemCode, D.TrimId) as ItemCode, ifnull(D.StyleNo, '') as Style,
       D.nQty as Qty, ifnull(U.UOMCode, D.Unit) as Unit
  from tblTrimIssueDtl D left join tblTrimMst T on T.TrimId = D.TrimId left join tblUOMMst U on U.UOMId = D.Qty_UomId
 where D.IssueNo = @IssueNo order by D.SlNo;
