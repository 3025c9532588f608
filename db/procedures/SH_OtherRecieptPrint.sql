-- The other receipt @RecNO as frmOthReceipt prints it: the receipt with its company (C...) and
-- vendor (V...) addresses, then its lines (item, description, quantity, unit).
select H.RecSNo as RecNO, strftime('%d/%m/%Y', H.RecDt) as RecDate, H.DCNO, strftime('%d/%m/%Y', H.DCDt) as DcDate,
       P.PurNo as PoNO, strftime('%d/%m/%Y', P.PoDt) as PoDate,
       C.Company, C.Addr1 as CAddr1, C.Addr2 as CAddr2, C.Addr3 as CAddr3, C.Area as CArea, C.City as CCity,
       C.State as CState, C.Pincode as CPin, '' as CTel,
       G.AccName as Vendor, G.Addr1 as VAddr1, G.Addr2 as VAddr2, G.Area as VArea, G.City as VCity,
       G.State as VState, G.Pincode as VPin, G.Tel as VTel
  from tblTrimRecHdr H
  join tblTrimPurHdr P on P.PoNo = H.PONo
  left join tblCompanyMst C on C.CompanyId = P.CompanyID
  left join tblGenMst G on G.AccId = P.VendorID
 where H.RecNo = @RecNO;
select ifnull(T.ItemCode, D.TrimID) as Item, ifnull(T.ItemDesc, '') as Description, D.RecQty as Qty, D.Unit
  from tblTrimRecDtl D left join tblTrimMst T on T.TrimId = D.TrimID
 where D.RecNo = @RecNO order by D.RecSLNO;
