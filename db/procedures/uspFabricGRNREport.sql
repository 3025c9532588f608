-- The GRN report (FabricGRNReport): the received fabric lines that @Strcond picks (fh the
-- receipt, fd its line).
select fh.FabRecid, fd.FabRecDtlid, fh.Grn_no, fd.GrnDate as Grn_date, fd.RecDate as Receiveddate,
       fh.ChallanRef, fh.GatePass, fd.AccName, fd.Buyer, fd.BuyerGroupName as BuyerGroup, fd.Division,
       fd.Season, fd.SampleType, fd.Style, fd.Ipo_No, fd.HOD, fd.FabricType, fd.FabCompName as FabComp,
       fd.FabricTypeNew, fd.GSM, fd.Width, fd.Color, fd.NoofRoll, fd.Qty_Received, fd.Rate, fd.UOMDesc,
       fd.Sno, fd.Remarks, fd.Store_No, ifnull(U.UserName, '') as UserName
  from tblFabricRecHdr fh
  join FabricReceiptLines fd on fd.FabRecid = fh.FabRecid
  left join tblUserMst U on U.UserId = fh.Created_by
 where 1=1 {@Strcond}
 order by fh.Grn_no, fd.Sno;
