-- Costing Status (frmCostingStatus): the pre costings that @StrCond picks (on the costing's own
-- columns, H), each with its group fabrics and, per group, the trim (TG), process (PG), factory (FG)
-- and buyer (BG) costs of its break down; the picture when @WithImage is 1. With them, the prices
-- that each of its first five amendments (Pre Costing › Amend, by amendment number n) kept, 0
-- where it has fewer: AmendnFPriceCnf/AmendnBPriceCnf the factory and buyer price of the costing,
-- and Amend1FPricen/Amend1BPricen again for its confirmed group's line, Amend2..Amend5 for the
-- lines of groups 1 to 4 (the amendment's break down). Factory prices (FG too) are the break
-- down's row 7 and buyer prices (BG too) its row 12, the price per piece after the adjustment.
-- The 0 is 0.0, as the column takes the type of the first row's value and an integer one drops
-- the cents.
with AM as (select A.CostNo, A.AmendNo, A.ArrivedPrice_Factory as F, A.ArrivedPrice_Buyer as B,
  FD.Group1 as F1, FD.Group2 as F2, FD.Group3 as F3, FD.Group4 as F4, BD.Group1 as B1, BD.Group2 as B2, BD.Group3 as B3, BD.Group4 as B4
  from tblPreCostAmendHdr A
  left join tblPreCostAmendBreakDownDtl FD on FD.CostNo = A.CostNo and FD.AmendNo = A.AmendNo and FD.Slno = 7
  left join tblPreCostAmendBreakDownDtl BD on BD.CostNo = A.CostNo and BD.AmendNo = A.AmendNo and BD.Slno = 12)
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
  ifnull(M1.F,0.0) as Amend1FPriceCnf, ifnull(M1.B,0.0) as Amend1BPriceCnf, ifnull(M1.F,0.0) as Amend1FPrice1, ifnull(M1.B,0.0) as Amend1BPrice1, ifnull(M1.F1,0.0) as Amend2FPrice1, ifnull(M1.B1,0.0) as Amend2BPrice1,
  ifnull(M1.F2,0.0) as Amend3FPrice1, ifnull(M1.B2,0.0) as Amend3BPrice1, ifnull(M1.F3,0.0) as Amend4FPrice1, ifnull(M1.B3,0.0) as Amend4BPrice1, ifnull(M1.F4,0.0) as Amend5FPrice1, ifnull(M1.B4,0.0) as Amend5BPrice1,
  ifnull(M2.F,0.0) as Amend2FPriceCnf, ifnull(M2.B,0.0) as Amend2BPriceCnf, ifnull(M2.F,0.0) as Amend1FPrice2, ifnull(M2.B,0.0) as Amend1BPrice2, ifnull(M2.F1,0.0) as Amend2FPrice2, ifnull(M2.B1,0.0) as Amend2BPrice2,
  ifnull(M2.F2,0.0) as Amend3FPrice2, ifnull(M2.B2,0.0) as Amend3BPrice2, ifnull(M2.F3,0.0) as Amend4FPrice2, ifnull(M2.B3,0.0) as Amend4BPrice2, ifnull(M2.F4,0.0) as Amend5FPrice2, ifnull(M2.B4,0.0) as Amend5BPrice2,
  ifnull(M3.F,0.0) as Amend3FPriceCnf, ifnull(M3.B,0.0) as Amend3BPriceCnf, ifnull(M3.F,0.0) as Amend1FPrice3, ifnull(M3.B,0.0) as Amend1BPrice3, ifnull(M3.F1,0.0) as Amend2FPrice3, ifnull(M3.B1,0.0) as Amend2BPrice3,
  ifnull(M3.F2,0.0) as Amend3FPrice3, ifnull(M3.B2,0.0) as Amend3BPrice3, ifnull(M3.F3,0.0) as Amend4FPrice3, ifnull(M3.B3,0.0) as Amend4BPrice3, ifnull(M3.F4,0.0) as Amend5FPrice3, ifnull(M3.B4,0.0) as Amend5BPrice3,
  ifnull(M4.F,0.0) as Amend4FPriceCnf, ifnull(M4.B,0.0) as Amend4BPriceCnf, ifnull(M4.F,0.0) as Amend1FPrice4, ifnull(M4.B,0.0) as Amend1BPrice4, ifnull(M4.F1,0.0) as Amend2FPrice4, ifnull(M4.B1,0.0) as Amend2BPrice4,
  ifnull(M4.F2,0.0) as Amend3FPrice4, ifnull(M4.B2,0.0) as Amend3BPrice4, ifnull(M4.F3,0.0) as Amend4FPrice4, ifnull(M4.B3,0.0) as Amend4BPrice4, ifnull(M4.F4,0.0) as Amend5FPrice4, ifnull(M4.B4,0.0) as Amend5BPrice4,
  ifnull(M5.F,0.0) as Amend5FPriceCnf, ifnull(M5.B,0.0) as Amend5BPriceCnf, ifnull(M5.F,0.0) as Amend1FPrice5, ifnull(M5.B,0.0) as Amend1BPrice5, ifnull(M5.F1,0.0) as Amend2FPrice5, ifnull(M5.B1,0.0) as Amend2BPrice5,
  ifnull(M5.F2,0.0) as Amend3FPrice5, ifnull(M5.B2,0.0) as Amend3BPrice5, ifnull(M5.F3,0.0) as Amend4FPrice5, ifnull(M5.B3,0.0) as Amend4BPrice5, ifnull(M5.F4,0.0) as Amend5FPrice5, ifnull(M5.B4,0.0) as Amend5BPrice5,
  case when @WithImage = 1 and I.ImageData is not null then 1 else 0 end as Image, case when @WithImage = 1 then I.ImageData end as ImageData
from (select C.*, ifnull((select GBuyerId from tblBuyerMst where BuyerId = C.BuyerId),0) as GBuyerId from tblPreCostHdr C) H
left join tblPreCostBreakDownDtl T on T.CostNo = H.CostNo and T.Slno = 2
left join tblPreCostBreakDownDtl P on P.CostNo = H.CostNo and P.Slno = 3
left join tblPreCostBreakDownDtl FC on FC.CostNo = H.CostNo and FC.Slno = 7
left join tblPreCostBreakDownDtl BC on BC.CostNo = H.CostNo and BC.Slno = 12
left join tblImageMst I on I.ImageId = H.ImageID
left join AM M1 on M1.CostNo = H.CostNo and M1.AmendNo = 1
left join AM M2 on M2.CostNo = H.CostNo and M2.AmendNo = 2
left join AM M3 on M3.CostNo = H.CostNo and M3.AmendNo = 3
left join AM M4 on M4.CostNo = H.CostNo and M4.AmendNo = 4
left join AM M5 on M5.CostNo = H.CostNo and M5.AmendNo = 5
where 1 = 1 {@StrCond}
order by H.CostNo desc;
