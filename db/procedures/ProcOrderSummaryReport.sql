-- Order Summary Report (FormOrderSummaryReport): the commercial invoices that @StrCond picks (on
-- V, QryCommercialInvoices: CompanyId, InvYear, BuyerId, FactoryId, InvDate, InvoiceId), a row
-- an invoiced order line. 0 the invoices, 1 the lines with their prices a piece (the factory
-- order sheet's, the factory's invoiced, the buyer's and in US dollars), the margin a piece in
-- US dollars and in per cent of the buyer's price, and the values, 2 the buyers, 3 each invoice's
-- costs a piece and in all (Factory: the invoiced factory price; the others: the process costs of
-- the orders' costings, by process), 4 the invoice numbers, 5 each invoice's trims (Acessories:
-- the trims of the orders' costings). A costing's rates are a dozen's.
drop table if exists temp.OrderSummaryLines;
create temp table OrderSummaryLines as
select V.InvoiceId, V.InvNo, V.Customer, V.Factory, V.Currency, V.ExRate, V.Mode_of_Shipment, V.Remarks,
       L.OrderNo, L.Shipped_Qty, L.Style, L.Description, L.Fabric, L.OrderSheetPrice, L.Factory_Price, L.Buyer_Price, L.ShipDt, L.CostNo
  from QryCommercialInvoices V join QryCommercialInvoiceLines L on L.InvoiceId = V.InvoiceId
 where {@StrCond};
select distinct InvoiceId from OrderSummaryLines order by InvoiceId;
select InvoiceId, InvNo, Customer, OrderNo as ContractNo, Shipped_Qty as OrderQty, Factory, Style as StyleNo, Description, Fabric,
       OrderSheetPrice as Finalfactoryprice, Factory_Price as FactoryInvoiceprice, Buyer_Price as BUYERPRICE, ExRate,
       Buyer_Price * ExRate as BUYERPRICEINUSD, (Buyer_Price - Factory_Price) * ExRate as MARGIN,
       case when Buyer_Price = 0 then 0 else (Buyer_Price - Factory_Price) * 100.0 / Buyer_Price end as NETMARGINPER,
       Shipped_Qty * Factory_Price as FACTORYVALUE, Shipped_Qty * OrderSheetPrice as FINALFACTORYVALUE,
       case Currency when 'USD' then Shipped_Qty * Buyer_Price else 0 end as TorsatraInvValueInUSD,
       case Currency when 'EURO' then Shipped_Qty * Buyer_Price else 0 end as TorsatraInvValueInEuro,
       case Currency when 'GBP' then Shipped_Qty * Buyer_Price else 0 end as TorsatraInvValueInGBP,
       ifnull(strftime('%d/%m/%Y', ShipDt),'') as BUYERDELIVERYDATE, Mode_of_Shipment as SHIPMENTMODE, InvNo as TorsatraInvoiceNo,
       Remarks as REMARKS
  from OrderSummaryLines order by InvoiceId, OrderNo;
select distinct Customer from OrderSummaryLines order by Customer;
select InvNo, 'Factory' as ProcessType, sum(Shipped_Qty * Factory_Price) / sum(Shipped_Qty) as PerPcsRate,
       sum(Shipped_Qty * Factory_Price) as TotalAmount
  from OrderSummaryLines group by InvoiceId, InvNo
union all
select S.InvNo, P.Process, sum(S.Shipped_Qty * P.Cost_Dzn / 12.0) / sum(S.Shipped_Qty), sum(S.Shipped_Qty * P.Cost_Dzn / 12.0)
  from OrderSummaryLines S join tblPreCostProcessDtl P on P.CostNo = S.CostNo group by S.InvoiceId, S.InvNo, P.Process;
select distinct InvNo from OrderSummaryLines;
select S.InvNo, 'Acessories' as TrimType, sum(S.Shipped_Qty * ifnull(T.Rate,0)) / sum(S.Shipped_Qty) as PerPcsRate,
       sum(S.Shipped_Qty * ifnull(T.Rate,0)) as TotalAmount
  from OrderSummaryLines S left join (select CostNo, sum(Cost_Dzn) / 12.0 as Rate from tblPreCostTrimDtl group by CostNo) T on T.CostNo = S.CostNo
 group by S.InvoiceId, S.InvNo;
