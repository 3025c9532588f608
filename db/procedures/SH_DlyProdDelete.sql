-- Deletes daily production entry @ProdNo of process @ProdProcessId (formStyleProdEntry) with its
-- colours, sizes and headcount.
delete from tblDlyProdSizeDtl where ProdNo in (select ProdNo from tblDlyProdHdr where ProdNo = @ProdNo and ProdProcessId = @ProdProcessId);
delete from tblDlyProdColorDtl where ProdNo in (select ProdNo from tblDlyProdHdr where ProdNo = @ProdNo and ProdProcessId = @ProdProcessId);
delete from tbldlyProdworkerdtl where ProdNo in (select ProdNo from tblDlyProdHdr where ProdNo = @ProdNo and ProdProcessId = @ProdProcessId);
delete from tblDlyProdHdr where ProdNo = @ProdNo and ProdProcessId = @ProdProcessId;
