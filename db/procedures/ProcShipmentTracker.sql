-- Shipment Tracker (FormShipmentTracker): the commercial invoices that @StrCond picks (" And ..."
-- on QryCommercialInvoices: InvYear, BuyerId, FactoryId, InvDate, InvoiceId). 0 the order numbers
-- of each invoice, 1 a row an invoice: its master LC, values, pieces, factory values and the
-- shipping documents' details, dates as dd/MM/yyyy.
drop table if exists temp.ShipmentTracker;
create temp table ShipmentTracker as select * from QryCommercialInvoices where 1 = 1 {@StrCond};
select distinct S.InvoiceId as INVOICEID, L.OrderNo
  from ShipmentTracker S join QryCommercialInvoiceLines L on L.InvoiceId = S.InvoiceId order by S.InvoiceId, L.OrderNo;
select InvoiceId as INVOICEID, InvNo, ifnull(strftime('%d/%m/%Y', InvDate),'') as InvDDate, LCNo,
       ifnull(strftime('%d/%m/%Y', LcDate),'') as LcDate, ifnull(strftime('%d/%m/%Y', LCExpiryDate),'') as LCExpiryDate,
       Customer, Factory, StyleNo, NoofPcs, Total_Ctn, InvValueInUSD, InvValueInEuro, InvValueInGBP,
       TorsatraInvValueInUSD, TorsatraInvValueInEuro, TorsatraInvValueInGBP, Actual_Factory_Value, Revised_Factory_Value,
       Mode_of_Shipment as ModeofShipment, PaymentMode, VesselorFlight,
       ifnull(strftime('%d/%m/%Y', ETD),'') as ETD, ifnull(strftime('%d/%m/%Y', ETA),'') as ETA, ETDLocation, ETALocation,
       MotherVesselName, ETDMLocation, ifnull(strftime('%d/%m/%Y', ETDM),'') as ETDM, ETAMLocation, ifnull(strftime('%d/%m/%Y', ETAM),'') as ETAM,
       MAWB_No, ifnull(strftime('%d/%m/%Y', MAWB_Date),'') as MAWB_Date, HAWB_No, ifnull(strftime('%d/%m/%Y', HAWB_Date),'') as HAWB_Date,
       Air_Flight_Detail, BLNo_AWBNo, ContainerNo, ContainerMode, ContainerSeal, ContainerGrossWt, ContainerTotalCBM,
       ContainerIncoTerm, ContainerDest, Forwarder, ICNo, ifnull(strftime('%d/%m/%Y', ICIssueDate),'') as ICIssueDate,
       DocSendtoBuyer, BanktoBankDoc, Sea_Freight_Value, SeaFreight, Commission_Value, Delivery_Cost, Realiz_Value,
       ifnull(strftime('%d/%m/%Y', Realiz_Date),'') as Realiz_Date, Exp_No, ifnull(strftime('%d/%m/%Y', Exp_Date),'') as Exp_Date,
       Report_To_Bank_Month, DocToBuyerStatus, ifnull(strftime('%d/%m/%Y', DocToBuyerDate),'') as DocToBuyerDate,
       FactoryInvtoUKStatus, ifnull(strftime('%d/%m/%Y', FactoryInvtoUKDate),'') as FactoryInvtoUKDate, Gsp_Courier, FBP_NO, Remarks
  from ShipmentTracker order by InvDate, InvoiceId;
