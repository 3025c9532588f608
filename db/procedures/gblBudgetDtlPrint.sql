-- The global budget's rows (frmGlobalBudget_Mst print, table gblBudgetDtlPrint of gblBudget).
select D.Jan, D.Feb, D.Mar, D.Apr, D.May, D.Jun, D.Jul, D.Aug, D.Sep, D.Oct, D.Nov, D.Dec, D.Total,
       ifnull(S.CountryName,'') as CountryName, ifnull(B.Buyer,'') as Buyer, ifnull(U.UserName,'') as MerchandiserName
from tblGblBudgetHdr H join tblGblBudgetDtl D on D.BudgetId = H.BudgetId
left join tblBuyerMst B on B.BuyerId = D.BuyerId left join tblUserMst U on U.UserId = D.MerchandiserId
left join tblSalesCountryMst S on S.CountryId = D.SalesCountryId
where H.CompanyId = @companyId and cast(H.Year as integer) = @year order by D.BudgetDtlId;
