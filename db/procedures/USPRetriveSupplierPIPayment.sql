-- The PIs paid by payment @PaymentID.
select P.*, H.PINO, strftime('%d/%m/%Y', H.PIDate) as PIDate, strftime('%d/%m/%Y', H.DueDate) as DueDate, H.TotalAmount
  from TblSupplierPIPaymentDetail P join TblSupplierPIHeader H on H.PIID = P.PIID
 where P.PaymentID = @PaymentID;
