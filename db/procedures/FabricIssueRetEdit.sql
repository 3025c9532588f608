-- A delivery note's lines (@FabricIssue_id) as SamFabricIssue opens them for Edit.
select fd.FabRecid, fd.FabRecDtlid, fd.Sno, fd.Fbarcode, fd.Fbarcode as barcode, fd.RecDate as Receiveddate, fd.Buyer, fd.BuyerGroupName,
       fd.Division, fd.Season, fd.SampleType, fd.Style, fd.Ipo_No, fd.Orderref, fd.ModelRef, fd.HOD, fd.FabricType,
       fd.FabCompName as FabComp, fd.FabricTypeNew, fd.GSM, fd.Width, fd.Color, fd.NoofRoll, fd.Qty_Received,
       fd.updateIssQty, fd.Store_No, fd.UOMDesc, fd.Uomid,
       fid.Challan_Ref, fid.Issue_Qty, fid.Issue_To_Ipo, fid.Issue_To_Style, fid.Remarks
  from tblFabricIssueDtl fid
  join FabricReceiptLines fd on fd.FabRecDtlid = fid.FabRecDtlId
 where fid.FabricIssue_id = @FabricIssue_id
 order by fid.FabricIssueDtl_id;
