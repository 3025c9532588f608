-- The buyers of the orders that trim purchase order @Trim_Po_Id buys for.
select distinct B.Buyer from tblTrimPurchaseDtl D join tblTrimSpec S on S.Spno = D.Spno
  join tblOrderHdr O on O.IPONO = S.Ipono join tblBuyerMst B on B.BuyerId = O.BuyerId where D.Trim_Po_Id = @Trim_Po_Id;
