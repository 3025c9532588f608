-- The labels of a receipt's rolls (@FabRecId).
select fd.FabRecid, fd.FabRecDtlid, fd.Sno, fd.Fbarcode, fd.Fbarcode as barcode, fd.RecDate as Receiveddate, fd.Buyer, fd.BuyerGroupName,
       fd.Division, fd.Season, fd.SampleType, fd.Style, fd.Ipo_No, fd.Orderref, fd.ModelRef, fd.HOD, fd.FabricType,
       fd.FabCompName as FabComp, fd.FabricTypeNew, fd.GSM, fd.Width, fd.Color, fd.NoofRoll, fd.Qty_Received,
       fd.updateIssQty, fd.Store_No, fd.UOMDesc, fd.Uomid,
       fh.Grn_no, fd.GrnDate as Grn_date, fh.ChallanRef
  from FabricReceiptLines fd
  join tblFabricRecHdr fh on fh.FabRecid = fd.FabRecid
 where fd.FabRecid = @FabRecId
 order by fd.Sno;
