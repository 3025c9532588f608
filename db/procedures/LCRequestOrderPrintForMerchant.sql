-- The orders that factory @FactoryId makes (its work orders), with the buyer's and the factory's
-- price and the profit between them, for the merchant's LC request print; @StrCond is the
-- screen's condition on PC (the order header) and OD (the order line).
select OD.IPONO as Ipono, ifnull(OD.OrderNo, '') as Pono, ifnull(PC.Style, '') as Style, ifnull(OD.ModelNo, '') as ModelNo,
       ifnull(OD.ArtNo, '') as Article, ifnull(OD.GarmentDesc, '') as GoodsDescription, '' as Color, '' as Fabric,
       ifnull(CM.Country, '') as Country, ifnull(OD.Dest, '') as Dest, ifnull(OD.ShipMode, '') as ShipMode,
       ifnull(OD.ShipMode, '') as ModeofShipment, ifnull(strftime('%d/%m/%Y', OD.ShipDt), '') as ShipDt,
       ifnull(strftime('%d/%m/%Y', OD.FacDelDt), '') as FactoryDate, ifnull(G.AccName, '') as Factory,
       OD.Qty as Total, OD.Rate as BuyerPrice, OD.Qty * OD.Rate as BuyerValue,
       W.ConfimCost as FactoryPrice, OD.Qty * W.ConfimCost as FactoryValue,
       OD.Rate - W.ConfimCost as ProfitPerPc, OD.Qty * (OD.Rate - W.ConfimCost) as ProfitValue,
       case when OD.Rate = 0 then 0 else round((OD.Rate - W.ConfimCost) * 100.0 / OD.Rate, 2) end as ProfitPer
  from tblOrderDtl OD
  join (select IPONO, BuyerId, StyleNo as Style from tblOrderHdr) PC on PC.IPONO = OD.IPONO
  join tblWoHdr W on W.OrderId = OD.OrderId and W.UnitId = @FactoryId
  left join tblGenMst G on G.AccId = W.UnitId
  left join tblCountryMst CM on CM.CountryId = OD.CountryId
 where 1 = 1 {@StrCond}
 order by OD.IPONO, OD.OrderId;
