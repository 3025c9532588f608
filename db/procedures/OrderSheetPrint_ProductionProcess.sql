-- Order Sheet: the production processes of the costing the IPO was booked from.
select ifnull(st.StylishDesc,'') as StylishDesc, p.Process as ProdName, p.FromTorsatra
  from tblPreCostProcessDtl p join tblOrderHdr h on h.F_CostNo = p.CostNo
  left join tblStylishMst st on st.StylishId = p.StylishId
 where h.IPONO = @Ipono order by p.Slno;
