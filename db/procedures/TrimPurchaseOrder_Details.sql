-- The lines of trim purchase order @Trim_Po_Id for its print.
select D.*, ifnull(T.ItemCode, '') as ItemCode, ifnull(T.ItemDesc, '') as ItemDesc, ifnull(S.ITSize, '') as Sizes,
       ifnull(S.ITColor, '') as Color, ifnull(Q.UOMCode, '') as QtyUOMCode, ifnull(R.UOMCode, '') as RateUOMCode
  from tblTrimPurchaseDtl D left join tblTrimMst T on T.TrimId = D.TrimId left join tblTrimSpec S on S.Spno = D.Spno
  left join tblUOMMst Q on Q.UOMId = D.Qty_UOM_Id left join tblUOMMst R on R.UOMId = D.Rate_UOM_Id
 where D.Trim_Po_Id = @Trim_Po_Id order by D.Trim_PoDetail_Id;
