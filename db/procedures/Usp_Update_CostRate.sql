-- After an amendment (FrmPreCosting.Update_CostRate, on the Pre Costing and the Factory Costing
-- screen alike): the costing's approved buyer and factory prices become its arrived prices, the cost
-- rate that the costing helps show. @Costno is the screen's own costing, a pre costing or a factory
-- costing; the two are numbered apart (bPreCostingSave), so each header is written only by its own.
update tblPreCostHdr set ArrivedPrice_Buyer = @BuyerPrice, ArrivedPrice_Factory = @FactoryPrice where CostNo = @Costno;
update tblFactoryCostHdr set ArrivedPrice_Buyer = @BuyerPrice, ArrivedPrice_Factory = @FactoryPrice where CostNo = @Costno;
select (select count(*) from tblPreCostHdr where CostNo = @Costno) + (select count(*) from tblFactoryCostHdr where CostNo = @Costno) as Updated;
