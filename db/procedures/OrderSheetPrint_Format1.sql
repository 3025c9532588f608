-- Order Sheet (FrmOrderSheet, Format 1): 0 a row an order line, colour and size with the IPO's
-- header (Buyer, Season, ... and the company's address), 1 the IPO's sizes, 2 its order lines,
-- 3 the IPO's picture (an empty one when it has none).
select h.IPONO as Jwpno, strftime('%d/%m/%Y', h.IPODt) as JwpDate, o.OrderNo as OurRefNo, ifnull(b.Buyer,'') as Buyer,
       ifnull(s.Season,'') as Season, ifnull(o.Curr,'') as Curr, ifnull(h.Fabric,'') as Fabric, ifnull(g.Garment,'') as Garment,
       ifnull(h.StyleNo,'') as StyleNo, ifnull(c.Addr1,'') as Addr1, ifnull(c.Addr2,'') as Addr2, ifnull(c.Addr3,'') as Addr3,
       ifnull(c.Area,'') as Area, ifnull(c.City,'') as City, ifnull(c.State,'') as State, o.OrderNo, o.ModelNo, o.ArtNo,
       a.Color, a.ASize, ifnull(a.Qty, 0) as Qty, ifnull(a.Ratio, 0) as RatioQty, o.Rate, strftime('%d/%m/%Y', o.ShipDt) as ShipDt
  from tblOrderHdr h join tblOrderDtl o on o.IPONO = h.IPONO
  left join tblAssortDtl a on a.OrderId = o.OrderId
  left join tblBuyerMst b on b.BuyerId = h.BuyerId left join tblSeasonMst s on s.SeasonId = h.F_SeasonId
  left join tblGarmentMst g on g.GarmentId = h.F_GarmentId left join tblCompanyMst c on c.CompanyId = h.CompanyId
 where h.IPONO = @Ipono
 order by o.OrderSLNo, a.ColorSlNo, a.SizeSlNo;
select a.ASize from tblAssortDtl a join tblOrderDtl o on o.OrderId = a.OrderId
 where o.IPONO = @Ipono group by a.SizeId, a.ASize order by min(a.SizeSlNo);
select OrderId, OrderNo, Qty from tblOrderDtl where IPONO = @Ipono order by OrderSLNo;
select ifnull((select i.ImageData from tblImageMst i join tblOrderHdr h on h.F_ImageId = i.ImageId where h.IPONO = @Ipono), x'') as ImageData;
