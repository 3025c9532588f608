-- The trims that the orders' specifications (S) call for and what trim purchase orders already
-- order of each; @StrCond is the screen's condition on H (the order), S and T (the trim).
select S.Spno, ifnull(H.StyleNo, '') as Style, S.TrimId, ifnull(T.ItemDesc, S.ItemDesc) as ItemDesc, S.ITSize as Sizes,
       S.ITColor as Color, S.ITStyle as ItStyle, ifnull(T.OpStock, 0) + ifnull(T.StockQty, 0) as StockQty, S.Estimate,
       S.Ordered, 0 as PoQty, S.Estimate - S.Ordered as BalQty, ifnull(Q.UOMCode, '') as QtyUOMCode, S.Qty_UOMID,
       S.Rate, ifnull(R.UOMCode, '') as RateUOMCode, S.Rate_UOMId as Rate_UomId, S.Remarks
  from tblTrimSpec S
  join tblOrderHdr H on H.IPONO = S.Ipono
  left join tblTrimMst T on T.TrimId = S.TrimId
  left join tblUOMMst Q on Q.UOMId = S.Qty_UOMID
  left join tblUOMMst R on R.UOMId = S.Rate_UOMId
 where 1 = 1 {@StrCond}
 order by S.Ipono, S.Spno;
