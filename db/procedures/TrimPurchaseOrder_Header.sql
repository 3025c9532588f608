-- Trim purchase order @Trim_Po_Id for its print, with the names of its currency's whole and
-- fractional units (integerpart, realpart) that the amount in words uses.
select H.*, strftime('%d/%m/%Y', H.Trim_PoDate) as PoDate, strftime('%d/%m/%Y', H.Trim_DelDate) as DelDate,
       case upper(H.Currc) when 'INR' then 'Rupees' when 'USD' then 'Dollars' when 'EUR' then 'Euros' when 'GBP' then 'Pounds' else H.Currc end as integerpart,
       case upper(H.Currc) when 'INR' then 'Paise' when 'GBP' then 'Pence' else 'Cents' end as realpart
  from tblTrimPurchaseHdr H where H.Trim_Po_Id = @Trim_Po_Id;
