-- The company of trim purchase order @Trim_Po_Id, for its print.
select C.* from tblCompanyMst C join tblTrimPurchaseHdr H on H.Company_Id = C.CompanyId where H.Trim_Po_Id = @Trim_Po_Id;
