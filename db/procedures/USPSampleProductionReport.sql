-- Sample production: the garments cut on the cut slips that @Strcond picks (CH the cut slip).
select N.SCutSlipNo as CutNo, N.CutDate, N.Buyer, N.SampleType, N.Style, N.Garment, N.FabricDescription, N.HOD,
       CD.Colour, CD.Size, CD.Qty
  from tblSample_CutSlipHdr CH
  join TblSample_CutSlipAssortDtl CD on CD.SCutSlipId = CH.SCutSlipId
  join SampleCutSlipNames N on N.SCutSlipId = CH.SCutSlipId
 where 1=1 {@Strcond}
 order by CH.SCutSlipNo, CD.SAssortDtlId;
