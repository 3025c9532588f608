-- Saves the changes of daily production entry @ProdNo (formStyleProdEntry): the header's date,
-- remarks, entry type and units from @HeaderDoc, its colours and sizes written again from
-- @SubDetailColor and @SubDetailSize, and the day's headcount (@PreWorker, @AbsWorker).
update tblDlyProdHdr
   set (ProdDt, Remarks, EntryType, CurrUnitID, IssuedTo) =
       (select substr(D.ProdDt, 7, 4) || '-' || substr(D.ProdDt, 1, 2) || '-' || substr(D.ProdDt, 4, 2), ifnull(D.Remarks, ''),
               D.EntryType, D.CurrUnitID, D.Issuedto from temp.HeaderDoc_tblDlyProdHdr D)
 where ProdNo = @ProdNo;
delete from tblDlyProdColorDtl where ProdNo = @ProdNo;
delete from tblDlyProdSizeDtl where ProdNo = @ProdNo;
insert into tblDlyProdColorDtl (ProdNo, Color, ColorSlNo, TotQty, nRate, Amount, RetQty, Wono, Wrkd, LineId)
select @ProdNo, Color, ColorSlNo, TotQty, nRate, Amount, RetQty, Wono, Wrkd, LineId from temp.SubDetailColor_tblDlyProdColorDtl;
insert into tblDlyProdSizeDtl (ProdNo, Color, ColorSlNo, SizeSlNo, ASize, nQty)
select @ProdNo, Color, ColorSlNo, SizeSlNo, ASize, nQty from temp.SubDetailSize_tblDlyProdSizeDtl;
update tbldlyProdworkerdtl
   set (CurrUnitID, WDate, Preworker, Absworker) = (select CurrUnitID, ProdDt, @PreWorker, @AbsWorker from tblDlyProdHdr where ProdNo = @ProdNo)
 where ProdNo = @ProdNo;
select @ProdNo;
