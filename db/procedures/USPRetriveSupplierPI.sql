-- The lines of supplier PI @PIID with their product and orders.
select D.*, ifnull(T.ItemDesc, '') as ItemDesc, ifnull(O.Style, '') as Style, ifnull(O.ArtNo, '') as ArtNo,
       ifnull(strftime('%d/%m/%Y', D.OrderDate), '') as OrderDt
  from TblSupplierPIDetail D left join tblOrderDtl O on O.OrderId = D.OrderId
  left join tblTrimMst T on T.TrimId = D.ProductId
 where D.PIID = @PIID;
