-- The address lines a print heads with: the company (@tag 'company') or the supplier (@tag
-- 'agent', tblGenMst); the name first, then what ReadAddress puts on each line.
select Company as Name, ifnull(Addr1, '') as Addr1, ifnull(Addr2, '') as Addr2, ifnull(Addr3, '') as Addr3,
       ifnull(Area, '') as Area, ifnull(City, '') as City, ifnull(Pincode, '') as Pincode, ifnull(Tel, '') as Tel, ifnull(Fax, '') as Fax
from tblCompanyMst where lower(@tag) = 'company' and CompanyId = @id
union all
select AccName, ifnull(Addr1, ''), ifnull(Addr2, ''), ifnull(Addr3, ''), ifnull(Area, ''), ifnull(City, ''), ifnull(Pincode, ''), ifnull(Tel, ''), ifnull(Fax, '')
from tblGenMst where lower(@tag) = 'agent' and AccId = @id;
