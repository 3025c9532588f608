-- Order Sheet's "Size Order" list (FrmOrderSheet.LoadSizes): the sizes of IPO @IpoNo, one a row,
-- in their size order.
select a.ASize from tblAssortDtl a join tblOrderDtl o on o.OrderId = a.OrderId
 where o.IPONO = @IpoNo group by a.SizeId, a.ASize order by min(a.SizeSlNo);
