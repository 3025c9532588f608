-- The delivery notes that issued from the lines of receipt @FabRecid like line @FabRecDtlid
-- (same quality, composition, GSM and colour, any width).
select fih.Gdn_no, strftime('%d/%m/%Y', fih.Gdn_date) as Gdn_date, fih.Issue_to, fid.Issue_To_Style,
       fid.Challan_Ref, fid.Issue_Qty, fd.FabricType, fd.FabCompName as FabComp, fd.GSM, fd.Width, fd.Color
  from tblFabricIssueDtl fid
  join tblFabricIssueHdr fih on fih.FabricIssue_id = fid.FabricIssue_id
  join FabricReceiptLines fd on fd.FabRecDtlid = fid.FabRecDtlId
  join tblFabricRecDtl L on L.FabRecDtlid = @FabRecDtlid
 where fd.FabRecid = @FabRecid and fd.Fabric_Type = L.Fabric_Type and fd.FabComp = L.FabComp
   and fd.GSM = L.GSM and fd.Color = L.Color
 order by fih.Gdn_no;
