-- Global Budget Report (GblBudgetReport, table GblBudgetReport_Rdlc of Cum_GblBudgetDS): the budget
-- rows summed by buyer, merchandiser and sales country; @StrCond is the screen's condition on the
-- header (Hdr) and the rows (G).
select C.Company, sum(G.Jan) as Jan, sum(G.Feb) as Feb, sum(G.Mar) as Mar, sum(G.Apr) as Apr, sum(G.May) as May,
       sum(G.Jun) as Jun, sum(G.Jul) as Jul, sum(G.Aug) as Aug, sum(G.Sep) as Sep, sum(G.Oct) as Oct, sum(G.Nov) as Nov,
       sum(G.Dec) as Dec, sum(G.Total) as Total, G.BuyerId, ifnull(B.Buyer,'') as Buyer, G.MerchandiserId,
       ifnull(U.UserName,'') as MerchandiserName, G.SalesCountryId, ifnull(S.CountryName,'') as SalesCountryName, Hdr.CompanyId
from tblGblBudgetHdr Hdr join tblGblBudgetDtl G on G.BudgetId = Hdr.BudgetId join tblCompanyMst C on C.CompanyId = Hdr.CompanyId
left join tblBuyerMst B on B.BuyerId = G.BuyerId left join tblUserMst U on U.UserId = G.MerchandiserId
left join tblSalesCountryMst S on S.CountryId = G.SalesCountryId
where 1 = 1 {@StrCond}
group by C.Company, G.BuyerId, B.Buyer, G.MerchandiserId, U.UserName, G.SalesCountryId, S.CountryName, Hdr.CompanyId
order by B.Buyer;
