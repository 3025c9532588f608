-- Trim purchase order @Trim_Po_ID: Table its header, Table1 its lines with their specification,
-- Table2 its addresses, Table3 its terms template, Table4 the template's terms, Table5 its
-- attachment and Table6 the attachment's files.
select H.*, ifnull(B.AccName, '') as BankName from tblTrimPurchaseHdr H left join tblGenMst B on B.AccId = H.Bank_Id
 where H.Trim_Po_Id = @Trim_Po_ID;
select D.*, ifnull(O.StyleNo, '') as Style, ifnull(T.ItemDesc, '') as ItemDesc, ifnull(S.ITSize, '') as Sizes,
       ifnull(S.ITColor, '') as Color, ifnull(S.ITStyle, '') as ItStyle, ifnull(T.OpStock, 0) + ifnull(T.StockQty, 0) as StockQty,
       ifnull(S.Estimate, 0) as Estimate,
       ifnull((select sum(X.PoQty) from tblTrimPurchaseDtl X where X.Spno = D.Spno and D.Spno <> 0), D.PoQty) as Ordered,
       ifnull(S.Estimate, 0) - ifnull((select sum(X.PoQty) from tblTrimPurchaseDtl X where X.Spno = D.Spno and D.Spno <> 0), D.PoQty) as BalQty,
       ifnull(Q.UOMCode, '') as QtyUOMCode, D.Qty_UOM_Id as Qty_Uom_Id, ifnull(R.UOMCode, '') as RateUOMCode, D.Rate_UOM_Id as Rate_Uom_Id
  from tblTrimPurchaseDtl D
  left join tblTrimSpec S on S.Spno = D.Spno
  left join tblOrderHdr O on O.IPONO = S.Ipono
  left join tblTrimMst T on T.TrimId = D.TrimId
  left join tblUOMMst Q on Q.UOMId = D.Qty_UOM_Id
  left join tblUOMMst R on R.UOMId = D.Rate_UOM_Id
 where D.Trim_Po_Id = @Trim_Po_ID order by D.Trim_PoDetail_Id;
select * from tblDeliveryAddress where Trim_Po_Id = @Trim_Po_ID;
select M.* from tblTermsTemplate M join tblTrimPurchaseHdr H on H.Terms_Template_Id = M.Terms_Template_Id where H.Trim_Po_Id = @Trim_Po_ID;
select D.* from tblTermsTemplateDtl D join tblTrimPurchaseHdr H on H.Terms_Template_Id = D.Terms_Template_Id
 where H.Trim_Po_Id = @Trim_Po_ID order by D.Terms_Template_Detail_Id;
select A.* from tbldocattach A join tblTrimPurchaseHdr H on H.DocAttachId = A.DocAttachId where H.Trim_Po_Id = @Trim_Po_ID;
select D.* from tbldocattachDtl D join tblTrimPurchaseHdr H on H.DocAttachId = D.DocAttachId
 where H.Trim_Po_Id = @Trim_Po_ID order by D.SlNo;
