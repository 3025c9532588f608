-- The GDN report (FabricGDNReport): the issued fabric lines that @Strcond picks (fih the
-- delivery note, fid its line, fd the received line it was issued from).
select fih.FabricIssue_id, fih.Gdn_no, strftime('%d/%m/%Y', fih.Gdn_date) as Gdn_date, fih.Issue_to as Issue_To,
       fid.Issue_To_Style, fid.Challan_Ref, fid.Issue_Qty, fid.Remarks, ifnull(U.UserName, '') as UserName,
       fd.FabRecDtlid, fd.RecDate as Receiveddate, fd.AccName, fd.Buyer, fd.BuyerGroupName as BuyerGroup,
       fd.Division, fd.Season, fd.SampleType, fd.Style, fd.Ipo_No, fd.HOD, fd.FabricType,
       fd.FabCompName as FabComp, fd.FabricTypeNew, fd.GSM, fd.Width, fd.Color, fd.UOMDesc, fd.Sno
  from tblFabricIssueHdr fih
  join tblFabricIssueDtl fid on fid.FabricIssue_id = fih.FabricIssue_id
  join FabricReceiptLines fd on fd.FabRecDtlid = fid.FabRecDtlId
  left join tblUserMst U on U.UserId = fih.Created_by
 where 1=1 {@Strcond}
 order by fih.Gdn_no, fd.Sno;
