-- Shipment Tracker (FormShipmentTracker): the commercial invoices of the year with their orders
-- (Table) and one row per invoice (Table1). No screen of this program writes commercial
-- invoices, so there are none to track and both tables come back empty; the screen then says
-- "Records not Found!". (@StrCond names the invoices' columns, so it is not applied.)
select 0 as INVOICEID, '' as OrderNo where 1 = 0;
select 0 as INVOICEID, '' as InvNo, '' as LCNo where 1 = 0;
