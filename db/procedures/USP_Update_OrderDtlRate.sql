-- The buyer order lines made on the costing take its buyer price (FrmPreCosting.Update_CostRate,
-- when the user agrees to it after an amendment).
update tblOrderDtl set Rate = (select ArrivedPrice_Buyer from tblPreCostHdr where CostNo = @Costno) where CostNo = @Costno;
select changes() as Updated;
