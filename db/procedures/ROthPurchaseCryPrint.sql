-- Other purchase order @PoNo of company @CompanyID for its Format2 print (OtherPurchaseCrystalPrint):
-- the order with its company, its lines, its supplier, where it goes and on what terms, the IPOs
-- and styles its lines were bought for (their trim specifications), the company's order number
-- prefix and code, and the user who prepared it. The print reads the tables by their place, so
-- each but the lines gives a row, blank where there is nothing.
select H.PoNo, H.PurNo, H.PoType, strftime('%d/%m/%Y', H.PoDt) as PoDt, strftime('%d/%m/%Y', H.DelDt) as DelDt,
       H.Curr, H.ExRate, H.TotAmt, H.TaxAmt, H.TotalDiscountAmt, H.AdjCap, H.RndAmt, H.NetAmt, H.BDetails, H.MDetails,
       H.Remarks, H.Source, C.Company, C.Addr1, C.Addr2, C.Addr3, C.Area, C.City, C.Pincode, C.Tel, C.Fax, C.MailId,
       C.STaxNo, C.CTaxNo, C.AreaCode, C.PanNo, C.STINNo
  from tblTrimPurHdr H left join tblCompanyMst C on C.CompanyId = H.CompanyID
 where H.PoNo = @PoNo and H.CompanyID = @CompanyID;
select D.POSLNo, D.TrimId as TrimID, ifnull(T.ItemCode, '') as ItemCode, ifnull(T.ItemDesc, '') as ItemDesc,
       D.nQty, D.nRate, D.Unit, D.Amount, D.Remarks
  from tblTrimPurDtl D left join tblTrimMst T on T.TrimId = D.TrimId
 where D.PoNo = @PoNo order by D.POSLNo;
select G.* from tblTrimPurHdr H left join tblGenMst G on G.AccId = H.VendorID where H.PoNo = @PoNo;
-- Delivered to the company or unit (Type C or U) of ToUnit.
select coalesce(C.Company, U.AccName, '') as DeliveryTo, coalesce(C.Addr1, U.Addr1, '') as DeliveryAddr1,
       coalesce(C.Addr2, U.Addr2, '') as DeliveryAddr2, coalesce(C.Addr3, U.Addr3, '') as DeliveryAddr3,
       coalesce(C.City, U.City, '') as DeliveryCity, H.ToSupp, H.FShip1 as Fship, H.FShip2, H.FTerms, H.FPMTBY,
       H.FMode, H.FPTransmit, H.PDestination, H.POrigin, H.PartShip, H.TranShip, H.TestRpt, H.ExcessQty,
       strftime('%d/%m/%Y', H.ETD) as ExpTD, strftime('%d/%m/%Y', H.ETA) as ExpTA
  from tblTrimPurHdr H left join tblCompanyMst C on H.Type = 'C' and C.CompanyId = H.ToUnit
  left join tblGenMst U on H.Type = 'U' and U.AccId = H.ToUnit
 where H.PoNo = @PoNo;
with Bought as (
  select distinct S.Ipono, ifnull(O.StyleNo, '') as Style
    from tblTrimPurDtl D join tblTrimSpec S on S.Spno = D.SPNO left join tblOrderHdr O on O.IPONO = S.Ipono
   where D.PoNo = @PoNo and D.SPNO <> 0)
select Ipono, Style from Bought union all select null, null where not exists (select 1 from Bought) order by 1;
select ifnull(P.TrimPoNoPrefix, '') as TrimPoNoPrefix, ifnull(P.TrimPoCode, '') as TrimPoCode
  from tblCompanyMst C left join tblParameters P on P.CompanyId = C.CompanyId where C.CompanyId = @CompanyID;
select ifnull(U.UserName, '') as UserName from tblTrimPurHdr H left join tblUserMst U on U.UserId = H.EntryId where H.PoNo = @PoNo;
