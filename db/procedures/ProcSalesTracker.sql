-- Sales Register (FormSalesTrackerReport): the commercial invoices that @StrCond picks (" And ..."
-- on QryCommercialInvoices: InvYear, BuyerId, FactoryId, InvDate, InvoiceId, CompanyId). 0 the
-- order numbers of each invoice, 1 a row an invoice: its buyer, pieces, currency, value to the
-- buyer in the column of that currency, cartons, factory and master LC.
drop table if exists temp.SalesTracker;
create temp table SalesTracker as select * from QryCommercialInvoices where 1 = 1 {@StrCond};
select distinct S.InvoiceId as INVOICEID, L.OrderNo
  from SalesTracker S join QryCommercialInvoiceLines L on L.InvoiceId = S.InvoiceId order by S.InvoiceId, L.OrderNo;
select InvoiceId, InvNo, ifnull(strftime('%d/%m/%Y', InvDate),'') as InvDDate, Customer, NoofPcs, Currency,
       TorsatraInvValueInUSD, TorsatraInvValueInEuro, TorsatraInvValueInGBP, Total_Ctn, Factory, LCNo
  from SalesTracker order by InvDate, InvoiceId;
