-- The delivery notes that issued from one received line (@FabRecDtlid).
select fih.Gdn_no, strftime('%d/%m/%Y', fih.Gdn_date) as Gdn_date, fih.Issue_to, fid.Issue_To_Style,
       fid.Challan_Ref, fid.Issue_Qty, fd.FabricType, fd.FabCompName as FabComp, fd.GSM, fd.Width, fd.Color
  from tblFabricIssueDtl fid
  join tblFabricIssueHdr fih on fih.FabricIssue_id = fid.FabricIssue_id
  join FabricReceiptLines fd on fd.FabRecDtlid = fid.FabRecDtlId
 where fid.FabRecDtlId = @FabRecDtlid
 order by fih.Gdn_no;
