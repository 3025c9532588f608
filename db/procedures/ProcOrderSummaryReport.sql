-- Order Summary Report (FormOrderSummaryReport): a row per sales invoice of @StrCond (on V: CompanyId,
-- InvYear, BuyerId, FactoryId, InvDate, InvoiceId), with its lines, customers, costs and trims.
-- No screen of the program records a sales invoice and no schema holds one, so the invoices read
-- here are none: the report is empty (the screen says "Records not Found!") until invoices exist.
drop view if exists temp.OrderSummaryInvoices;
create temp view OrderSummaryInvoices as
select 0 as InvoiceId, '' as InvNo, 0 as CompanyId, 0 as InvYear, '' as InvDate, 0 as BuyerId, 0 as FactoryId,
       '' as Customer, '' as ContractNo, 0 as OrderQty, '' as Factory, '' as StyleNo, '' as Description, '' as Fabric,
       0 as Finalfactoryprice, 0 as FactoryInvoiceprice, 0 as BUYERPRICE, 0 as ExRate, 0 as BUYERPRICEINUSD,
       0 as MARGIN, 0 as NETMARGINPER, 0 as FACTORYVALUE, 0 as FINALFACTORYVALUE, 0 as TorsatraInvValueInUSD,
       0 as TorsatraInvValueInEuro, 0 as TorsatraInvValueInGBP, '' as BUYERDELIVERYDATE, '' as SHIPMENTMODE,
       '' as TorsatraInvoiceNo, '' as REMARKS
 where 0;
select distinct V.InvoiceId from OrderSummaryInvoices V where {@StrCond};
select V.* from OrderSummaryInvoices V where {@StrCond};
select distinct V.Customer from OrderSummaryInvoices V where {@StrCond};
select V.InvNo, '' as ProcessType, 0 as PerPcsRate, 0 as TotalAmount from OrderSummaryInvoices V where {@StrCond};
select V.InvNo from OrderSummaryInvoices V where {@StrCond};
select V.InvNo, '' as TrimType, 0 as PerPcsRate, 0 as TotalAmount from OrderSummaryInvoices V where {@StrCond};
