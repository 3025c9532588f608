-- The label of an issued roll (@Fbarcode), from its latest delivery note.
select fd.FabRecid, fd.FabRecDtlid, fd.Sno, fd.Fbarcode, fd.Fbarcode as barcode, fd.RecDate as Receiveddate, fd.Buyer, fd.BuyerGroupName,
       fd.Division, fd.Season, fd.SampleType, fd.Style, fd.Ipo_No, fd.Orderref, fd.ModelRef, fd.HOD, fd.FabricType,
       fd.FabCompName as FabComp, fd.FabricTypeNew, fd.GSM, fd.Width, fd.Color, fd.NoofRoll, fd.Qty_Received,
       fd.updateIssQty, fd.Store_No, fd.UOMDesc, fd.Uomid,
       fih.Gdn_no, strftime('%d/%m/%Y', fih.Gdn_date) as Gdn_date, fid.Challan_Ref as ChallanRef, fid.Issue_Qty
  from tblFabricIssueDtl fid
  join tblFabricIssueHdr fih on fih.FabricIssue_id = fid.FabricIssue_id
  join FabricReceiptLines fd on fd.FabRecDtlid = fid.FabRecDtlId
 where fd.Fbarcode = cast(@Fbarcode as text)
 order by fih.FabricIssue_id desc;
