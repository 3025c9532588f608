-- The PIs paid by payment @PaymentID, the dates as the screen shows them (dd/mm/yyyy).
select P.PaymentID, P.PIID, P.PIAmount, P.AlreadyPaid, P.PayNow, P.Balance, strftime('%d/%m/%Y', P.PaidOn) as PaidOn, P.Remarks,
       H.PINO, strftime('%d/%m/%Y', H.PIDate) as PIDate, strftime('%d/%m/%Y', H.DueDate) as DueDate, H.TotalAmount
  from TblSupplierPIPaymentDetail P join TblSupplierPIHeader H on H.PIID = P.PIID
 where P.PaymentID = @PaymentID;
