-- Costing Status (frmCostingStatus): the pre costings that @StrCond picks (on the costing's own
-- columns, H), each with its group fabrics and, per group, the trim (TG), process (PG), factory (FG)
-- and buyer (BG) costs of its break down; the picture when @WithImage is 1.
select H.CostSno as CostNo, H.CostNo as CostActNo, ifnull(strftime('%d/%m/%Y', H.CostDt),'') as CostDt,
  ifnull((select UserName from tblUserMst where UserId = H.Merch_UserId),'') as Merchant,
  ifnull((select Buyer from tblBuyerMst where BuyerId = H.BuyerId),'') as Buyer, ifnull(H.Style,'') as Style,
  ifnull(H.Fabric,'') as Fabric, ifnull((select Garment from tblGarmentMst where GarmentId = H.GarmentId),'') as Garment,
  ifnull((select Division from tblDivMst where DivId = H.DivId),'') as Division, ifnull(H.Orderno,'') as OrderNo,
  ifnull(H.CostSize,'') as CostSize, ifnull(H.TargetPrice_Buyer,0) as TargetPrice_Buyer, ifnull(H.ArrivedPrice_Buyer,0) as ArrivedPrice_Buyer,
  ifnull(H.ArrivedPrice_Factory,0) as ArrivedPrice_Factory, ifnull(H.Curr,'') as Curr,
  case when H.WithGSP = 'Y' then 'Yes' else 'No' end as WithGSP, case when H.AppFlag = 'Y' then 'Yes' else 'No' end as Approved,
  case when H.App_UserId > 0 then ifnull((select UserName from tblUserMst where UserId = H.App_UserId),'') else '' end as ApprovedBy,
  case when H.App_UserId > 0 then ifnull(strftime('%d/%m/%Y', H.AppDt),'') else '' end as AppDt,
  ifnull(H.Status,'') as ConfirmStatus,
  (select ifnull(max(case when D.GroupList = 'Group1' and D.MainFabric = 'Y' then F.ItemCode end),'') from tblPreCostFabricDtl D left join tblFabricMst F on F.FabId = D.FabId where D.CostNo = H.CostNo) as Group1,
  (select ifnull(max(case when D.GroupList = 'Group2' and D.MainFabric = 'Y' then F.ItemCode end),'') from tblPreCostFabricDtl D left join tblFabricMst F on F.FabId = D.FabId where D.CostNo = H.CostNo) as Group2,
  (select ifnull(max(case when D.GroupList = 'Group3' and D.MainFabric = 'Y' then F.ItemCode end),'') from tblPreCostFabricDtl D left join tblFabricMst F on F.FabId = D.FabId where D.CostNo = H.CostNo) as Group3,
  (select ifnull(max(case when D.GroupList = 'Group4' and D.MainFabric = 'Y' then F.ItemCode end),'') from tblPreCostFabricDtl D left join tblFabricMst F on F.FabId = D.FabId where D.CostNo = H.CostNo) as Group4,
  ifnull(T.Group1,0) as TG1, ifnull(T.Group2,0) as TG2, ifnull(T.Group3,0) as TG3, ifnull(T.Group4,0) as TG4,
  ifnull(P.Group1,0) as PG1, ifnull(P.Group2,0) as PG2, ifnull(P.Group3,0) as PG3, ifnull(P.Group4,0) as PG4,
  ifnull(FC.Group1,0) as FG1, ifnull(FC.Group2,0) as FG2, ifnull(FC.Group3,0) as FG3, ifnull(FC.Group4,0) as FG4,
  ifnull(BC.Group1,0) as BG1, ifnull(BC.Group2,0) as BG2, ifnull(BC.Group3,0) as BG3, ifnull(BC.Group4,0) as BG4,
  ifnull(H.CnfGroup,'0') as CNFGroup, H.Group1_FNTotal, H.Group2_FNTotal, H.Group3_FNTotal, H.Group4_FNTotal, ifnull(H.ImageID,0) as ImageId,
  case when @WithImage = 1 and I.ImageData is not null then 1 else 0 end as Image, case when @WithImage = 1 then I.ImageData end as ImageData
from (select C.*, ifnull((select GBuyerId from tblBuyerMst where BuyerId = C.BuyerId),0) as GBuyerId from tblPreCostHdr C) H
left join tblPreCostBreakDownDtl T on T.CostNo = H.CostNo and T.Slno = 2
left join tblPreCostBreakDownDtl P on P.CostNo = H.CostNo and P.Slno = 3
left join tblPreCostBreakDownDtl FC on FC.CostNo = H.CostNo and FC.Slno = 7
left join tblPreCostBreakDownDtl BC on BC.CostNo = H.CostNo and BC.Slno = 11
left join tblImageMst I on I.ImageId = H.ImageID
where 1 = 1 {@StrCond}
order by H.CostNo desc;
