-- The label of one garment (@Fbarcode, its Abarcode).
select N.*, strftime('%d/%m/%Y', CH.SCutslipDate) as SCutslipDate, CD.Abarcode, CD.Colour, CD.Size as SIZE, CD.Qty
  from TblSample_CutSlipAssortDtl CD
  join tblSample_CutSlipHdr CH on CH.SCutSlipId = CD.SCutSlipId
  join SampleCutSlipNames N on N.SCutSlipId = CD.SCutSlipId
 where CD.Abarcode = @Fbarcode;
