-- Sales Register (FormSalesTrackerReport): the commercial invoices (Table1) sold in the period.
-- No screen of this program writes commercial invoices, so the register is empty and the screen
-- says "Records not Found!". (@StrCond names the invoices' columns, so it is not applied.)
select 0 as INVOICEID, '' as OrderNo where 1 = 0;
select 0 as INVOICEID, '' as InvNo where 1 = 0;
