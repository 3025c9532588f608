-- The terms of trim purchase order @Trim_Po_Id (its template's) for its print.
select D.* from tblTermsTemplateDtl D join tblTrimPurchaseHdr H on H.Terms_Template_Id = D.Terms_Template_Id
 where H.Trim_Po_Id = @Trim_Po_Id order by D.Terms_Template_Detail_Id;
