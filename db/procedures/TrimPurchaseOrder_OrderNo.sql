-- The order numbers that trim purchase order @Trim_Po_Id buys for.
select distinct ifnull(O.OrderNo, S.OrderId) as OrderNo from tblTrimPurchaseDtl D join tblTrimSpec S on S.Spno = D.Spno
  left join tblOrderDtl O on O.OrderId = S.OrderId where D.Trim_Po_Id = @Trim_Po_Id;
