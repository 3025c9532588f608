-- The order review (AOrderReview) of all the order lines of an IPO.
select 'Header' where exists (select 1 from tblOrderDtl D where D.IPONO = @Ipono);
select C.Company, D.IPONO as IpoNo, ifnull(B.Buyer,'') as Buyer, group_concat(distinct D.Style) as Style, sum(D.Qty) as Qty, ifnull(strftime('%d/%m/%Y', max(D.ShipDt)),'') as Shipdt
from tblOrderDtl D left join tblCompanyMst C on C.CompanyId = D.CompanyId left join tblBuyerMst B on B.BuyerId = D.BuyerId
where D.IPONO = @Ipono group by C.Company, D.IPONO, B.Buyer;
select 'Fabric' where exists (select 1 from tblFabSpec F where F.OrderId in (select OrderId from tblOrderDtl where IPONO = @Ipono));
select F.SpNo, ifnull(F.Color,'') as Color, ifnull(T.ItemType,'') as ItemType, ifnull(C.Content,'') as Content, ifnull(W.ItemType,'') as Weaven,
       ifnull(F.Width,'') as Width, F.QtyPcs, F.Cons, F.Estimate as Estimated, ifnull(strftime('%d/%m/%Y', F.FabReqDt),'') as PoDeptRcdDt,
       0 as Ordered, ifnull((select sum(R.Qty_Received) from tblFabricRecDtl R where R.OrderId = F.OrderId and R.Color = F.Color),0) as Recd,
       ifnull(F.Unit,'') as Unit, F.Rate
from tblFabSpec F left join tblTypeMst T on T.TypeId = F.TypeId left join tblContentMst C on C.ContentId = F.ContentId
left join tblTypeMst W on W.TypeId = F.WeavenId where F.OrderId in (select OrderId from tblOrderDtl where IPONO = @Ipono) order by F.SpNo;
select 'Trim' where exists (select 1 from tblTrimSpec F where F.OrderId in (select OrderId from tblOrderDtl where IPONO = @Ipono));
select F.Spno as SpNo, ifnull(F.ItemDesc,'') as TrimDesc, ifnull(C.Content,'') as Content, ifnull(F.ITStyle,'') as Style, ifnull(F.ITColor,'') as ItColor,
       ifnull(F.ITSize,'') as ItSize, F.QtyPcs, F.Cons, F.Estimate as Estimated, ifnull(strftime('%d/%m/%Y', F.TrimReqDt),'') as PoDeptRcdDt,
       ifnull((select sum(P.nQty) from tblTrimPurDtl P where P.SPNO = F.Spno),0) as Ordered,
       ifnull((select sum(R.RecQty) from tblTrimRecDtl R join tblTrimPurDtl P on P.PoNo = R.PONo and P.POSLNo = R.POSLNo where P.SPNO = F.Spno),0) as Recd,
       ifnull(F.Unit,'') as Unit, ifnull((select max(P.nRate) from tblTrimPurDtl P where P.SPNO = F.Spno), F.Rate) as NRate
from tblTrimSpec F left join tblTrimMst M on M.TrimId = F.TrimId left join tblContentMst C on C.ContentId = M.ContentId where F.OrderId in (select OrderId from tblOrderDtl where IPONO = @Ipono) order by F.Spno;
select 'TrimVendor' where exists (select 1 from tblTrimSpec F join tblTrimPurDtl P on P.SPNO = F.Spno where F.OrderId in (select OrderId from tblOrderDtl where IPONO = @Ipono));
select distinct P.SPNO as SpNo, ifnull(F.ItemDesc,'') as ItemDesc, H.PoNo, ifnull(strftime('%d/%m/%Y', H.PoDt),'') as PoDate,
       ifnull(strftime('%d/%m/%Y', H.DelDt),'') as DelDate, ifnull(V.AccName,'') as Vendor
from tblTrimSpec F join tblTrimPurDtl P on P.SPNO = F.Spno join tblTrimPurHdr H on H.PoNo = P.PoNo left join tblGenMst V on V.AccId = H.VendorID
where F.OrderId in (select OrderId from tblOrderDtl where IPONO = @Ipono) order by H.PoNo;
