-- The global budget's heading (frmGlobalBudget_Mst print): the company and the year.
select C.Company, H.Year, H.BudgetId, H.BudgetDate from tblGblBudgetHdr H join tblCompanyMst C on C.CompanyId = H.CompanyId
where H.CompanyId = @companyId and cast(H.Year as integer) = @year;
