' Opens a lookup dialog for fabric items or used trims and returns the picked row as a typed
' structure. Each method fills the class-level StrColName, StrColCap and StrColWidth arrays and
' the HelpQry string. It then builds a frmHelp, calls PopulateControls and shows the dialog only
' when that returns True. Afterwards the first row of HelpDT is copied field by field into the
' result, and Ret is set True; if HelpDT is empty, Ret is left at its default. Option Strict Off
' lets the Object values from HelpDT pass to Trim and Val without explicit casts.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.DateAndTime
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


Partial Public Class clsGblSearch

    ''' <summary>
    ''' Looks up a fabric using one of three queries picked by strType. "C" joins order detail,
    ''' costing fabric detail and FabricMst on CostNo and FabID. "S" joins order detail to the
    ''' sample header on Style and SeasonId, then to sample fabric detail and FabricMst. Any other
    ''' value reads FabricMst alone, filtered on Active. strCond is appended raw to the WHERE
    ''' clause, so it must begin with a space and "And". The match on strType is exact and
    ''' case-sensitive, so "c" falls to the FabricMst branch.
    ''' </summary>
    Public Function FabITemCode(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnActive As Boolean = True, Optional ByVal SearchBy As Integer = 0, Optional ByVal strType As String = "O") As FabItemType

        ' The three arrays run in parallel: entry n of StrColName, StrColCap and StrColWidth
        ' describes the same column. A column added or moved must be changed in all three and in
        ' the SELECT.
        ReDim StrColName(20)
        ReDim StrColCap(20)
        ReDim StrColWidth(20)

        StrColName(0) = "ItemCode"
        StrColName(1) = "UserCode"
        StrColName(2) = "FabID"
        StrColName(3) = "ItemType"
        StrColName(4) = "TypeID"
        StrColName(5) = "Content"
        StrColName(6) = "ContentID"
        StrColName(7) = "WeavenID"
        StrColName(8) = "WeavenType"
        StrColName(9) = "Color"
        StrColName(10) = "Counts"
        StrColName(11) = "CountId"
        StrColName(12) = "Width"
        StrColName(13) = "Rate"
        StrColName(14) = "Stock"
        StrColName(15) = "Unit"
        StrColName(16) = "Reference"
        StrColName(17) = "WidthUnit"
        StrColName(18) = "StockQty"
        StrColName(19) = "StockQtyA"
        StrColName(20) = "StockQtyB"

        StrColCap(0) = "ItemCode"
        StrColCap(1) = "User Code"
        StrColCap(2) = "FabID"
        StrColCap(3) = "FabType"
        StrColCap(4) = "FabTypeId"
        StrColCap(5) = "Content"
        StrColCap(6) = "ContentID"
        StrColCap(7) = "WeaveID"
        StrColCap(8) = "WeaveType"
        StrColCap(9) = "Color/Pattern"
        StrColCap(10) = "Counts"
        StrColCap(11) = "CountId"
        StrColCap(12) = "Width"
        StrColCap(13) = "Rate"
        StrColCap(14) = "Stock"
        StrColCap(15) = "Unit"
        StrColCap(16) = "Reference"
        StrColCap(17) = "WidthUnit"
        StrColCap(18) = "StockQty"
        StrColCap(19) = "StockQtyA"
        StrColCap(20) = "StockQtyb"


        ' Zero widths go to ID, stock and unit columns. These columns are still fetched so their
        ' values can be copied into the result below.
        StrColWidth(0) = 40
        StrColWidth(1) = 40
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 50
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 40
        StrColWidth(13) = 50
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 100
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 0

        Dim StrActive As String

        ' Only the plain FabricMst branch uses this flag; the "C" and "S" queries return rows
        ' whatever their Active value.
        If blnActive Then
            StrActive = "Y"
        Else
            StrActive = "N"
        End If

        If strType = "C" Then
            ' Stock sums the opening and current quantities of the base, A and B buckets, and each
            ' StockQty column pairs one opening value with its current value. Example: OpStock 10,
            ' StockQty 5, OpStockA 2, StockQtyA 1, OpStockB 0 and StockQtyB 3 give Stock 21,
            ' StockQty 15, StockQtyA 3 and StockQtyB 3.
            HelpQry = " Select ItemCode, UserCode,F.FabID,ItemType,TypeId,F.Content,ContentId, " & _
                      " WeavenId,WeavenType,F.Color,Counts,CountId,F.Width,F.Rate,(OpStock+StockQty+stockQTyA+stockQtyB+OpStockA+OpStockB) as Stock, " & _
                      " F.Unit,Reference,WidthUnit,OpStock+StockQTy as StockQty,OpStockA+StockQtyA as StockQtyA,OpStockB+StockQtyB as StockQtyB from " & _
                      " tblOrderDtl O,tblCostFabricDtl C,FabricMst F " & _
                      " where C.CostNo=O.CostNo And C.FabID=F.FabID " & strCond
        ElseIf strType = "S" Then
            ' strCond is joined straight onto "s.FabID" with no space between, so here it must
            ' start with a space.
            HelpQry = " Select ItemCode, UserCode,F.FabID,ItemType,TypeId,F.Content, " & _
                      " ContentId, WeavenId,WeavenType,F.Color,Counts,CountId,F.Width, " & _
                      " F.Rate,(OpStock+StockQty+stockQTyA+stockQtyB+OpStockA+OpStockB) as Stock,   F.Unit,F.Reference,WidthUnit,OpStock+StockQTy as StockQty,OpStockA+StockQtyA as StockQtyA, " & _
                      " OpStockB+StockQtyB as StockQtyB " & _
                      " from tblOrderDtl O,tblSamplehdr H,tblSampleFabricDtl S,FAbricMst F  " & _
                      " where O.Style=H.Style and O.SeasonId=H.SeasonId and " & _
                      " S.SampNo=H.SampNo And F.FabID=s.FabID" & strCond
        Else
            HelpQry = " Select ItemCode, UserCode,FabID,ItemType,TypeId,Content,ContentId, WeavenId,WeavenType,Color,Counts,CountId,Width,Rate,(OpStock+StockQty+stockQTyA+stockQtyB+OpStockA+OpStockB) as Stock, Unit,Reference,WidthUnit,OpStock+StockQTy as StockQty,OpStockA+StockQtyA as StockQtyA,OpStockB+StockQtyB as StockQtyB From  FabricMst  Where 1=1 And Active='" & Trim(StrActive) & "'" & strCond
        End If


        Dim Help1 As New frmHelp
        ' SearchBy and the trimmed strDefText are handed to the dialog. When PopulateControls
        ' returns False, no dialog is shown and HelpDT is read with whatever it already holds.
        If Help1.PopulateControls(SearchBy, "Fabric Master", 1, Trim(strDefText), True) = True Then
            Help1.ShowDialog()
        End If
        Help1.Dispose()

        Try
            If Not HelpDT.Rows.Count = 0 Then
                FabITemCode.Ret = True
                ' ItemCode joins both codes with a slash, so ItemCode "F001" and UserCode "B12"
                ' give "F001/B12". ItemCodeNew keeps only "F001".
                FabITemCode.ItemCode = Trim(HelpDT.Rows(0).Item("ItemCode")) & "/" & Trim(HelpDT.Rows(0).Item("UserCode"))
                FabITemCode.ItemCodeNew = Trim(HelpDT.Rows(0).Item("ItemCode"))
                ' Val reads the leading number of the value, so a non-numeric entry becomes 0
                ' rather than raising an error.
                FabITemCode.FabId = Val(HelpDT.Rows(0).Item("FabId"))
                FabITemCode.FabType = Trim(HelpDT.Rows(0).Item("ItemType"))
                FabITemCode.FabTypeID = Val(HelpDT.Rows(0).Item("TypeId"))
                FabITemCode.Content = Trim(HelpDT.Rows(0).Item("Content"))
                FabITemCode.ContentId = Val(HelpDT.Rows(0).Item("ContentId"))
                FabITemCode.CntCns = Trim(HelpDT.Rows(0).Item("Counts"))
                FabITemCode.CountId = Val(HelpDT.Rows(0).Item("CountId"))
                FabITemCode.Color = Trim(HelpDT.Rows(0).Item("Color"))
                FabITemCode.Width = Trim(HelpDT.Rows(0).Item("Width"))
                FabITemCode.FabRate = Val(HelpDT.Rows(0).Item("Rate"))
                FabITemCode.FabWeaveId = Val(HelpDT.Rows(0).Item("WeavenId"))
                FabITemCode.FabWeaveType = Trim(HelpDT.Rows(0).Item("WeavenType"))
                FabITemCode.Stock = Val(HelpDT.Rows(0).Item("Stock"))
                FabITemCode.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                FabITemCode.FabRef = Trim(HelpDT.Rows(0).Item("Reference"))
                FabITemCode.WidthUnit = Trim(HelpDT.Rows(0).Item("WidthUnit"))
                FabITemCode.StockQty = Val(HelpDT.Rows(0).Item("StockQty"))
                FabITemCode.StockQtyA = Val(HelpDT.Rows(0).Item("STockQtyA"))
                FabITemCode.StockQtyB = Val(HelpDT.Rows(0).Item("StockQtyB"))

                ' Rate reads the same Rate column as FabRate, so both fields always hold the same
                ' value.
                FabITemCode.Rate = Val(HelpDT.Rows(0).Item("Rate"))
            End If

        Catch ex As Exception

            ' Any exception while copying is shown in a message box, such as a column absent from
            ' the query or a value that Trim cannot convert. Ret and the fields copied before the
            ' failure stay set.
            MsgBox(ex.ToString)

        End Try
    End Function

    ''' <summary>
    ''' Looks up fabric with stock on hand using one of three queries picked by the trimmed StrType.
    ''' "R" joins FabricMst with QrybookedOrders and tblFabspec and returns SPNo as POSLNO. "S"
    ''' joins FabricMst with sample fabric detail, and "Y" reads FabricMst alone; both give POSLNO
    ''' 0. Any other StrType exits at once with Ret unset and no dialog shown.
    ''' </summary>
    Public Function RegIssITemCode(Optional ByVal strDefText As String = "", Optional ByVal StrType As String = "", Optional ByVal strCond As String = "") As FabItemType
        ReDim StrColName(20)
        ReDim StrColCap(20)
        ReDim StrColWidth(20)

        ' These names are the aliases given in the SELECT, such as FabType, CntCns and FabRef, not
        ' the FabricMst column names. The copy below reads the same aliases.
        StrColName(0) = "ItemCode"
        StrColName(1) = "FabID"
        StrColName(2) = "FabType"
        StrColName(3) = "FabTypeID"
        StrColName(4) = "Content"
        StrColName(5) = "ContentID"
        StrColName(6) = "FabWeaveID"
        StrColName(7) = "FabWeaveType"
        StrColName(8) = "Color"
        StrColName(9) = "CntCns"
        StrColName(10) = "CountId"
        StrColName(11) = "Width"
        StrColName(12) = "Stock"
        StrColName(13) = "FabRef"
        StrColName(14) = "POSLNO"
        StrColName(15) = "StockQty"
        StrColName(16) = "StockQtyA"
        StrColName(17) = "StockQtyB"


        StrColCap(0) = "Item Code"
        StrColCap(1) = "FabID"
        StrColCap(2) = "FabType"
        StrColCap(3) = "FabTypeId"
        StrColCap(4) = "Content"
        StrColCap(5) = "ContentID"
        StrColCap(6) = "WeaveID"
        StrColCap(7) = "WeaveType"
        StrColCap(8) = "Color/Pattern"
        StrColCap(9) = "Counts"
        StrColCap(10) = "CountId"
        StrColCap(11) = "Width"
        StrColCap(12) = "Stock"
        StrColCap(13) = "Reference"
        StrColCap(14) = "POSLNO"
        StrColCap(15) = "StockQty"
        StrColCap(16) = "StockQtyA"
        StrColCap(17) = "StockQtyB"

        StrColWidth(0) = 40
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 50
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        StrColWidth(11) = 40
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0

        ' The positive-stock filter is added before a branch is chosen, so every query keeps only
        ' fabrics whose six stock fields sum above zero. A fabric with OpStock 4 and StockQtyB -4
        ' and the rest 0 sums to 0 and is excluded. The filter names alias F, which every branch
        ' defines.
        strCond = strCond & " And F.StockQty+F.OpStock +F.OpstockA+F.StockQtyA+F.OpstockB+F.StockQtyB> 0 "

        If Trim(StrType) = "R" Then
            ' Distinct drops repeats when one fabric matches several order rows with the same
            ' spec. Rows with different SPNo values remain separate entries.
            HelpQry = " Select Distinct F.ItemCode,F.FabId,F.ItemType as FabType,F.TypeID as FabTypeID,F.Content,F.ContentID, " & _
                      " F.WeavenID as FabWeaveID,F.WeavenType as FabWeaveType,F.Color,F.Counts as CntCns,f.CountID, " & _
                      " F.Width,F.OpStock+F.StockQty+F.OpStockA+F.OpStockB+F.StockQtyA+F.StockQtyB as Stock,F.Reference as FabRef,S.SPNo as POSLNO, " & _
                      " F.OpStock+F.StockQty as StockQty,F.OpStockA+F.StockQtyA as StockQtyA,F.OpStockB+F.StockQtyB as StockQtyB " & _
                      " from FabricMst F,QrybookedOrders O,tblFabspec S " & _
                      " Where O.ORderID = s.OrderID And F.FabID = S.FabID " & strCond
        ElseIf Trim(StrType) = "S" Then
            HelpQry = " Select Distinct F.ItemCode,F.FabId,F.ItemType as FabType,F.TypeID as FabTypeID,F.Content,F.ContentID, " & _
                      " F.WeavenID as FabWeaveID,F.WeavenType as FabWeaveType,F.Color,F.Counts as CntCns,f.CountID,  " & _
                      " F.Width,F.OpStock+F.StockQty+F.OpStockA+F.OpStockB+F.StockqtyA+F.StockQtyB as Stock,F.Reference as FabRef,0 as POSLNO, " & _
                      " F.OpStock+F.StockQty as StockQty,F.OpStockA+F.StockQtyA as StockQtyA,F.OpStockB+F.StockQtyB as StockQtyB " & _
                      " from FabricMst F,tblSampleFabricDtl S " & _
                      " Where F.FabID = S.FabID " & strCond
        ElseIf Trim(StrType) = "Y" Then
            HelpQry = " Select Distinct F.ItemCode,F.FabId,F.ItemType as FabType,F.TypeID as FabTypeID,F.Content,F.ContentID, " & _
                        " F.WeavenID as FabWeaveID,F.WeavenType as FabWeaveType,F.Color,F.Counts as CntCns,f.CountID,  " & _
                        " F.Width,F.OpStock+F.StockQty+F.OpStockA+F.OpstockB+F.StockQtyA+F.StockQtyB as Stock,F.Reference as FabRef,0 as POSLNO, " & _
                        " F.OpStock+F.StockQty as StockQty,F.OpStockA+F.StockQtyA as StockQtyA,F.OpStockB+F.StockQtyB as StockQtyB " & _
                        " from FabricMst F " & _
                        " Where 1=1 " & strCond
        Else
            Exit Function
        End If

        Dim Help1 As New frmHelp

        ' SearchBy is fixed at 0 here, whereas FabITemCode passes its parameter through.
        If Help1.PopulateControls(0, "Fabric Master", 1, Trim(strDefText), True) = True Then
            Help1.ShowDialog()
        End If

        Try
            If Not HelpDT.Rows.Count = 0 Then
                RegIssITemCode.Ret = True
                RegIssITemCode.ItemCode = Trim(HelpDT.Rows(0).Item("ItemCode"))
                RegIssITemCode.FabId = Val(HelpDT.Rows(0).Item("FabId"))
                RegIssITemCode.FabType = Trim(HelpDT.Rows(0).Item("FabType"))
                RegIssITemCode.FabTypeID = Val(HelpDT.Rows(0).Item("FabTypeId"))
                RegIssITemCode.Content = Trim(HelpDT.Rows(0).Item("Content"))
                RegIssITemCode.ContentId = Val(HelpDT.Rows(0).Item("ContentId"))
                RegIssITemCode.CntCns = Trim(HelpDT.Rows(0).Item("CntCns"))
                RegIssITemCode.CountId = Val(HelpDT.Rows(0).Item("CountId"))
                RegIssITemCode.Color = Trim(HelpDT.Rows(0).Item("Color"))
                RegIssITemCode.Width = Trim(HelpDT.Rows(0).Item("Width"))
                RegIssITemCode.FabWeaveId = Val(HelpDT.Rows(0).Item("FabWeaveID"))
                RegIssITemCode.FabWeaveType = Trim(HelpDT.Rows(0).Item("FabWeaveType"))
                RegIssITemCode.Stock = Val(HelpDT.Rows(0).Item("Stock"))
                RegIssITemCode.StockQty = Val(HelpDT.Rows(0).Item("StockQty"))
                RegIssITemCode.StockQtyA = Val(HelpDT.Rows(0).Item("StockQtyA"))
                RegIssITemCode.StockQtyB = Val(HelpDT.Rows(0).Item("StockQtyB"))
                RegIssITemCode.FabRef = Trim(HelpDT.Rows(0).Item("FabRef"))
                ' POSLNO is SPNo for "R" and the literal 0 for "S" and "Y".
                RegIssITemCode.POSLNO = Val(HelpDT.Rows(0).Item("POSLNO"))
            End If

        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try
    End Function

    ''' <summary>
    ''' Shows distinct fabrics for report filtering; strCond supplies everything after FROM,
    ''' including the table or join and any WHERE clause. Only FabId, Counts, Color, Width and
    ''' Reference are copied back. ItemCode is shown in the list but not returned.
    ''' </summary>
    Public Function FabHelpForrpt(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "") As FabItemType

        ' Only indexes 0 to 5 are filled. Fabid gets width 0 so it is fetched for the result
        ' without taking display space.
        ReDim StrColName(6)
        ReDim StrColCap(6)
        ReDim StrColWidth(6)

        StrColName(0) = "Color"
        StrColName(1) = "Counts"
        StrColName(2) = "Width"
        StrColName(3) = "Reference"
        StrColName(4) = "ItemCode"
        StrColName(5) = "Fabid"

        StrColCap(0) = "Color/Pattern"
        StrColCap(1) = "Counts"
        StrColCap(2) = "Width"
        StrColCap(3) = "FabRef"
        StrColCap(4) = "ItemCode"
        StrColCap(5) = "Fabid"

        StrColWidth(0) = 150
        StrColWidth(1) = 200
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 0

        HelpQry = " Select Distinct Color,Counts,Width,Reference,Itemcode,Fabid From " & strCond
        Dim Help1 As New frmHelp
        If Help1.PopulateControls(0, "Used Fabric List", 1, Trim(strDefText), True) = True Then
            Help1.ShowDialog()
        End If

        Try
            If Not HelpDT.Rows.Count = 0 Then
                FabHelpForrpt.Ret = True
                ' "FabId" here and "Fabid" in the SELECT differ only in case, which DataRow lookup
                ' by column name accepts.
                FabHelpForrpt.FabId = Val(HelpDT.Rows(0).Item("FabId"))
                FabHelpForrpt.CntCns = Trim(HelpDT.Rows(0).Item("Counts"))
                FabHelpForrpt.Color = Trim(HelpDT.Rows(0).Item("Color"))
                FabHelpForrpt.Width = Trim(HelpDT.Rows(0).Item("Width"))
                FabHelpForrpt.FabRef = Trim(HelpDT.Rows(0).Item("Reference"))

            End If
        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try
    End Function

    ''' <summary>
    ''' Mirrors FabHelpForrpt for trims: strCond supplies the source after FROM, and the chosen row
    ''' fills TrimID, TrimType, TrimColor, TrimSize and TrimStyle. ItemDesc is listed in the dialog
    ''' but not returned.
    ''' </summary>
    Public Function TrimHelpForrpt(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "") As TrimCodeType

        ReDim StrColName(5)
        ReDim StrColCap(5)
        ReDim StrColWidth(5)

        StrColName(0) = "TrimType"
        StrColName(1) = "ItemDesc"
        StrColName(2) = "ItColor"
        StrColName(3) = "ItSize"
        StrColName(4) = "ItStyle"
        StrColName(5) = "TrimId"

        StrColCap(0) = "TrimType"
        StrColCap(1) = "ItemDesc"
        StrColCap(2) = "ItColor"
        StrColCap(3) = "ItSize"
        StrColCap(4) = "ItStyle"
        StrColCap(5) = "TrimId"

        StrColWidth(0) = 150
        StrColWidth(1) = 150
        StrColWidth(2) = 80
        StrColWidth(3) = 60
        StrColWidth(4) = 60
        StrColWidth(5) = 0

        ' The selected column names must match StrColName and the names read back below. Otherwise
        ' the copy raises an exception, which the Catch reports.
        HelpQry = " Select Distinct TrimType,ItemDesc,ItColor,ItSize,ItStyle,Trimid From " & strCond
        Dim Help1 As New frmHelp
        If Help1.PopulateControls(0, "Used Trims List", 1, Trim(strDefText), True) = True Then
            Help1.ShowDialog()
        End If

        Try
            If Not HelpDT.Rows.Count = 0 Then
                TrimHelpForrpt.Ret = True
                TrimHelpForrpt.TrimID = Val(HelpDT.Rows(0).Item("TrimId"))
                TrimHelpForrpt.TrimType = Trim(HelpDT.Rows(0).Item("TrimType"))
                TrimHelpForrpt.TrimColor = Trim(HelpDT.Rows(0).Item("ItColor"))
                TrimHelpForrpt.TrimSize = Trim(HelpDT.Rows(0).Item("ItSize"))
                TrimHelpForrpt.TrimStyle = Trim(HelpDT.Rows(0).Item("ItStyle"))
            End If
        Catch ex As Exception
            ' As in the other lookups, a failed copy is only reported. Fields copied before the
            ' failure, and Ret, remain set.
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
