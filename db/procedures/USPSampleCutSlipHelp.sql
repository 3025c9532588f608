-- The garments of the cut slips that @Strcond picks (CD the cut slip's garment line), with the
-- quantity not yet dispatched, kept in TempSampleCutSlipAssortDtl for the garment lookup.
delete from TempSampleCutSlipAssortDtl;
insert into TempSampleCutSlipAssortDtl
select CD.SAssortDtlId, CD.SCutSlipId, CD.Abarcode, CD.Colour, CD.Size, CD.Qty,
       CD.Qty - ifnull((select sum(IssueQty) from tblSample_DispatchDtl where SAssortDtlId = CD.SAssortDtlId), 0)
  from TblSample_CutSlipAssortDtl CD
 where 1=1 {@Strcond};
select * from TempSampleCutSlipAssortDtl order by SAssortDtlId;
