-- A basic trim template: its header (name, buyer, division) and its trims with their
-- consumption, rate, units, currency and source.
select T.Basic_Trim_Template_Id, T.TemplateName, T.BuyerId, ifnull(B.Buyer, '') as Buyer, T.DeptId, ifnull(D.Division, '') as Division
from tblBasicTrim_Template T
left join tblBuyerMst B on B.BuyerId = T.BuyerId
left join tblDivMst D on D.DivId = T.DeptId
where T.Basic_Trim_Template_Id = @Basic_Trim_Template_id;

select D.TrimId, ifnull(M.ItemDesc, '') as ItemDesc, D.Consumption, D.Consumption_UomId, ifnull(U1.UOMCode, '') as ConsumptionUOMCode,
       D.Rate, D.Rate_UomId, ifnull(U2.UOMCode, '') as RateUOMCode, D.Currency, D.Source
from tblBasicTrim_Template_Detail D
left join tblTrimMst M on M.TrimId = D.TrimId
left join tblUOMMst U1 on U1.UOMId = D.Consumption_UomId
left join tblUOMMst U2 on U2.UOMId = D.Rate_UomId
where D.Basic_Trim_Template_Id = @Basic_Trim_Template_id
order by D.Slno;
