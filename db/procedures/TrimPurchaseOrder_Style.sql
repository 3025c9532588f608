-- The styles of the orders that trim purchase order @Trim_Po_Id buys for.
select distinct O.StyleNo as Style from tblTrimPurchaseDtl D join tblTrimSpec S on S.Spno = D.Spno
  join tblOrderHdr O on O.IPONO = S.Ipono where D.Trim_Po_Id = @Trim_Po_Id;
