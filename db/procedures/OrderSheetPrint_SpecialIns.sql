-- Order Sheet: the IPO's special instructions.
select Inst as Instruction, SlNo from tblInstDtl where IPONO = @Ipono and InsType <> 'P' order by SlNo;
