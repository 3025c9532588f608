-- Order Sheet: the IPO's packing instructions.
select Inst as Instruction, SlNo from tblInstDtl where IPONO = @Ipono and InsType = 'P' order by SlNo;
