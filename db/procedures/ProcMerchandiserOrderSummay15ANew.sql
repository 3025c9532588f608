-- Merchandiser Order Summary (FormMerchandiserSummaryReport): 0 the order lines in @StrCond (on OH:
-- a line's CompanyId, ShipDt, BuyerId and FactoryId, the unit of its work orders), 1 a row a line
-- and colour in @StrCond1 (on OH the IPO, OD the line, WH its work order) with the buyer price in
-- its currency and the factory price of its work order (no screen records an invoice, so the
-- invoice values are 0), 2 the customers, 3 the costing's process costs a piece, 4 the IPO's trim
-- cost a piece.
select distinct OH.OrderId from (select D.OrderId, D.CompanyId, D.ShipDt, D.BuyerId, ifnull(W.UnitId, 0) as FactoryId
  from tblOrderDtl D left join (select distinct x.OrderId, w.UnitId from tblWoDtl x join tblWoHdr w on w.WoNo = x.WoNo) W on W.OrderId = D.OrderId) OH
 where 1 = 1 {@StrCond};
drop view if exists temp.MerchandiserLines;
create temp view MerchandiserLines as
select OD.OrderId, ifnull(B.Buyer,'') as Customer, ifnull(G.AccName,'') as Factory, ifnull(OD.ArtNo,'') as ArtNo, OH.StyleNo,
       OD.OrderNo, ifnull(A.Color,'') as Color, ifnull(A.ColorId,0) as ColorId, ifnull(A.Qty, OD.Qty) as OrderQty,
       ifnull(A.ShipQty, OD.ShipQty) as ShipQty, ifnull(A.Qty, OD.Qty) - ifnull(A.ShipQty, OD.ShipQty) as BalanceQty, strftime('%d/%m/%Y', OD.ShipDt) as ShipDt,
       ifnull(strftime('%d/%m/%Y', OD.FacDelDt), '') as FactoryDeliveryDate, strftime('%m/%Y', OD.ShipDt) as MonthofBuyerShipment,
       ifnull(OD.ShipMode,'') as ModeofShipment, ifnull(OH.Term1,'') as IncoTrems, ifnull(GM.Garment,'') as DescriptionofGoods,
       ifnull(OH.Fabric,'') as FabricsComposition,
       case when upper(OD.Curr) in ('EURO','EUR') or upper(OD.Curr) in ('GBP') then 0 else OD.Rate end as BuyerPriceinUSD,
       case when upper(OD.Curr) in ('EURO','EUR') then OD.Rate else 0 end as BuyerPriceinEURO,
       case when upper(OD.Curr) = 'GBP' then OD.Rate else 0 end as BuyerPriceinGBP,
       ifnull(WD.Rate, 0) as FactoryPriceinUSD, 0 as FactoryPriceinEURO, 0 as FactoryPriceinGBP,
       0 as TorsatraInvValueinUSD, 0 as TorsatraInvValueinEURO, 0 as TorsatraInvValueinGBP,
       0 as TotalFactoryInvValueinTotalUSD, 0 as TotalFactoryInvValueinTotalEURO, 0 as TotalFactoryInvValueinTotalGBP
  from tblOrderDtl OD join tblOrderHdr OH on OH.IPONO = OD.IPONO left join tblBuyerMst B on B.BuyerId = OD.BuyerId
  left join tblGarmentMst GM on GM.GarmentId = OD.GarmentId
  -- A colour's shipped quantity is its own (tblAssortHdr) or, when no colour of the line has one,
  -- its share of the line's, the colours filled in their order and the last taking what is over.
  left join (select OrderId, ColorId, Color, Qty,
                    case when LineShip > 0 then ColorShip when Last then max(OrderShip - Before, 0)
                         else min(max(OrderShip - Before, 0), Qty) end as ShipQty
               from (select h.OrderId, h.ColorId, h.Color, sum(h.Qty) as Qty, sum(h.ShipQty) as ColorShip, max(d.ShipQty) as OrderShip,
                            sum(sum(h.ShipQty)) over (partition by h.OrderId) as LineShip,
                            ifnull(sum(sum(h.Qty)) over (partition by h.OrderId order by min(h.AssortId) rows between unbounded preceding and 1 preceding), 0) as Before,
                            row_number() over (partition by h.OrderId order by min(h.AssortId) desc) = 1 as Last
                       from tblAssortHdr h join tblOrderDtl d on d.OrderId = h.OrderId group by h.OrderId, h.ColorId, h.Color)) A on A.OrderId = OD.OrderId
  left join (select x.OrderId, x.ColorId, max(x.Rate) as Rate, max(x.WoNo) as WoNo from tblWoDtl x group by x.OrderId, x.ColorId) WD
         on WD.OrderId = OD.OrderId and WD.ColorId = ifnull(A.ColorId, WD.ColorId)
  left join tblWoHdr WH on WH.WoNo = WD.WoNo left join tblGenMst G on G.AccId = WH.UnitId
 where 1 = 1 {@StrCond1};
select * from MerchandiserLines order by Customer, OrderId;
select distinct Customer from MerchandiserLines order by Customer;
select L.OrderId, L.ColorId, P.Process as ProcessType, ifnull(P.Cost_Dzn, 0) / 12.0 as PerPcsRate, ifnull(P.Cost_Dzn, 0) / 12.0 * L.OrderQty as TotalAmount
  from MerchandiserLines L join tblOrderDtl OD on OD.OrderId = L.OrderId join tblOrderHdr OH on OH.IPONO = OD.IPONO
  join tblPreCostProcessDtl P on P.CostNo = OH.F_CostNo;
select L.OrderId, L.ColorId, 'Acessories' as TrimType, sum(S.Amount) / OD.Qty as PerPcsRate, sum(S.Amount) * L.OrderQty / OD.Qty as TotalAmount
  from MerchandiserLines L join tblOrderDtl OD on OD.OrderId = L.OrderId join tblTrimSpec S on S.Ipono = OD.IPONO
 where OD.Qty > 0 group by L.OrderId, L.ColorId, L.OrderQty, OD.Qty;
