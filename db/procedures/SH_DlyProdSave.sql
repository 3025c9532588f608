-- Saves a new daily production entry (formStyleProdEntry): its header from @HeaderDoc (the date
-- sent month first, MM/dd/yyyy hh:mm:ss tt), its colours from @SubDetailColor, their sizes from
-- @SubDetailSize, and the day's headcount (@PreWorker, @AbsWorker); answers the entry's number as @ProdNo.
insert into tblDlyProdHdr (ProdNo, ProdDt, Remarks, WoNo, Type, VendorId, DelDt, ProdProcessId, EntryType, CurrUnitID, IssuedTo, ProdType, Shift, LineId)
select (select ifnull(max(ProdNo), 0) + 1 from tblDlyProdHdr),
       substr(ProdDt, 7, 4) || '-' || substr(ProdDt, 1, 2) || '-' || substr(ProdDt, 4, 2), ifnull(Remarks, ''), WoNo, Type, VendorId,
       DelDt, ProdProcessId, EntryType, CurrUnitID, Issuedto, ProdType, Shift, LineId
  from temp.HeaderDoc_tblDlyProdHdr;
insert into tblDlyProdColorDtl (ProdNo, Color, ColorSlNo, TotQty, nRate, Amount, RetQty, Wono, Wrkd, LineId)
select (select max(ProdNo) from tblDlyProdHdr), Color, ColorSlNo, TotQty, nRate, Amount, RetQty, Wono, Wrkd, LineId
  from temp.SubDetailColor_tblDlyProdColorDtl;
insert into tblDlyProdSizeDtl (ProdNo, Color, ColorSlNo, SizeSlNo, ASize, nQty)
select (select max(ProdNo) from tblDlyProdHdr), Color, ColorSlNo, SizeSlNo, ASize, nQty
  from temp.SubDetailSize_tblDlyProdSizeDtl;
insert into tbldlyProdworkerdtl (ProdNo, ProdProcessId, WoNo, CurrUnitID, WDate, Preworker, Absworker)
select ProdNo, ProdProcessId, WoNo, CurrUnitID, ProdDt, @PreWorker, @AbsWorker
  from tblDlyProdHdr where ProdNo = (select max(ProdNo) from tblDlyProdHdr);
select max(ProdNo) as ProdNo from tblDlyProdHdr;
