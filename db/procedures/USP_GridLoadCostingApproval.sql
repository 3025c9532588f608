-- The pre costings for approval (frmCostingStatusApp); @StrCond is the screen's condition on the
-- costing's columns.
select * from (
  select H.CostNo, H.CostSno, H.CompanyId, H.BuyerId, ifnull(B.GBuyerId,0) as GbuyerId, H.DivId, H.GarmentId,
         H.Merch_UserId, H.SeasonId, H.CostDt, H.AppFlag, H.Approved, H.FinYear, ifnull(B.Buyer,'') as Buyer,
         ifnull(strftime('%d/%m/%Y', H.CostDt),'') as CostDate, ifnull(H.Style,'') as Style, ifnull(S.Season,'') as Season,
         ifnull(G.Garment,'') as Garment, ifnull(H.Fabric,'') as Fabric, ifnull(H.ArrivedPrice_Factory,0) as ArrivedPrice_Factory,
         ifnull(H.ArrivedPrice_Buyer,0) as ArrivedPrice_Buyer, case when H.AppFlag = 'Y' then 'Yes' else 'No' end as Approval
  from tblPreCostHdr H left join tblBuyerMst B on B.BuyerId = H.BuyerId left join tblSeasonMst S on S.SeasonId = H.SeasonId
  left join tblGarmentMst G on G.GarmentId = H.GarmentId
) as PreCost where 1 = 1 {@StrCond} order by CostSno desc;
