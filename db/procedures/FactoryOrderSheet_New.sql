-- Factory Order Sheet (frmWO, Format 1): 0 a row a colour and size of the work order @Wono with
-- the IPO's header and the factory's address, 1 the sheet's sizes, 2 its order lines, 3 the IPO's
-- picture (an empty one when it has none).
select h.IPONO as Jwpno, strftime('%d/%m/%Y', w.WoDt) as JwpDate, ifnull(b.Buyer,'') as Buyer, ifnull(s.Season,'') as Season,
       ifnull(o.Curr,'') as Curr, ifnull(f.AccName,'') as Factory, ifnull(f.ShCode,'') as SupplierCode,
       ifnull(f.Addr1,'') as Addr1, ifnull(f.Addr2,'') as Addr2, ifnull(f.Addr3,'') as Addr3, ifnull(f.Area,'') as Area,
       ifnull(f.City,'') as City, ifnull(f.State,'') as State, ifnull(f.Country,'') as Country, ifnull(f.Tel,'') as Tel,
       ifnull(h.Fabric,'') as Fabric, ifnull(g.Garment,'') as Garment, ifnull(o.ShipMode,'') as ShipMode, ifnull(h.Term1,'') as Terms,
       ifnull(h.StyleNo,'') as StyleNo, o.OrderNo, d.Color, d.ASize, d.Qty, d.AllowQty, d.WoQty, d.Rate,
       0 as RatioQty, ifnull(strftime('%d/%m/%Y', d.Factory_Delivery_Date), '') as DelDt
  from tblWoHdr w join tblWoDtl d on d.WoNo = w.WoNo join tblOrderDtl o on o.OrderId = d.OrderId
  join tblOrderHdr h on h.IPONO = o.IPONO left join tblBuyerMst b on b.BuyerId = h.BuyerId
  left join tblSeasonMst s on s.SeasonId = h.F_SeasonId left join tblGarmentMst g on g.GarmentId = h.F_GarmentId
  left join tblGenMst f on f.AccId = w.UnitId
 where w.WoNo = @Wono
 order by o.OrderSLNo, d.ColorSlNo, d.SizeSlNo;
select ASize from tblWoDtl where WoNo = @Wono group by SizeId, ASize order by min(SizeSlNo);
select distinct o.OrderId, o.OrderNo from tblWoDtl d join tblOrderDtl o on o.OrderId = d.OrderId where d.WoNo = @Wono;
select ifnull((select i.ImageData from tblImageMst i join tblOrderHdr h on h.F_ImageId = i.ImageId where h.IPONO = @Ipono), x'') as ImageData;
