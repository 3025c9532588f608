-- After an amendment (FrmPreCosting.Update_CostRate): the costing's approved buyer and factory
-- prices become its arrived prices, the cost rate that the costing helps show.
update tblPreCostHdr set ArrivedPrice_Buyer = @BuyerPrice, ArrivedPrice_Factory = @FactoryPrice where CostNo = @Costno;
select changes() as Updated;
