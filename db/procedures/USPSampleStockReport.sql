-- Sample stock: each garment cut on the cut slips that @Strcond picks (CH the cut slip, DH a
-- dispatch of it) with what is dispatched and what is left.
select N.SCutSlipNo, strftime('%d/%m/%Y', CH.SCutslipDate) as SCutslipDate, N.BoxNo, N.Buyer, N.SampleType, N.Style,
       N.Season, N.FabricDescription, N.HOD, CD.Colour, CD.Size, CD.Qty as TotalQty,
       ifnull(sum(DD.IssueQty), 0) as IssueQty, CD.Qty - ifnull(sum(DD.IssueQty), 0) as BalQty
  from tblSample_CutSlipHdr CH
  join TblSample_CutSlipAssortDtl CD on CD.SCutSlipId = CH.SCutSlipId
  join SampleCutSlipNames N on N.SCutSlipId = CH.SCutSlipId
  left join tblSample_DispatchDtl DD on DD.SAssortDtlId = CD.SAssortDtlId
  left join tblSample_DispatchHdr DH on DH.DispatchId = DD.DispatchId
 where 1=1 {@Strcond}
 group by CD.SAssortDtlId
 order by CH.SCutSlipNo, CD.SAssortDtlId;
