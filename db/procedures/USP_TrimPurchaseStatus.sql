-- The status of the trim purchase order lines: ordered, received so far and still to receive;
-- @StrCond is the screen's condition on these columns. Table1 holds the day columns' start (none).
select * from (
  select H.Trim_Po_Id as TrimPOId, H.Trim_Pono as TrimPoNo, D.Trim_PoDetail_Id as TrimPODetailId,
         strftime('%d/%m/%Y', H.Trim_DelDate) as TrimDeldddate, H.Vendor_Id as VendorId, ifnull(G.ShCode, G.AccName) as VShCode,
         ifnull(T.ItemDesc, '') as ItemDesc, ifnull(M.ItemType, '') as ItemType, ifnull(T.ItColor, '') as ItColor,
         ifnull(T.ItSize, '') as ItSize, '' as LCNo, D.PoQty, ifnull(Q.UOMCode, '') as QtyUOMcode,
         D.Received_Qty_Upd as TotalReceived, D.PoQty - D.Received_Qty_Upd as BalRec, H.Company_Id as CompanyId
    from tblTrimPurchaseHdr H join tblTrimPurchaseDtl D on D.Trim_Po_Id = H.Trim_Po_Id
    left join tblGenMst G on G.AccId = H.Vendor_Id left join tblTrimMst T on T.TrimId = D.TrimId
    left join tblTypeMst M on M.TypeId = T.TypeId left join tblUOMMst Q on Q.UOMId = D.Qty_UOM_Id) S
 where 1 = 1 {@StrCond}
 order by TrimPOId, TrimPODetailId;
select 0 as NoOfDays, '01/01/1900' as StartDate;
