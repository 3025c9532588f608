-- The fabric inventory without the width: the received lines that @Strcond picks, one row a
-- receipt, quality, composition, GSM and colour, kept where @Having holds.
select fh.FabRecid, min(fd.FabRecDtlid) as FabRecDtlid, fh.Grn_no as GRN_No, fd.GrnDate as GRN_Date,
       fd.RecDate as Receiveddate, fh.ChallanRef, fd.AccName, fd.Buyer, fd.BuyerGroupName as BuyerGroup,
       fd.Division, fd.Season, fd.SampleType, fd.Style, fd.Ipo_No, fd.HOD, fd.FabricType,
       fd.FabCompName as FabComp, fd.FabricTypeNew, fd.GSM, '' as Width, fd.Color,
       sum(fd.NoofRoll) as NoofRoll, sum(fd.Qty_Received) as Qty_Received, sum(fd.updateIssQty) as IssuedQty,
       sum(fd.Qty_Received - fd.updateIssQty) as AvailableQty, fd.UOMDesc, min(fd.Sno) as Sno,
       min(fd.Store_No) as Store_No, ifnull(U.UserName, '') as UserName
  from tblFabricRecHdr fh
  join FabricReceiptLines fd on fd.FabRecid = fh.FabRecid
  left join tblUserMst U on U.UserId = fh.Created_by
 where 1=1 {@Strcond}
 group by fh.FabRecid, fd.Fabric_Type, fd.FabComp, fd.GSM, fd.Color
 {@Having}
 order by fh.Grn_no;
