-- The fabric inventory (FabricInventoryReport, AlterFabricStockReport): each received line that
-- @Strcond picks with what is issued of it (IssuedQty), its balance (AvailableQty) and who received it.
select fh.FabRecid, fd.FabRecDtlid, fh.Grn_no as GRN_No, fd.GrnDate as GRN_Date, fd.RecDate as Receiveddate,
       fh.ChallanRef, fd.AccName, fd.Buyer, fd.BuyerGroupName as BuyerGroup, fd.Division, fd.Season,
       fd.SampleType, fd.Style, fd.Ipo_No, fd.HOD, fd.FabricType, fd.FabCompName as FabComp, fd.FabricTypeNew,
       fd.GSM, fd.Width, fd.Color, fd.NoofRoll, fd.Qty_Received, fd.updateIssQty as IssuedQty,
       fd.Qty_Received - fd.updateIssQty as AvailableQty, fd.UOMDesc, fd.Store_No, fd.Sno, fd.Fbarcode,
       ifnull(U.UserName, '') as UserName
  from tblFabricRecHdr fh
  join FabricReceiptLines fd on fd.FabRecid = fh.FabRecid
  left join tblUserMst U on U.UserId = fh.Created_by
 where 1=1 {@Strcond}
 order by fh.Grn_no, fd.Sno;
