Imports ADODB
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Lets the user pick a supplier cost entry and returns it with its order, style, buyer and
    ''' supplier details. StrCond is appended straight after the join conditions, so it must begin
    ''' with its own " and ...". The sort order is added after it. The three column arrays are
    ''' filled first and share index positions (0 to 10). The result is read afterwards from the
    ''' first row of the shared HelpDT.
    ''' </summary>
    Public Function SupplierCostNoHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False, Optional ByVal lngColIndex As Integer = 0) As SupplierCostNo
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)

        StrColName(0) = "SuppCostNo"
        StrColName(1) = "CostDt"
        StrColName(2) = "Supplier"
        StrColName(3) = "StyleNo as Style"
        StrColName(4) = "Ipono"
        StrColName(5) = "Orderno"
        StrColName(6) = "Buyer"
        StrColName(7) = "DelDt"
        StrColName(8) = "OrderId"
        StrColName(9) = "ConfirmCost"
        StrColName(10) = "SupplierId"

        StrColCap(0) = "SuppCostNo"
        StrColCap(1) = "CostDt"
        StrColCap(2) = "Supplier"
        StrColCap(3) = "Style"
        StrColCap(4) = "Ipono"
        StrColCap(5) = "Orderno"
        StrColCap(6) = "Buyer"
        StrColCap(7) = "DelDt"
        StrColCap(8) = "OrderId"
        StrColCap(9) = "ConfirmCost"
        StrColCap(10) = "SupplierId"

        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 150
        StrColWidth(3) = 100
        StrColWidth(4) = 80
        StrColWidth(5) = 100
        StrColWidth(6) = 150
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0

        ' Both dates are turned into dd/mm/yyyy text by style 103 of convert, so CostDt and DelDt
        ' come back as strings, not dates. Five tables are joined: order header to detail by
        ' Ipono, detail to cost header by OrderId, detail to buyer by BuyerId, and cost header to
        ' tblGenMst by SupplierId.
        HelpQry = " select H.SuppCostNo as SuppCostNo,convert(varchar(10),H.CostDt,103) as CostDt,G.AccName,OH.StyleNo as Style," & _
                  "D.Ipono as Ipono,D.Orderno as Orderno,B.Buyer,    convert(varchar(10),H.DelDt,103) as DelDt,D.OrderId as OrderId,H.ConfimCost,H.SupplierId" & _
                  " from tblOrderHdr as OH,tblOrderDtl d ,tblSuppCostHdr H,tblGenMst as G,tblBuyerMst as B " & _
                  " Where OH.Ipono=D.Ipono and D.OrderId=H.OrderId and D.BuyerId=B.BuyerId and H.SupplierId=G.AccId  " & StrCond
        ' Descending order puts the highest SuppCostNo first in the list.
        HelpQry &= " Order by H.SuppCostNo Desc"

        Dim frmHlp As New frmHelp
        ' The dialog opens only when PopulateControls returns True. HelpDT is read below either
        ' way, so whatever rows it holds at that point decide the result.
        Dim Ret As Boolean = frmHlp.PopulateControls(lngColIndex, "SuppCostNo Help", 0, Trim(StrDeftext), True)
        If Ret = True Then frmHlp.ShowDialog()
        Try

            ' Ret is set only inside this branch, so a caller can test Ret to tell a pick from an
            ' empty result. Any failure while reading the row is shown in a message box and not
            ' rethrown.
            If HelpDT.Rows.Count <> 0 Then
                With SupplierCostNoHelp
                    .SuppCostNo = HelpDT.Rows(0)("SuppCostNo")
                    .CostDt = HelpDT.Rows(0)("CostDt")
                    ' Style, Buyer, AccName, ConfimCost and SupplierId are read by position rather
                    ' than by name. Their indexes must stay in step with the order of the select
                    ' list: 2 AccName, 3 Style, 6 Buyer, 9 ConfimCost, 10 SupplierId.
                    .Style = HelpDT.Rows(0)(3)
                    .Ipono = HelpDT.Rows(0)("Ipono")
                    .Orderno = HelpDT.Rows(0)("Orderno")
                    .DelDt = HelpDT.Rows(0)("DelDt")
                    .OrderId = HelpDT.Rows(0)("OrderId")
                    .Buyer = HelpDT.Rows(0)(6)
                    .AccName = HelpDT.Rows(0)(2)
                    .ConfimCost = HelpDT.Rows(0)(9)
                    .SupplierId = HelpDT.Rows(0)(10)
                    .Ret = True
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Shows the UOM master for selection and returns its id, code and description. ColName only
    ''' changes the caption of the code column.
    ''' </summary>
    Public Function UOMMasterHelp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 1, Optional ByVal ColName As String = "UOM Code") As UOMType
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)

        StrColName(0) = "UOMId"
        StrColName(1) = "UOMCode"
        StrColName(2) = "UOMDesc"

        StrColCap(0) = "UOMId"
        StrColCap(1) = ColName
        StrColCap(2) = "UOM Desc"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 150

        ' "Where 1=1" gives the query a WHERE clause that is always true, so any StrCond can be
        ' appended as " and ..." whether or not other filters exist.
        HelpQry = " select UOMId,UOMCode,UOMDesc from tblUOMMst Where 1=1 "
        ' A StrCond that is empty or all spaces is skipped. For example, StrCond " and UOMCode
        ' like 'K%'" is inserted before the ORDER BY.
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by UOMCode Asc"
        Dim FirstCol As Long

        FirstCol = FirstColumn
        ' An empty caption falls back to a fixed title, while a caption of spaces is kept, because
        ' Len is tested without Trim.
        If Len(StrHelpCap) = 0 Then StrHelpCap = "UOM(Master)"
        Dim frmHlp As New frmHelp
        Dim Ret As Boolean = frmHlp.PopulateControls(FirstColumn, StrHelpCap, 1, Trim(strDefText), True)
        If Ret = True Then frmHlp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                UOMMasterHelp.Ret = True
                UOMMasterHelp.UOMCode = Trim(HelpDT.Rows(0)(1))
                ' Val turns the id cell into a number. Code and description are trimmed because
                ' padded values are possible in the columns.
                UOMMasterHelp.UOMId = Val(HelpDT.Rows(0)(0))
                UOMMasterHelp.UOMDesc = Trim(HelpDT.Rows(0)(2))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Shows the category master for selection and returns CatId and CatDesc. It follows the same
    ''' steps as UOMMasterHelp.
    ''' </summary>
    Public Function CategoryMasterHelp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 1, Optional ByVal ColName As String = "UOM Code") As CatType
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)

        StrColName(0) = "CatId"
        StrColName(1) = "CatDesc"

        StrColCap(0) = "CatId"
        StrColCap(1) = "CatDesc"

        StrColWidth(0) = 50
        StrColWidth(1) = 80

        ' isnull turns a NULL CatDesc into an empty string, so Trim on column 1 always receives
        ' text. Sorting is by description, not id.
        HelpQry = " select CatId,isnull(CatDesc,'') as CatDesc " & _
                       " from tblCatMst where 1=1 "
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by CatDesc Asc"
        Dim FirstCol As Long

        FirstCol = FirstColumn
        ' The fallback caption is used only when StrHelpCap has zero length.
        If Len(StrHelpCap) = 0 Then StrHelpCap = "Category(Master)"
        Dim frmHlp As New frmHelp
        Dim Ret As Boolean = frmHlp.PopulateControls(FirstColumn, StrHelpCap, 1, Trim(strDefText), True)
        If Ret = True Then frmHlp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                CategoryMasterHelp.Ret = True
                ' Column 0 is CatId and column 1 is CatDesc, matching the select order.
                CategoryMasterHelp.CatId = Val(HelpDT.Rows(0)(0))
                CategoryMasterHelp.CatDesc = Trim(HelpDT.Rows(0)(1))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lets the user pick a UOM conversion rule. It returns both unit ids, their codes, and the
    ''' operator and value of the conversion. FirstColumn defaults to 2, the base UOM code column.
    ''' </summary>
    Public Function UOMConverterHelp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 2) As UOMConvType
        ReDim StrColName(6)
        ReDim StrColCap(6)
        ReDim StrColWidth(6)

        StrColName(0) = "UOMConverterId"
        StrColName(1) = "Base_UOMID"
        StrColName(2) = "A.UOMCode"
        StrColName(3) = "Target_UOMId"
        StrColName(4) = "B.UOMCode"
        StrColName(5) = "ToConvertOpr"
        StrColName(6) = "ToConvertValue"

        StrColCap(0) = "UOMConverterId"
        StrColCap(1) = "Base UOMID"
        StrColCap(2) = "BaseUOM"
        StrColCap(3) = "Target_UOMId"
        StrColCap(4) = "TargetUOM"
        StrColCap(5) = "Convert Opr"
        StrColCap(6) = "Convert Value"

        ' A width of 0 is given to the id columns and to the operator column. Only the base code,
        ' target code and value get a visible width.
        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100

        ' tblUOMMst is joined twice under aliases A and B, so the base unit and the target unit
        ' each get their own code. The WHERE already holds two conditions, so StrCond must start
        ' with " and".
        HelpQry = " select M.UOMConverterId,Base_UOMID,A.UOMCode as BaseUOM,Target_UOMId,B.UOMCode as TargetUOM, " & _
        " ToConvertOpr,ToConvertValue from tblUOMConvertMst M,tblUOMMST A,tblUOMMst B Where M.Base_UOMID=A.UOMId" & _
        " And M.Target_UOMId=B.UOMId "
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond
        ' Sorting is by base UOM code, so all rules for one base unit sit together.
        HelpQry = HelpQry & " Order by A.UOMCode Asc"
        Dim FirstCol As Long

        FirstCol = FirstColumn
        If Len(StrHelpCap) = 0 Then StrHelpCap = "UOM(Master)"
        Dim frmHlp As New frmHelp
        Dim Ret As Boolean = frmHlp.PopulateControls(FirstColumn, StrHelpCap, 1, Trim(strDefText), True)
        If Ret = True Then frmHlp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                UOMConverterHelp.Ret = True
                UOMConverterHelp.UOMConverterId = Val(HelpDT.Rows(0)(0))
                UOMConverterHelp.Base_UOMID = Val(HelpDT.Rows(0)(1))
                UOMConverterHelp.BaseUOM = Trim(HelpDT.Rows(0)(2))
                UOMConverterHelp.Target_UOMId = Val(HelpDT.Rows(0)(3))
                UOMConverterHelp.TargetUOM = Trim(HelpDT.Rows(0)(4))
                ' The operator and value are both returned as trimmed text. Any numeric use of
                ' ToConvertValue is up to the caller.
                UOMConverterHelp.ToConvertOpr = Trim(HelpDT.Rows(0)(5))
                UOMConverterHelp.ToConvertValue = Trim(HelpDT.Rows(0)(6))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Looks up trim items by active flag and returns the item's units, rate, stock, currency, type
    ''' and category. StrHType chooses the query.
    ''' </summary>
    Public Function TrimITemCodee(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 0, Optional ByVal blnActive As Boolean = True, Optional ByVal StrHType As String = "M") As TrimCodeType
        ReDim StrColName(13)
        ReDim StrColCap(13)
        ReDim StrColWidth(13)

        StrColName(0) = "T.TrimID"
        StrColName(1) = "ItemDesc"
        StrColName(2) = "ItemCode"
        StrColName(3) = "UOM"
        StrColName(4) = "UOMId"
        StrColName(5) = "Rate"
        StrColName(6) = "RateUOM"
        StrColName(7) = "RateUOMID"
        StrColName(8) = "OpStock"
        StrColName(9) = "Active"
        StrColName(10) = "Currency"
        StrColName(11) = "Itemtype"
        StrColName(12) = "CatId"
        StrColName(13) = "CatDesc"

        StrColCap(0) = "TrimID"
        StrColCap(1) = "Item Desc"
        StrColCap(2) = "Item Code"
        StrColCap(3) = "UOM"
        StrColCap(4) = "UOMId"
        StrColCap(5) = "Rate"
        StrColCap(6) = "RateUOM"
        StrColCap(7) = "RateUOMID"
        StrColCap(8) = "OpStock"
        StrColCap(9) = "Active"
        StrColCap(10) = "Currency"
        StrColCap(11) = "Itemtype"
        StrColCap(12) = "CatId"
        StrColCap(13) = "CatDesc"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 0
        StrColWidth(10) = 80
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0

        ' blnActive True filters on Active = 'Y', and False on Active = 'N'. Active and inactive
        ' items are never listed together.
        Dim strItemAct As String
        If blnActive = True Then
            strItemAct = "Y"
        Else
            strItemAct = "N"
        End If
        ' Only StrHType "M" assigns HelpQry here. Any other value leaves HelpQry as the last help
        ' call set it.
        Select Case StrHType

            Case "M"

                ' The item's own UOM is joined as A, its rate UOM as B, and its category as cm. An
                ' item whose CatId has no tblCatMst row is therefore left out. The query has no
                ' ORDER BY.
                HelpQry = " select T.TrimID,ItemDesc,ItemCode,A.UOMCode,A.UOMId,Rate,b.UOMCode,RateUOMID, " & _
                " OpStock,Active,Currency,Itemtype,t.CatId,isnull(cm.CatDesc,'') as CatDesc " & _
                " from tblTrimMst T,TblUOmMst A,TblUOmMst B , tblCatMst as cm Where T.UOMId=A.UOMId And  " & _
                " t.CatId=cm.CatId and T.RateUOMId=B.UOMId And T.Active= '" & Trim(strItemAct) & "' " & strCond
        End Select
        Dim frmHlp As New frmHelp

        ' HelpDT is checked right after PopulateControls, so when exactly one row matches, it is
        ' taken without showing the dialog. For example, a strDefText that matches one item code
        ' returns that item at once. Zero rows or two or more rows open the dialog.
        If frmHlp.PopulateControls(IntDefCol, "Trim Master", 1, Trim(strDefText), True) Then
            If HelpDT.Rows.Count <> 1 Then
                frmHlp.ShowDialog()
            End If
        End If

        Try
            If HelpDT.Rows.Count <> 0 Then
                TrimITemCodee.Ret = True
                ' Fields are read by position 0 to 13, in the same order as the select list.
                ' Inserting a column in the query shifts every later index.
                TrimITemCodee.TrimID = Val(HelpDT.Rows(0)(0))
                TrimITemCodee.TrimDesc = Trim(HelpDT.Rows(0)(1))
                TrimITemCodee.ItemCode = Trim(HelpDT.Rows(0)(2))
                TrimITemCodee.UOM = Trim(HelpDT.Rows(0)(3))
                TrimITemCodee.UOMID = Val(HelpDT.Rows(0)(4))
                TrimITemCodee.Rate = Val(HelpDT.Rows(0)(5))
                TrimITemCodee.RateUOM = Trim(HelpDT.Rows(0)(6))
                TrimITemCodee.RateUOMID = Val(HelpDT.Rows(0)(7))
                TrimITemCodee.Stock = Val(HelpDT.Rows(0)(8))
                TrimITemCodee.Active = Trim(HelpDT.Rows(0)(9))
                TrimITemCodee.Currency = Trim(HelpDT.Rows(0)(10))
                TrimITemCodee.Itemtype = Trim(HelpDT.Rows(0)(11))
                TrimITemCodee.catId = Val(HelpDT.Rows(0)(12))
                TrimITemCodee.CatDesc = Trim(HelpDT.Rows(0)(13))

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Lists the trim items used in pre-cost trim details, with the consumption, rate, currency,
    ''' source and remarks stored there, filtered by the item's active flag. It returns the same
    ''' TrimCodeType as TrimITemCodee, filling Cons, Source and Remarks in place of the category
    ''' fields.
    ''' </summary>
    Public Function CostTrimITemCode(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 0, Optional ByVal blnActive As Boolean = True, Optional ByVal StrHType As String = "C") As TrimCodeType
        ReDim StrColName(14)
        ReDim StrColCap(14)
        ReDim StrColWidth(14)

        ' "Distinct" sits inside the first column entry because the column list mirrors the select
        ' list below.
        StrColName(0) = "Distinct T.TrimID"
        StrColName(1) = "ItemDesc"
        StrColName(2) = "ItemCode"
        StrColName(3) = "A.UOMCode"
        StrColName(4) = "C.Cons_UOMId"
        StrColName(5) = "C.Rate"
        StrColName(6) = "B.UOMCode"
        StrColName(7) = "Rate_UOMID"
        StrColName(8) = "C.Cons"
        StrColName(9) = "C.Currc"
        StrColName(10) = "C.Source"
        StrColName(11) = "isnull(C.Remarks,'') as Remarks"
        StrColName(12) = "OpStock"
        StrColName(13) = "Active"
        StrColName(14) = "Itemtype"

        StrColCap(0) = "TrimID"
        StrColCap(1) = "Item Desc"
        StrColCap(2) = "Item Code"
        StrColCap(3) = "UOM"
        StrColCap(4) = "UOMId"
        StrColCap(5) = "Rate"
        StrColCap(6) = "RateUOM"
        StrColCap(7) = "Rate_UOMID"
        StrColCap(8) = "Cons"
        StrColCap(9) = "Currency"
        StrColCap(10) = "Source"
        StrColCap(11) = "Remarks"
        StrColCap(12) = "OpStock"
        StrColCap(13) = "Active"
        StrColCap(14) = "Itemtype"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 80
        StrColWidth(10) = 80
        StrColWidth(11) = 100
        StrColWidth(12) = 80
        StrColWidth(13) = 0
        StrColWidth(14) = 0

        Dim strItemAct As String
        If blnActive = True Then
            strItemAct = "Y"
        Else
            strItemAct = "N"
        End If


        ' Distinct removes repeated rows only when all fifteen columns match. The same TrimID can
        ' therefore appear more than once if its pre-cost rows differ in rate, consumption,
        ' currency, source or remarks. Units come from the detail row (Cons_UOMId, Rate_UOMId),
        ' not from the trim master.
        HelpQry = " select Distinct T.TrimID,ItemDesc,ItemCode,A.UOMCode,C.Cons_UOMId,C.Rate,b.UOMCode,Rate_UOMID," & _
        " C.Cons,C.Currc,C.Source,isnull(C.Remarks,'') as Remarks,OpStock,Active,Itemtype  " & _
        " from tblTrimMst T,TblUOmMst A,TblUOmMst B,tblPreCostTrimDtl C " & _
        " Where C.Cons_UOMId=A.UOMId And C.Rate_UOMId=B.UOMId And C.TrimId=T.TrimId And T.Active='" & Trim(strItemAct) & "' " & strCond

        Dim frmHlp As New frmHelp

        ' As in TrimITemCodee, a single matching row skips the dialog and is returned directly.
        If frmHlp.PopulateControls(IntDefCol, "Trim Master", 1, Trim(strDefText), True) Then
            If HelpDT.Rows.Count <> 1 Then
                frmHlp.ShowDialog()
            End If
        End If

        Try
            If HelpDT.Rows.Count <> 0 Then
                CostTrimITemCode.Ret = True
                CostTrimITemCode.TrimID = Val(HelpDT.Rows(0)(0))
                CostTrimITemCode.TrimDesc = Trim(HelpDT.Rows(0)(1))
                CostTrimITemCode.ItemCode = Trim(HelpDT.Rows(0)(2))
                CostTrimITemCode.UOM = Trim(HelpDT.Rows(0)(3))
                ' UOMID and RateUOMID are the units stored on the pre-cost detail row, so they can
                ' differ from the trim master's own units.
                CostTrimITemCode.UOMID = Val(HelpDT.Rows(0)(4))
                CostTrimITemCode.Rate = Val(HelpDT.Rows(0)(5))
                CostTrimITemCode.RateUOM = Trim(HelpDT.Rows(0)(6))
                CostTrimITemCode.RateUOMID = Val(HelpDT.Rows(0)(7))
                CostTrimITemCode.Cons = Val(HelpDT.Rows(0)(8))
                CostTrimITemCode.Currency = Trim(HelpDT.Rows(0)(9))
                CostTrimITemCode.Source = Trim(HelpDT.Rows(0)(10))
                CostTrimITemCode.Remarks = Trim(HelpDT.Rows(0)(11))
                CostTrimITemCode.Stock = Val(HelpDT.Rows(0)(12))
                CostTrimITemCode.Active = Trim(HelpDT.Rows(0)(13))
                CostTrimITemCode.Itemtype = Trim(HelpDT.Rows(0)(14))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
