-- The open work orders of IPO style @Style (of buyer @BuyerId, IPO @IpoNo and unit @UnitId where
-- these are not 0) for a new production entry of process @ProcessId (formStyleProdEntry), as
-- pairs of a table's name and its rows: Wono (the orders' headers), Size (their sizes), Color
-- (each order's colours and pending total) and Quantity (each colour and size's pending
-- quantity: the work order's less what the process's entries already hold). No table at all when
-- no work order is found.
drop table if exists temp.ProdWo;
create temp table ProdWo as
select H.WoNo as Wono, D.IPONO as IpoNO, ifnull(D.OrderNo, '') as OrderNo, strftime('%d/%m/%Y', H.WoDt) as WoDate,
       ifnull(G.Garment, '') as Garment, ifnull(D.ArtNo, '') as ArtNo, ifnull(U.AccName, '') as Unit
  from tblWoHdr H join tblOrderDtl D on D.OrderId = H.OrderId join tblOrderHdr O on O.IPONO = D.IPONO
  left join tblGarmentMst G on G.GarmentId = D.GarmentId left join tblGenMst U on U.AccId = H.UnitId
 where O.StyleNo = @Style and (@BuyerId = 0 or D.BuyerId = @BuyerId) and (@IpoNo = 0 or D.IPONO = @IpoNo)
   and (@UnitId = 0 or H.UnitId = @UnitId);
drop table if exists temp.ProdQty;
create temp table ProdQty as
select W.WoNo, W.Color, min(W.ColorSlNo) as ColorSlNo, W.ASize, min(W.SizeSlNo) as SizeSlNo,
       sum(W.WoQty) - ifnull((select sum(V.nQty) from DlyProdSizeView V where V.ProdProcessId = @ProcessId and V.Wono = W.WoNo
                                                                   and V.Color = W.Color and V.ASize = W.ASize), 0) as WoQty
  from tblWoDtl W where W.WoNo in (select Wono from ProdWo) group by W.WoNo, W.Color, W.ASize;
select 'Wono' where exists (select 1 from ProdWo);
select * from ProdWo order by Wono;
select 'Size' where exists (select 1 from ProdWo);
select ASize from ProdQty group by ASize order by min(SizeSlNo);
select 'Color' where exists (select 1 from ProdWo);
select WoNo, Color, sum(WoQty) as TotalQty, ifnull((select P.Slno from tblProdProcessMst P where P.ProdProcessId = @ProcessId), 0) as ProdSlNo
  from ProdQty group by WoNo, Color order by WoNo, min(ColorSlNo);
select 'Quantity' where exists (select 1 from ProdWo);
select WoNo, Color, ASize, WoQty from ProdQty order by WoNo, ColorSlNo, SizeSlNo;
