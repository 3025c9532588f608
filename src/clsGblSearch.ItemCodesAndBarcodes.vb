Partial Public Class clsGblSearch

    ''' <summary>
    ''' Opens a trim lookup over trim master rows joined to sample-trim and unit rows, and returns
    ''' the chosen row as a TrimCodeType. strDefText is the starting search text and IntDefCol the
    ''' column searched. strCond is appended raw after the WHERE conditions, so it must be empty or
    ''' begin with "And". When nothing is picked, the result keeps its default values with Ret
    ''' False.
    ''' </summary>
    Function SampleTrimITemCode(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 0, Optional ByVal blnActive As Boolean = True, Optional ByVal StrHType As String = "C") As TrimCodeType
        Dim TrimCd As TrimCodeType
        ' Each array gets 15 slots (0 to 14), one per selected column, and each index lines up
        ' with the same position in the SELECT list of HelpQry.
        ReDim StrColName(14), StrColCap(14), StrColWidth(14)

        ' Entries 0 and 11 carry the DISTINCT keyword and the isnull alias, so this array mirrors
        ' the query text itself rather than bare column names.
        StrColName(0) = "Distinct T.TrimID"
        StrColName(1) = "ItemDesc"
        StrColName(2) = "ItemCode"
        StrColName(3) = "A.UOMCode"
        StrColName(4) = "S.UOMId"
        StrColName(5) = "S.Cons"
        StrColName(6) = "T.RateUOMID"
        StrColName(7) = "UM.UOMCode"
        StrColName(8) = "T.Rate"
        StrColName(9) = "S.Allow"
        StrColName(10) = "S.Source"
        StrColName(11) = "isnull(S.Remarks,'')as Remarks"
        StrColName(12) = "OpStock"
        StrColName(13) = "Active"
        StrColName(14) = "Itemtype"

        StrColCap(0) = "TrimID"
        StrColCap(1) = "Item Desc"
        StrColCap(2) = "Item Code"
        StrColCap(3) = "UOM Code"
        StrColCap(4) = "UOMId"
        StrColCap(5) = "Cons"
        StrColCap(6) = "RateUOMID"
        StrColCap(7) = "Rate UOM"
        StrColCap(8) = "Rate"
        StrColCap(9) = "Allow"
        StrColCap(10) = "Source"
        StrColCap(11) = "Remarks"
        StrColCap(12) = "OpStock"
        StrColCap(13) = "Active"
        StrColCap(14) = "Itemtype"

        ' Width 0 goes to the ID columns and to the Active and Itemtype columns; these are still
        ' in the result and are read back from HelpDT below.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 80
        StrColWidth(9) = 80
        StrColWidth(10) = 100
        StrColWidth(11) = 80
        StrColWidth(12) = 80
        StrColWidth(13) = 0
        StrColWidth(14) = 0

        Dim strAct As String
        ' True filters on T.Active='Y' and False on T.Active='N', so the two settings list
        ' disjoint sets of trims rather than widening the list.
        If blnActive Then
            strAct = "Y"
        Else
            strAct = "N"
        End If
        ' The unit master is joined twice. A gives the sample's consumption unit through S.UOMId,
        ' and UM gives the trim's rate unit through T.RateUOMId. The two UOMCode columns at
        ' positions 3 and 7 are therefore told apart only by position, not by name.
        HelpQry = " select Distinct T.TrimID,ItemDesc,ItemCode,A.UOMCode,S.UOMId,S.Cons,T.RateUOMID,UM.UOMCode,T.Rate,S.Allow,S.Source, " & _
                    " isnull(S.Remarks,'')as Remarks,OpStock,Active,Itemtype from tblTrimMst T,TblUOmMst A,TblUOmMst UM,TblSampleTrims S  " & _
                    " Where S.UOMId=A.UOMId And T.TrimId=S.Trimid And T.RateUOMId=UM.UOMId And T.Active='" & Trim(StrAct) & "' " & strCond
        Dim frmH As New frmHelp
        ' The dialog is skipped when exactly one row matches, so a default text that identifies a
        ' single trim is taken without user input. With zero or several rows the list is shown for
        ' the user to choose.
        If frmH.PopulateControls(IntDefCol, "Trim Master", 1, Trim(strDefText), True) = True Then
            If HelpDT.Rows.Count <> 1 Then
                frmH.ShowDialog()
            End If
        End If
        frmH.Dispose()
        Try
            ' Only the first row of HelpDT is read, and fields are taken by column position, so
            ' reordering the SELECT list shifts every value below.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before the fields are copied. If a conversion throws partway, for
                ' example Trim on a database null, the message box appears and the caller still
                ' gets Ret True with the later fields at their defaults.
                TrimCd.Ret = True
                ' Val turns the cell into a Double, giving 0 when its text has no leading number.
                TrimCd.TrimID = Val(HelpDT.Rows(0)(0))
                TrimCd.TrimDesc = Trim(HelpDT.Rows(0)(1))
                TrimCd.ItemCode = Trim(HelpDT.Rows(0)(2))
                TrimCd.UOM = Trim(HelpDT.Rows(0)(3))
                TrimCd.UOMID = Val(HelpDT.Rows(0)(4))
                TrimCd.Cons = Val(HelpDT.Rows(0)(5))
                TrimCd.RateUOMID = Val(HelpDT.Rows(0)(6))
                TrimCd.RateUOM = Trim(HelpDT.Rows(0)(7))
                TrimCd.Rate = Val(HelpDT.Rows(0)(8))
                TrimCd.Allow = Val(HelpDT.Rows(0)(9))
                TrimCd.Source = Trim(HelpDT.Rows(0)(10))
                TrimCd.Remarks = Trim(HelpDT.Rows(0)(11))
                TrimCd.Stock = Val(HelpDT.Rows(0)(12))
                TrimCd.Active = Trim(HelpDT.Rows(0)(13))
                TrimCd.Itemtype = Trim(HelpDT.Rows(0)(14))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return TrimCd
    End Function
    ''' <summary>
    ''' Color lookup whose search starts on column 1, the color code. strCond follows "Where 1=1",
    ''' so any extra filter must start with "And", and an empty strCond still leaves a valid WHERE
    ''' clause.
    ''' </summary>
    Function ColorDescHelp(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 1) As ColorCode
        Dim GCode As ColorCode
        Dim GCd As String = ""
        ReDim StrColName(2), StrColCap(2), StrColWidth(2)

        StrColName(0) = "ColorId"
        StrColName(1) = "ColorCode"
        StrColName(2) = "ColorDesc"
        StrColCap(0) = "Color Id"
        StrColCap(1) = "Color Code"
        StrColCap(2) = "Clor Description"
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 200
        ' The list is ordered by ColorCode text, not by ColorId.
        HelpQry = " select ColorId,ColorCode,ColorDesc from TblColorMst Where 1=1 " & strCond & " Order By ColorCode  "

        Dim frmH As New frmHelp
        If frmH.PopulateControls(IntDefCol, "Color Master", 1, Trim(strDefText), True) = True Then
            frmH.ShowDialog()
        End If
        Try
            ' This lookup reads the row by column name, so the order of columns in HelpQry can
            ' change without affecting the mapping. The ColorCode value is stored in the member
            ' named i.
            If HelpDT.Rows.Count <> 0 Then
                GCode.Ret = True
                GCode.ColorId = Val(HelpDT.Rows(0)("ColorId"))
                GCode.i = Trim(HelpDT.Rows(0)("ColorCode"))
                GCode.ColorDesc = Trim(HelpDT.Rows(0)("ColorDesc"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return GCode
    End Function
    ''' <summary>
    ''' Fabric master lookup returning one fabric with its type, composition and both units.
    ''' SearchBy selects the starting search column. strCond is inserted before the ORDER BY, so it
    ''' can add "and ..." filters but not its own ordering.
    ''' </summary>
    Function ItemCodeRet(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnActive As Boolean = True, Optional ByVal SearchBy As Integer = 1, Optional ByVal strType As String = "O") As ItemCodeType
        ReDim StrColName(12), StrColCap(12), StrColWidth(12)

        StrColName(0) = "F.FabId"
        StrColName(1) = "T.ItemType"
        StrColName(2) = "T.TypeId"
        StrColName(3) = "C.Content"
        StrColName(4) = "C.Contentid"
        StrColName(5) = "F.ItemCode"
        StrColName(6) = "F.GSM"
        StrColName(7) = "F.Rate"
        StrColName(8) = "F.OpStock"
        StrColName(9) = "F.RateUOMId"
        StrColName(10) = "UM.UOMCode"
        StrColName(11) = "F.UOMID"
        StrColName(12) = "U.UOMCode"

        StrColCap(0) = "FabId"
        StrColCap(1) = "Fabric"
        StrColCap(2) = "TypeId"
        StrColCap(3) = "Contentid"
        StrColCap(4) = "Composition"
        StrColCap(5) = "ItemCode"
        StrColCap(6) = "GSM"
        StrColCap(7) = "Rate"
        StrColCap(8) = "OpStock"
        StrColCap(9) = "RateUOMId"
        StrColCap(10) = "RateUOMCode"
        StrColCap(11) = "UOMID"
        StrColCap(12) = "UOMCode"

        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 100

        ' U supplies the stock unit from F.UOMID and UM the rate unit from F.RateUOMId. Because
        ' these are inner joins, a fabric whose type, content or either unit row is missing does
        ' not appear in the list at all.
        HelpQry = " Select F.FabId ,T.ItemType as Fabric,T.TypeId,C.Contentid,C.Content as Composition,F.ItemCode,F.GSM,F.Rate,F.OpStock, " & _
                    " F.RateUOMId as RateUOM,UM.UOMCode as RateUOMCode,F.UOMID as UOM,U.UOMCode as UOMCode  From tblFabricMst as F,tblTypeMst as T,TblContentMst as C,TblUOMmst as U, TblUOMmst as UM " & _
                    " Where 1=1 and F.TypeId=T.TypeId and F.ContentId=C.ContentId and U.UOMId=F.UOMID   " & _
                    " and UM.UOMId=F.RateUOMId  " & strCond & " order By F.FabId"

        Dim frmH As New frmHelp
        If frmH.PopulateControls(SearchBy, "Fabric Master", 1, Trim(strDefText), True) = True Then
            frmH.ShowDialog()
        End If
        Try
            ' The result is returned through the function name, so when HelpDT is empty nothing is
            ' assigned and the caller sees Ret False with every field at its default. Contentid is
            ' read at index 3 and Composition at index 4, following the SELECT list order.
            If HelpDT.Rows.Count <> 0 Then
                ItemCodeRet.Ret = True
                ItemCodeRet.FabId = Val(HelpDT.Rows(0)(0))
                ItemCodeRet.Fabric = Trim(HelpDT.Rows(0)(1))
                ItemCodeRet.TypeId = Val(HelpDT.Rows(0)(2))
                ItemCodeRet.Contentid = Val(HelpDT.Rows(0)(3))
                ItemCodeRet.Composition = Trim(HelpDT.Rows(0)(4))
                ItemCodeRet.ItemCode = Trim(HelpDT.Rows(0)(5))
                ItemCodeRet.GSM = Val(HelpDT.Rows(0)(6))
                ItemCodeRet.Rate = Val(HelpDT.Rows(0)(7))
                ItemCodeRet.OpStock = Val(HelpDT.Rows(0)(8))
                ItemCodeRet.RateUOMId = Val(HelpDT.Rows(0)(9))
                ItemCodeRet.RateUOMCode = Trim(HelpDT.Rows(0)(10))
                ItemCodeRet.UOMID = Val(HelpDT.Rows(0)(11))
                ItemCodeRet.UOMCode = Trim(HelpDT.Rows(0)(12))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Barcode lookup over fabric issue lines, newest first by descending FabricIssue_id, adding
    ''' details from the matching receipt line, fabric type, composition and buyer.
    ''' </summary>
    Function FBarCodeRet(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnActive As Boolean = True, Optional ByVal SearchBy As Integer = 1, Optional ByVal strType As String = "O") As FBarCodeType
        ReDim StrColName(11), StrColCap(11), StrColWidth(11)

        StrColName(0) = "FI.FabricIssue_id"
        StrColName(1) = "FI.Fbarcode"
        StrColName(2) = "FR.FabricTypeNew"
        StrColName(3) = "FT.ItemType"
        StrColName(4) = "FC.Content"
        StrColName(5) = "FR.GSM"
        StrColName(6) = "FR.Width"
        StrColName(7) = "FR.Color"
        StrColName(8) = "FR.HOD"
        StrColName(9) = "B.Buyer"
        StrColName(10) = "FR.BuyerId"

        StrColCap(0) = "FabricIssue_id"
        StrColCap(1) = "Barcode"
        StrColCap(2) = "Fabric_Type"
        StrColCap(3) = "Fabric_Quality"
        StrColCap(4) = "Fabric_composition"
        StrColCap(5) = "GSM"
        StrColCap(6) = "Width"
        StrColCap(7) = "Color"
        StrColCap(8) = "HOD"
        StrColCap(9) = "Buyer"
        StrColCap(10) = "BuyerId"
        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 100

        ' All joins are left outer joins, so an issue line with no matching receipt line still
        ' appears, with the receipt, type, content and buyer columns null. Receipt lines are
        ' matched on barcode, so a barcode present on two receipt lines yields two list rows for
        ' one issue line.
        HelpQry = " select FI.FabricIssue_id,FI.Fbarcode as Barcode ,FR.FabricTypeNew AS Fabric_Type,FT.ItemType as Fabric_Quality,FC.Content as Fabric_composition, FR.GSM ,FR.Width, FR.Color,FR.HOD, " & _
                  "  B.Buyer,FR.BuyerId" & _
                  " FROM tbl_Fabric_Issue_dtl AS FI left outer join tblFabricRechdr  as fh  on (FI.FabRecid=fh.FabRecid)" & _
                  " Left Outer Join  tblFabricRecDtl AS FR ON FR.fbarcode= FI.fbarcode " & _
                  " Left Outer Join  tblTypeMst AS FT on FR.Fabric_Type=FT.TypeId" & _
                  " Left Outer Join  tblContentMst AS FC ON FC.ContentId=FR.FabComp" & _
                  " Left Outer Join tblbuyermst as B on B.BuyerId=FR.BuyerId " & _
                  " Where 1=1   " & strCond & " Order by FI.FabricIssue_id Desc"

        Dim frmH As New frmHelp
        If frmH.PopulateControls(SearchBy, "Fabric Detail", 1, Trim(strDefText), True) = True Then
            frmH.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                FBarCodeRet.Ret = True
                FBarCodeRet.FabricIssue_id = Val(HelpDT.Rows(0)(0))
                ' The barcode passes through Val, so it is kept as a number. For example, "004512"
                ' becomes 4512.
                FBarCodeRet.Barcode = Val(HelpDT.Rows(0)(1))
                ' ToString turns a database null into an empty string, so a column left null by
                ' the outer joins gives "" after Trim and 0 after Val instead of throwing. An
                ' unmatched receipt therefore yields GSM 0 and Color "".
                FBarCodeRet.Fabric_Type = Trim(HelpDT.Rows(0)(2).ToString())
                FBarCodeRet.Fabric_Quality = Trim(HelpDT.Rows(0)(3).ToString())
                FBarCodeRet.Fabric_composition = Trim(HelpDT.Rows(0)(4).ToString())
                FBarCodeRet.GSM = Val(HelpDT.Rows(0)(5).ToString())
                FBarCodeRet.Width = Val(HelpDT.Rows(0)(6).ToString())
                FBarCodeRet.Color = Trim(HelpDT.Rows(0)(7).ToString())
                FBarCodeRet.HOD = Trim(HelpDT.Rows(0)(8).ToString())
                FBarCodeRet.Buyer = Trim(HelpDT.Rows(0)(9).ToString())
                FBarCodeRet.BuyerId = Trim(HelpDT.Rows(0)(10).ToString())
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Garment barcode lookup over cut-slip assortment detail rows, listing only rows that still
    ''' have a balance to use.
    ''' </summary>
    Function GBarCoseRet(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnActive As Boolean = True, Optional ByVal SearchBy As Integer = 1, Optional ByVal strType As String = "O") As GBarCodeType
        ReDim StrColName(6), StrColCap(6), StrColWidth(6)

        StrColName(0) = "CD.SAssortDtlId"
        StrColName(1) = "CD.Abarcode"
        StrColName(2) = "CD.Colour"
        StrColName(3) = "CD.Size"
        StrColName(4) = "CD.Qty"
        StrColName(5) = "CD.BalQty"

        StrColCap(0) = "SAssortDtlId"
        StrColCap(1) = "Abarcode"
        StrColCap(2) = "Colour"
        StrColCap(3) = "Size"
        StrColCap(4) = "Qty"
        StrColCap(5) = "BalQty"


        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100


        ' BalQty>0 drops fully used rows: a row with Qty 10 and BalQty 0 is not listed, while Qty
        ' 10 and BalQty 3 is. strCond is appended at the end, so it must begin with "and".
        HelpQry = "  select SAssortDtlId,BarCode,Colour,Size,Qty,BalQty from TempSampleCutSlipAssortDtl as CD " & _
                  " Where 1=1 and CD. BalQty>0  " & strCond & "  "


        Dim frmH As New frmHelp
        If frmH.PopulateControls(SearchBy, "Garment Detail", 1, Trim(strDefText), True) = True Then
            frmH.ShowDialog()
        End If
        Try
            ' Values are read by position from the SELECT list. The BarCode column at index 1 goes
            ' into Abarcode through Val, and Colour and Size are stored as trimmed text.
            If HelpDT.Rows.Count <> 0 Then
                GBarCoseRet.Ret = True
                GBarCoseRet.SAssortDtlId = Val(HelpDT.Rows(0)(0))
                GBarCoseRet.Abarcode = Val(HelpDT.Rows(0)(1))
                GBarCoseRet.Colour = Trim(HelpDT.Rows(0)(2))
                GBarCoseRet.Size = Trim(HelpDT.Rows(0)(3))
                GBarCoseRet.Qty = Val(HelpDT.Rows(0)(4))
                GBarCoseRet.BalQty = Val(HelpDT.Rows(0)(5))

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Lists distinct nonzero GSM values from the fabric master. Only Ret and GSM of the returned
    ''' ItemCodeType are filled.
    ''' </summary>
    Function GSMFabMasterHelp(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnActive As Boolean = True, Optional ByVal SearchBy As Integer = 1, Optional ByVal strType As String = "O") As ItemCodeType
        ReDim StrColName(1), StrColCap(1), StrColWidth(1)

        StrColName(0) = "F.GSM"
        StrColCap(0) = "GSM"
        StrColWidth(0) = 550


        ' CONVERT to NUMERIC(18,0) rounds each GSM to a whole number before DISTINCT applies, so
        ' 179.6 and 180.2 both appear as a single 180 row. Rows with GSM 0 are excluded.
        HelpQry = "   Select distinct CONVERT(NUMERIC(18,0), F.GSM) as GSM  From tblFabricMst as F Where 1=1 and F.GSM<>0 order By F.GSM asc "

        Dim frmH As New frmHelp
        ' The search column is fixed at 0, the single GSM column.
        If frmH.PopulateControls(0, "GSM HELP", 1, Trim(strDefText), True) = True Then
            frmH.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                GSMFabMasterHelp.Ret = True
                GSMFabMasterHelp.GSM = Val(HelpDT.Rows(0)(0))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Store number lookup listing each distinct Store_No from fabric receipt lines once. Only Ret
    ''' and StoreNo of the returned FabricReceiptType are set.
    ''' </summary>
    Function FabricStoreNOHelp(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnActive As Boolean = True, Optional ByVal SearchBy As Integer = 1, Optional ByVal strType As String = "O") As FabricReceiptType
        ReDim StrColName(1), StrColCap(1), StrColWidth(1)

        StrColName(0) = "Store_No"
        StrColCap(0) = "Store_No"
        StrColWidth(0) = 100


        ' With no WHERE clause every receipt line's store number is a candidate, and DISTINCT
        ' collapses repeats, so ten lines in the same store give one row.
        HelpQry = "select distinct Store_No from tblFabricRecDtl "

        Dim frmH As New frmHelp
        If frmH.PopulateControls(0, "Store No HELP", 1, Trim(strDefText), True) = True Then
            frmH.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabricStoreNOHelp.Ret = True
                FabricStoreNOHelp.StoreNo = Trim(HelpDT.Rows(0)(0))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Lists the distinct Issue_To_Style values on fabric issue lines and returns the picked one in
    ''' IssueToStyle, with Ret True.
    ''' </summary>
    Function FabricIssueToStyle(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnActive As Boolean = True, Optional ByVal SearchBy As Integer = 1, Optional ByVal strType As String = "O") As FabricIssueType
        ReDim StrColName(1), StrColCap(1), StrColWidth(1)

        StrColName(0) = "Issue_To_Style"
        StrColCap(0) = "Issue_To_Style"
        StrColWidth(0) = 100


        ' Issue lines sharing a style value collapse to one row. A null style, if present, shows
        ' as its own row, and Trim on it raises an error that is caught and shown below.
        HelpQry = "select distinct Issue_To_Style from  tbl_Fabric_Issue_Dtl "

        Dim frmH As New frmHelp
        If frmH.PopulateControls(0, "Issue To Style HELP", 1, Trim(strDefText), True) = True Then
            frmH.ShowDialog()
        End If
        Try
            ' As in the other lookups, a pick leaves the chosen row first in HelpDT and only that
            ' value is copied. With no rows, Ret stays False and IssueToStyle stays at its
            ' default.
            If HelpDT.Rows.Count <> 0 Then
                FabricIssueToStyle.Ret = True
                FabricIssueToStyle.IssueToStyle = Trim(HelpDT.Rows(0)(0))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

End Class
