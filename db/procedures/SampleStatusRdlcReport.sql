-- The sample status (frmSampDetails): the samples that @StrCond picks (by the columns of
-- tblSampleHdr), a row a fabric, with the picture where @WithImage is 1.
select * from (
  select H.*, H.SamplesNo as SampleSNo, ifnull(B.Buyer, '') as Buyer, ifnull(D.Division, '') as Division,
         H.Purpose as ProgramRef, H.PatternType as Pattern, ifnull(K.UnitName, '') as Factory, H.Quantity as TotPcs,
         H.Instructions as Remarks, H.Style as StyleDesc, ifnull(F.Position, '') as Position,
         ifnull(M.Content, '') as Composition, ifnull(M.GSM, '') as FabricGSM,
         trim(ifnull(M.ItemType, '') || ' ' || ifnull(M.Content, '')) as FabricDescription,
         case when @WithImage = 1 and length(H.SampPic) > 10 then 1 else 0 end as Image,
         case when @WithImage = 1 then H.SampPic end as SamplePict
    from tblSampleHdr H
    left join tblBuyerMst B on B.BuyerId = H.BuyerID
    left join tblDivMst D on D.DivId = H.DivId
    left join KPurchaseUnit K on K.TypeID = H.SuppId
    left join tblSampleFabricDtl F on F.SampNo = H.SampNo
    left join FabricMst M on M.FabId = F.FabID) S
 where 1=1 {@StrCond}
 order by SampNo desc;
