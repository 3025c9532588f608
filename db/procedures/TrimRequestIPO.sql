-- Trim Requisition (frmIPOReq, Filter): 0 the IPO, 1 the trim items of its specification (S) as
-- the item master (Q) names them, 2 its sizes, 3 the specification's rows. @strCond is the
-- screen's condition on S and Q; @intType and @ShowCons are not kept.
select H.IPONO as IpoNo, strftime('%d/%m/%Y', H.IPODt) as IPODT, ifnull(B.Buyer,'') as Buyer, ifnull(C.Company,'') as Company,
       ifnull(H.StyleNo,'') as Style, ifnull((select group_concat(OrderNo, '/') from tblOrderDtl where IPONO = H.IPONO), '') as OrderNO, H.TotalQty
  from tblOrderHdr H left join tblBuyerMst B on B.BuyerId = H.BuyerId left join tblCompanyMst C on C.CompanyId = H.CompanyId
 where H.IPONO = @IPONO;
select distinct ifnull(Q.Type,'') as Type, ifnull(Q.Content,'') as Content, ifnull(Q.ItemDesc, S.ItemDesc) as ItemDesc,
       ifnull(Q.ItColor,'') as Itcolor, ifnull(Q.ItStyle,'') as ItStyle, ifnull(Q.ItSize,'') as ITSize, S.TrimId as TrimID
  from tblTrimSpec S left join QryTrimMst Q on Q.TrimId = S.TrimId
 where S.Ipono = @IPONO {@strCond};
select a.ASize as Sizes, a.SizeId from tblAssortDtl a join tblOrderDtl o on o.OrderId = a.OrderId
 where o.IPONO = @IPONO group by a.SizeId, a.ASize order by min(a.SizeSlNo);
select S.* from tblTrimSpec S left join QryTrimMst Q on Q.TrimId = S.TrimId where S.Ipono = @IPONO {@strCond} order by S.Slno;
