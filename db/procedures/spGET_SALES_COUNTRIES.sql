-- The sales countries for their print. @STRCOND is the screen's condition, "and Active = 'Y'"
-- with "and CountryId = N" before it when one country is picked: both are read from it here.
select CountryId, CountryName, Active, CompanyId
from tblSalesCountryMst
where Active = substr(@STRCOND, instr(upper(@STRCOND), 'ACTIVE = ''') + 10, 1)
  and (instr(upper(@STRCOND), 'COUNTRYID = ') = 0
       or CountryId = cast(substr(@STRCOND, instr(upper(@STRCOND), 'COUNTRYID = ') + 12) as integer))
order by CountryName;
