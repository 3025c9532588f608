-- Factory Order Sheet: the terms and conditions of the IPO's company.
select t.Description, t.SLNO from tblTermsAndcond t join tblOrderHdr h on h.CompanyId = t.CompanyId
 where h.IPONO = @Ipono order by t.SLNO;
