-- The vendor of trim purchase order @Trim_Po_Id for its print.
select G.* from tblGenMst G join tblTrimPurchaseHdr H on H.Vendor_Id = G.AccId where H.Trim_Po_Id = @Trim_Po_Id;
