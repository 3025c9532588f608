-- Daily production entry @ProdNo of process @ProdProcessId as formStyleProdEntry shows it again,
-- as pairs of a table's name and its rows: Wono (the entry's work orders), Size, CurrUnit,
-- Worker (the day's headcount) and Issued; then one row a colour of those work orders with the
-- entry's line, total and return, then one a colour and size: the pending quantity (the work
-- order's less the process's other entries), the entry's and the balance. Nothing when the entry
-- is not found. (@Style is the screen's filter; the entry's own work orders decide.)
drop table if exists temp.ProdHdr;
create temp table ProdHdr as select * from tblDlyProdHdr where ProdNo = @ProdNo and ProdProcessId = @ProdProcessId;
drop table if exists temp.ProdWo;
create temp table ProdWo as
select H.WoNo as Wono, D.IPONO as IpoNO, ifnull(D.OrderNo, '') as OrderNo, strftime('%d/%m/%Y', H.WoDt) as WoDate,
       ifnull(G.Garment, '') as Garment, ifnull(D.ArtNo, '') as ArtNo, ifnull(U.AccName, '') as Unit
  from tblWoHdr H join tblOrderDtl D on D.OrderId = H.OrderId
  left join tblGarmentMst G on G.GarmentId = D.GarmentId left join tblGenMst U on U.AccId = H.UnitId
 where H.WoNo in (select C.Wono from tblDlyProdColorDtl C join ProdHdr P on P.ProdNo = C.ProdNo);
drop table if exists temp.ProdQty;
create temp table ProdQty as
select W.WoNo, W.Color, min(W.ColorSlNo) as ColorSlNo, W.ASize, min(W.SizeSlNo) as SizeSlNo,
       sum(W.WoQty) - ifnull((select sum(V.nQty) from DlyProdSizeView V where V.ProdProcessId = @ProdProcessId and V.ProdNo <> @ProdNo
                            and V.Wono = W.WoNo and V.Color = W.Color and V.ASize = W.ASize), 0) as TotalQty,
       ifnull((select sum(V.nQty) from DlyProdSizeView V where V.ProdNo = @ProdNo and V.Wono = W.WoNo and V.Color = W.Color
                  and V.ASize = W.ASize), 0) as EnterQty
  from tblWoDtl W where W.WoNo in (select Wono from ProdWo) group by W.WoNo, W.Color, W.ASize;
select 'Wono' where exists (select 1 from ProdHdr);
select * from ProdWo order by Wono;
select 'Size' where exists (select 1 from ProdHdr);
select ASize from ProdQty group by ASize order by min(SizeSlNo);
select 'CurrUnit' where exists (select 1 from ProdHdr);
select ifnull(G.AccName, '') as CurrUnit, H.CurrUnitID as CurrID from ProdHdr H left join tblGenMst G on G.AccId = H.CurrUnitID;
select 'Worker' where exists (select 1 from ProdHdr);
select ifnull((select Preworker from tbldlyProdworkerdtl where ProdNo = H.ProdNo), 0) as Preworker,
       ifnull((select Absworker from tbldlyProdworkerdtl where ProdNo = H.ProdNo), 0) as Absworker from ProdHdr H;
select 'Issued' where exists (select 1 from ProdHdr);
select ifnull(G.AccName, '') as IssuedTo, H.IssuedTo as IssuedID from ProdHdr H left join tblGenMst G on G.AccId = H.IssuedTo;
select Q.WoNo as Wono, Q.Color, ifnull(L.LineName, '') as LineName, ifnull(C.LineId, 0) as LineId, ifnull(C.Wrkd, 0) as Wrkd,
       ifnull(C.TotQty, 0) as EnterQty, sum(Q.TotalQty) as TotalQty, ifnull(C.RetQty, 0) as ReturnQty,
       ifnull((select P.Slno from tblProdProcessMst P where P.ProdProcessId = @ProdProcessId), 0) as ProdSlno
  from ProdQty Q left join tblDlyProdColorDtl C on C.ProdNo = @ProdNo and C.Wono = Q.WoNo and C.Color = Q.Color
  left join tbllinehdr L on L.LineId = C.LineId
 where exists (select 1 from ProdHdr)
 group by Q.WoNo, Q.Color order by Q.WoNo, min(Q.ColorSlNo);
select WoNo as Wono, Color, ASize, TotalQty, EnterQty, TotalQty - EnterQty as BalQty
  from ProdQty where exists (select 1 from ProdHdr) order by WoNo, ColorSlNo, SizeSlNo;
