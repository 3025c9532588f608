-- A receipt's lines (@FabRecid) as SamFabricReceipt opens them for Edit: names and their ids.
select fd.FabRecid, fd.FabRecDtlid, fd.Sno, fd.Fbarcode, fd.Fbarcode as barcode, fd.RecDate as Receiveddate, fd.Buyer, fd.BuyerGroupName,
       fd.Division, fd.Season, fd.SampleType, fd.Style, fd.Ipo_No, fd.Orderref, fd.ModelRef, fd.HOD, fd.FabricType,
       fd.FabCompName as FabComp, fd.FabricTypeNew, fd.GSM, fd.Width, fd.Color, fd.NoofRoll, fd.Qty_Received,
       fd.updateIssQty, fd.Store_No, fd.UOMDesc, fd.Uomid,
       fd.BuyerId, fd.BuyerGrp, fd.DivisionId, fd.SeasonId as Seasonid, fd.OrderId as Orderid,
       fd.Fabric_Type as fabTypeId, fd.FabComp as FabComId, fd.Rate, fd.Remarks
  from FabricReceiptLines fd
 where fd.FabRecid = @FabRecid
 order by fd.Sno;
