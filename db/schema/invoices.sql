-- The commercial invoices of the shipments. The shipping side of the business writes them into
-- this database; no screen of this program does (README says how a tester puts one in). The
-- invoice help (clsGblSearch.CommercialInvoiceHelp) and the reports over them read these rows:
-- the Order Summary Report, the Shipment Tracker, the Sales Register (ProcOrderSummaryReport,
-- ProcShipmentTracker, ProcSalesTracker, Invoice_Shipped_Details). Dates are kept as yyyy-MM-dd.

-- A master LC: the number, date and expiry the Shipment Tracker shows (tblLcHdr.LCMasterId).
create table tblLCMaster (LCMasterId integer primary key, LCNo text default '', LcDate text, LCExpiryDate text);

-- An invoice to the buyer (the trading company's, InvoiceNo) for a factory's shipment (the
-- factory's own invoice is Factory_InvoiceNo), in one currency (Currency: USD, EURO or GBP) with
-- its rate to the US dollar (ExRate), and the shipping documents' details the Shipment Tracker lists.
create table tblCommercialInvoiceHdr (
  InvoiceId integer primary key, InvoiceNo text not null, InvoiceDate text not null, CompanyId integer not null,
  BuyerId integer not null, FactoryId integer not null, LcId integer default 0, Factory_InvoiceNo text default '',
  Mode_of_Shipment text default '', Currency text default 'USD', ExRate float default 1, Total_Ctn integer default 0,
  PaymentMode text default '', VesselorFlight text default '', ETD text, ETA text, ETDLocation text default '',
  ETALocation text default '', MotherVesselName text default '', ETDMLocation text default '', ETDM text,
  ETAMLocation text default '', ETAM text, MAWB_No text default '', MAWB_Date text, HAWB_No text default '', HAWB_Date text,
  Air_Flight_Detail text default '', BLNo_AWBNo text default '', ContainerNo text default '', ContainerMode text default '',
  ContainerSeal text default '', ContainerGrossWt text default '', ContainerTotalCBM text default '',
  ContainerIncoTerm text default '', ContainerDest text default '', Forwarder text default '', ICNo text default '',
  ICIssueDate text, DocSendtoBuyer text default '', BanktoBankDoc text default '', Sea_Freight_Value float default 0,
  SeaFreight float default 0, Commission_Value float default 0, Delivery_Cost float default 0, Realiz_Value float default 0,
  Realiz_Date text, Exp_No text default '', Exp_Date text, Report_To_Bank_Month text default '',
  DocToBuyerStatus text default 'N', DocToBuyerDate text, FactoryInvtoUKStatus text default 'N', FactoryInvtoUKDate text,
  Gsp_Courier text default '', FBP_NO text default '', Remarks text default '');

-- The order lines an invoice ships: the pieces, the price to the buyer and the factory's invoice
-- price a piece, both in the invoice's currency.
create table tblCommercialInvoiceDtl (
  InvoiceId integer not null, OrderId integer not null, Shipped_Qty integer not null,
  Buyer_Price float default 0, Factory_Price float default 0);

-- Each invoiced line with its order line (the IPO's fabric and costing, F_CostNo) and the price
-- a piece of the factory order sheets at the invoice's factory that hold that order line among
-- their lines (ConfimCost; a sheet's header keeps only its first line's order).
create view QryCommercialInvoiceLines as
select L.InvoiceId, L.OrderId, L.Shipped_Qty, L.Buyer_Price, L.Factory_Price, ifnull(D.IPONO,0) as IPONO,
       ifnull(D.OrderNo,'') as OrderNo, ifnull(D.Style,'') as Style, ifnull(D.ArtNo,'') as ArtNo, ifnull(D.ModelNo,'') as ModelNo,
       D.OrderDt, D.ShipDt, ifnull(nullif(D.GarmentDesc,''), ifnull(G.Garment,'')) as Description, ifnull(O.Fabric,'') as Fabric,
       ifnull(O.F_CostNo,0) as CostNo,
       ifnull((select max(W.ConfimCost) from tblWoHdr W
               where W.WoNo in (select X.WoNo from tblWoDtl X where X.OrderId = L.OrderId) and W.UnitId = H.FactoryId), 0) as OrderSheetPrice
from tblCommercialInvoiceDtl L join tblCommercialInvoiceHdr H on H.InvoiceId = L.InvoiceId
left join tblOrderDtl D on D.OrderId = L.OrderId left join tblOrderHdr O on O.IPONO = D.IPONO
left join tblGarmentMst G on G.GarmentId = D.GarmentId;

-- Each invoice under the names the reports' conditions use (InvNo, InvDate, InvYear), with its
-- buyer (Customer), factory and master LC, and its figures from its lines: the pieces, the value
-- to the buyer (TorsatraInvValueIn..., in the column of its currency), the factory's invoice
-- value (InvValueIn..., the same way), and the factory value at the factory order sheets' price
-- (Actual_Factory_Value) and at the price the factory invoiced (Revised_Factory_Value).
create view QryCommercialInvoices as
select H.*, H.InvoiceNo as InvNo, H.InvoiceDate as InvDate, cast(strftime('%Y', H.InvoiceDate) as integer) as InvYear,
       ifnull(B.Buyer,'') as Customer, ifnull(G.AccName,'') as Factory, ifnull(M.LCNo,'') as LCNo, M.LcDate, M.LCExpiryDate,
       ifnull(V.NoofPcs,0) as NoofPcs, ifnull(V.Styles,'') as StyleNo,
       case H.Currency when 'USD' then ifnull(V.BuyerValue,0) else 0 end as TorsatraInvValueInUSD,
       case H.Currency when 'EURO' then ifnull(V.BuyerValue,0) else 0 end as TorsatraInvValueInEuro,
       case H.Currency when 'GBP' then ifnull(V.BuyerValue,0) else 0 end as TorsatraInvValueInGBP,
       case H.Currency when 'USD' then ifnull(V.FactoryValue,0) else 0 end as InvValueInUSD,
       case H.Currency when 'EURO' then ifnull(V.FactoryValue,0) else 0 end as InvValueInEuro,
       case H.Currency when 'GBP' then ifnull(V.FactoryValue,0) else 0 end as InvValueInGBP,
       ifnull(V.OrderSheetValue,0) as Actual_Factory_Value, ifnull(V.FactoryValue,0) as Revised_Factory_Value
from tblCommercialInvoiceHdr H
left join tblBuyerMst B on B.BuyerId = H.BuyerId
left join tblGenMst G on G.AccId = H.FactoryId
left join tblLcHdr LH on LH.LcId = H.LcId left join tblLCMaster M on M.LCMasterId = LH.LCMasterId
left join (select InvoiceId, sum(Shipped_Qty) as NoofPcs, group_concat(distinct Style) as Styles,
                  sum(Shipped_Qty * Buyer_Price) as BuyerValue, sum(Shipped_Qty * Factory_Price) as FactoryValue,
                  sum(Shipped_Qty * OrderSheetPrice) as OrderSheetValue
             from QryCommercialInvoiceLines group by InvoiceId) V on V.InvoiceId = H.InvoiceId;
