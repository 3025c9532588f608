-- The sample status (frmSampDetails): the samples that @StrCond picks (by the columns of
-- tblSampleHdr), a row a fabric (with its garment colour), its dates as dd/MM/yyyy (blank when not set), with the picture
-- where @WithImage is 1; no spec chart is kept, so SpecChart is blank.
select * from (
  select H.SampNo, H.SamplesNo, H.Finyear, H.SampDate, H.BuyerID, H.GarmentID, H.CountryID, H.CompID,
         H.Quantity, H.Instructions, H.PatternType, H.Purpose, H.FabricWash, H.GmtWash, H.DelReqDate,
         H.MFinished, H.UserID, H.WashDesc, H.Style, H.EnqNo, H.OrderID, H.Type, H.SBoth, H.Others,
         H.OrderNo, H.IpoNo, H.OrderDt, H.SampleType, H.GarmentType, H.FabType, H.GSM, H.Wgt, H.ArtNo,
         H.Reference, H.ReqTime, H.ImporterID, H.AmendHis, H.Label, H.SeasonID, H.SuppId, H.ModelNo, H.UOMId,
         H.WITHGSP, H.CostNo, H.Fabric, H.PackingIns, H.SampleSize, H.FabricOrigin, H.CadRcdDate,
         H.EmbroideryDesc, H.PrintDesc, H.DivId, H.OrigSampleReq, H.Approved, H.App_UserId, H.AppDt,
         H.SampPic,
         ifnull(strftime('%d/%m/%Y', H.OriginalSampleReceiptDate), '') as OriginalSampleReceiptDate,
         ifnull(strftime('%d/%m/%Y', H.FabricRcdTargetDate), '') as FabricRcdTargetDate,
         ifnull(strftime('%d/%m/%Y', H.FabricRcdDate), '') as FabricRcdDate, ifnull(strftime('%d/%m/%Y',
         H.SampleSendingDate), '') as SampleSendingDate,
         H.SamplesNo as SampleSNo, ifnull(B.Buyer, '') as Buyer, ifnull(D.Division, '') as Division,
         H.Purpose as ProgramRef, H.PatternType as Pattern, ifnull(K.AccName, '') as Factory, H.Quantity as TotPcs,
         H.Instructions as Remarks, H.Style as StyleDesc, ifnull(F.Position, '') as Position, ifnull(GC.ColorDesc, '') as Color, '' as SpecChart,
         ifnull(M.Content, '') as Composition, ifnull(M.GSM, 0) as FabricGSM,
         trim(ifnull(M.ItemType, '') || ' ' || ifnull(M.Content, '')) as FabricDescription,
         case when @WithImage = 1 and length(H.SampPic) > 10 then 1 else 0 end as Image,
         case when @WithImage = 1 then H.SampPic end as SamplePict
    from tblSampleHdr H
    left join tblBuyerMst B on B.BuyerId = H.BuyerID
    left join tblDivMst D on D.DivId = H.DivId
    left join tblGenMst K on K.AccId = H.SuppId
    left join tblSampleFabricDtl F on F.SampNo = H.SampNo
    left join tblColorMst GC on GC.ColorId = F.Garment_ColorId
    left join FabricMst M on M.FabId = F.FabID) S
 where 1=1 {@StrCond}
 order by SampNo desc;
-- Table 1, for "With Fabric": the fabric lines of the same samples, each with its fabric's code,
-- composition and GSM.
select F.SampNo, ifnull(M.ItemCode, '') as Fabric, ifnull(M.Content, '') as Composition, ifnull(M.GSM, '') as GSM,
       ifnull(F.Position, '') as Position
  from tblSampleFabricDtl F
  left join FabricMst M on M.FabId = F.FabID
 where F.SampNo in (select SampNo from tblSampleHdr where 1=1 {@StrCond})
 order by F.SampNo desc, F.SLNo;
