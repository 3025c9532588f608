-- The sizes (Table) and the work orders as text (Table1) of IPO style @Style of buyer @BuyerId
-- (where not 0), for the sizes a production entry of process @ProcessId lays out
-- (formStyleProdEntry's GetSizeRec).
drop table if exists temp.ProdSizeWo;
create temp table ProdSizeWo as
select H.WoNo from tblWoHdr H join tblOrderDtl D on D.OrderId = H.OrderId join tblOrderHdr O on O.IPONO = D.IPONO
 where O.StyleNo = @Style and (@BuyerId = 0 or D.BuyerId = @BuyerId);
select ASize from tblWoDtl where WoNo in (select WoNo from ProdSizeWo) group by ASize order by min(SizeSlNo);
select cast(WoNo as text) as Wono from ProdSizeWo order by WoNo;
