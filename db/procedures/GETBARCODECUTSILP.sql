-- The garment labels of a cut slip (@CutsilpId), one a garment line.
select N.*, strftime('%d/%m/%Y', CH.SCutslipDate) as SCutslipDate, CD.Abarcode, CD.Colour, CD.Size as SIZE, CD.Qty
  from TblSample_CutSlipAssortDtl CD
  join tblSample_CutSlipHdr CH on CH.SCutSlipId = CD.SCutSlipId
  join SampleCutSlipNames N on N.SCutSlipId = CD.SCutSlipId
 where CD.SCutSlipId = @CutsilpId
 order by CD.SAssortDtlId;
