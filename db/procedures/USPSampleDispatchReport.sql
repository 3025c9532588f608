-- Sample dispatch: the garments sent on the dispatches that @Strcond picks (DH the dispatch).
select DH.DispatchNo, strftime('%d/%m/%Y', DH.DispatchDate) as DispatchDate, ifnull(B.Buyer, '') as DispatchTo,
       DH.SampleType, DH.Season, DH.Style, DH.GarmentDescription as Garment, ifnull(N.FabricDescription, '') as FabricDescription,
       ifnull(N.HOD, '') as HOD, DD.Colour, DD.Size, DD.IssueQty as Qty
  from tblSample_DispatchHdr DH
  join tblSample_DispatchDtl DD on DD.DispatchId = DH.DispatchId
  left join tblBuyerMst B on B.BuyerId = DH.DispatchToId
  left join SampleCutSlipNames N on N.SCutSlipId = DH.SCutSlipId
 where 1=1 {@Strcond}
 order by DH.DispatchNo;
