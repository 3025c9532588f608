-- The received line of a roll (@barcode) that a delivery note can issue from.
select fd.FabRecid, fd.FabRecDtlid, fd.Sno, fd.Fbarcode, fd.Fbarcode as barcode, fd.RecDate as Receiveddate, fd.Buyer, fd.BuyerGroupName,
       fd.Division, fd.Season, fd.SampleType, fd.Style, fd.Ipo_No, fd.Orderref, fd.ModelRef, fd.HOD, fd.FabricType,
       fd.FabCompName as FabComp, fd.FabricTypeNew, fd.GSM, fd.Width, fd.Color, fd.NoofRoll, fd.Qty_Received,
       fd.updateIssQty, fd.Store_No, fd.UOMDesc, fd.Uomid,
       fh.ChallanRef, fh.ChallanRef as Challan_Ref, 0 as Issue_Qty
  from FabricReceiptLines fd
  join tblFabricRecHdr fh on fh.FabRecid = fd.FabRecid
 where fd.Fbarcode = cast(@barcode as text);
