-- Projected Profit Report (frmProjectedProfitReport, Tag PPR): the booked orders that @StrCond picks
-- (bare column names of the order, as QryBookedOrders gives them), each IPO with its quantity, the
-- buyer's price (the order lines' rates) and the factory's (the approved factory costing of the
-- IPO's pre costing, else the pre costing's factory price), their values and the profit, the balance
-- to ship and the ship dates and modes. Each table
-- is followed by a one-row table that names it: the IPOs, T2 their order and model numbers, T3 their
-- factories, T4 their figures as the Excel sheet sets them out, T6 the buyer groups and T7 the buyers of each group.
create temp table if not exists PPROrders as select * from QryBookedOrders where 0;
delete from PPROrders;
insert into PPROrders select * from QryBookedOrders;
create temp table if not exists PPR as select 0 as IPONO, 0 as BuyerId, 0 as BuyerGroupId, 0.0 as FactoryPrice, '' as Factory where 0;
delete from PPR;
insert into PPR
select O.IPONO, O.BuyerId, ifnull(O.BuyerGroupId,0),
  ifnull((select case when F.FinFactoryPrice > 0 then F.FinFactoryPrice else P.ArrivedPrice_Factory end
          from tblOrderHdr H join tblPreCostHdr P on P.CostNo = H.F_CostNo
          left join tblFactoryCostHdr F on F.Ref_CostNo = P.CostSno and F.Approved = 'Y' where H.IPONO = O.IPONO), 0),
  ifnull((select G.AccName from tblOrderHdr H join tblPreCostHdr P on P.CostNo = H.F_CostNo
          join tblFactoryCostHdr F on F.Ref_CostNo = P.CostSno join tblGenMst G on G.AccId = F.FactoryNameId where H.IPONO = O.IPONO), '')
from (select Q.*, Q.Division_Id as DivId, D.ShipMode from PPROrders Q join tblOrderDtl D on D.OrderId = Q.OrderId) O
where 1 = 1 {@StrCond}
group by O.IPONO, O.BuyerId, O.BuyerGroupId;
drop table if exists PPRT1;
create temp table PPRT1 as
select O.IPONO as Ipono, O.BuyerId, max(O.Buyer) as BUYER, ifnull(max(O.Season),'') as SEASON,
  ifnull(strftime('%d/%m/%Y', min(O.IPODt)),'') as ORDERRCDDATE, '' as LCRCDDATE, ifnull(max(O.StyleNo),'') as STYLE,
  ifnull(max(O.Garment),'') as GARMENTDESCRIPTION, ifnull((select Fabric from tblOrderHdr where IPONO = O.IPONO),'') as FABRIC,
  sum(O.Qty) as ORDERQTY, sum(O.ShipQty) as SHIPQTY,
  round(sum(O.Qty * O.Rate) / max(sum(O.Qty), 1), 3) as BUYERPRICE, P.FactoryPrice as FACTORYPRICE,
  sum(O.Qty * O.Rate) as BUYERVALUE, sum(O.Qty) * P.FactoryPrice as FACTORYVALUE,
  round(sum(O.Qty * O.Rate) / max(sum(O.Qty), 1) - P.FactoryPrice, 3) as PROFITPERPC,
  case when sum(O.Qty * O.Rate) > 0 then round((sum(O.Qty * O.Rate) - sum(O.Qty) * P.FactoryPrice) * 100 / sum(O.Qty * O.Rate), 2) else 0 end as PROFITPER,
  sum(O.Qty * O.Rate) - sum(O.Qty) * P.FactoryPrice as TOTALPROJECTEDPROFIT,
  sum(O.Qty) - sum(O.ShipQty) as BALQTY, ifnull(strftime('%d/%m/%Y', min(O.ShipDt)),'') as SHIPDT,
  ifnull(strftime('%d/%m/%Y', min(O.FacDelDt)),'') as EXPSHIPDATE,
  case when sum(O.ShipQty) > 0 then ifnull(strftime('%d/%m/%Y', max(O.ShipDt)),'') else '' end as ACTUALSHIPDATE,
  ifnull((select group_concat(distinct D.ShipMode) from tblOrderDtl D where D.IPONO = O.IPONO),'') as SHIPMODE,
  ifnull((select AmendReason from tblOrderHdr where IPONO = O.IPONO),'') as REMARKS, ifnull(group_concat(distinct O.OrderNo),'') as PONO
from PPROrders O join PPR P on P.IPONO = O.IPONO group by O.IPONO, O.BuyerId, P.FactoryPrice order by O.IPONO;
select * from PPRT1 order by Ipono;
select 'T1' as TblName;
select distinct O.IPONO as Ipono, ifnull(O.OrderNo,'') as OrderNo, ifnull(O.ModelNo,'') as ModelNo from PPROrders O join PPR P on P.IPONO = O.IPONO;
select 'T2' as TblName;
select IPONO as Ipono, Factory from PPR;
select 'T3' as TblName;
-- T4: each IPO's figures in the order of the Excel sheet's columns J to AA.
select GARMENTDESCRIPTION, FABRIC, ORDERQTY, FACTORYPRICE, BUYERPRICE, FACTORYVALUE, BUYERVALUE, PROFITPER, PROFITPERPC,
  TOTALPROJECTEDPROFIT, SHIPQTY, BALQTY, SHIPQTY * PROFITPERPC as ACTUALPROFIT, SHIPDT, EXPSHIPDATE, ACTUALSHIPDATE, SHIPMODE, REMARKS
from PPRT1 order by Ipono;
select 'T4' as TblName;
select distinct BuyerGroupId from PPR;
select 'T6' as TblName;
select distinct BuyerGroupId, BuyerId from PPR;
select 'T7' as TblName;
