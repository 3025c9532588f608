Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Opens a single-pick help list of open IPOs and returns the picked one. It fills the shared
    ''' column arrays and HelpQry, shows frmHelp, and then reads the first row of HelpDT into the
    ''' result. Type chooses between fabric spec rows and trim spec rows. StrCond is added straight
    ''' after the fixed join conditions, so it must be empty or begin with "And".
    ''' </summary>
    Public Function DistIPO(Optional ByVal strDefText As String = "", Optional ByVal strIPONO As String = "", Optional ByVal StrCond As String = "", Optional ByVal strKar As String = "", Optional ByVal Type As Integer = 0, Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO
        ReDim StrColName(5)
        ReDim StrColCap(5)
        ReDim StrColWidth(5)
        StrColName(0) = "H.Ipono"
        StrColName(1) = "Buyer"
        StrColName(2) = "BuyId"
        StrColName(3) = "Company"
        StrColName(4) = "CompId"
        StrColName(5) = "IPODt"
        StrColCap(0) = "IPO No"
        StrColCap(1) = "Buyer"
        StrColCap(2) = "BuyerID"
        StrColCap(3) = "Company"
        StrColCap(4) = "CompanyID"
        StrColCap(5) = "IPODt"
        StrColWidth(0) = 50
        ' A width of 0 is used for the Buyer column when the caller's condition already filters on
        ' buyer. For example, " and Q.BuyerID=5" contains "buyerid", so the column gets zero
        ' width. The Company column below follows the same rule on "companyid".
        If InStr(LCase(StrCond), "buyerid", CompareMethod.Text) > 0 Then
            StrColWidth(1) = 0
        Else
            StrColWidth(1) = 150
        End If
        StrColWidth(2) = 0
        If InStr(LCase(StrCond), "companyid", CompareMethod.Text) > 0 Then
            StrColWidth(3) = 0
        Else
            StrColWidth(3) = 150
        End If
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        ' strIPONO is a comma-separated list placed inside NOT IN on S.SPNO. For example, "12,15"
        ' adds " And S.SPNO Not in (12,15)".
        If Not Trim(strIPONO) = "" Then
            StrCond = StrCond & " And S.SPNO Not in (" & Trim(strIPONO) & ")"
        End If

        ' With the buyer-log flag set, rows are limited to the buyer id list held in gblUserDet.
        ' strBuyerIds is appended after "in" as it stands, so it must already carry its own
        ' parentheses. If blnBuyerlog is also set, rows are further limited to orders whose header
        ' UserId matches the current user.
        If blnChkBuyerLog = True Then
            StrCond = StrCond & " And B.BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog = True Then
                StrCond = StrCond & " And H.UserId =" & Val(gblUserDet.intUserId)
            End If
        End If


        ' Type 0 joins tblFabSpec. Any other value joins tblTrimSpec through tblTrimMst. Both
        ' queries return the same six columns, so the reading code below works for either.
        If Type = 0 Then
            HelpQry = " Select Distinct H.IPONO as IPONO,Buyer,B.BuyerID as BuyId, Company,C.CompanyID as CompId,Convert(varchar(10),H.IPODT,103) as IPODT " & _
    " From tblOrderDtl Q,tblBuyerMst B,tblCompanyMst C,tblOrderHdr H, " & _
    " tblFabSpec S Where  Q.Closed='N' and Q.Cancelled='N' and Q.OrderID=S.ORderID And B.BuyerId=Q.BuyerID And Q.CompanyID=C.CompanyID And H.IPONO=Q.IPONO " & StrCond & " Order by H.IPONO desc "

        Else
            HelpQry = " Select Distinct H.IPONO as IPONO,Buyer,B.BuyerID as BuyId,Company,C.CompanyID as CompId,Convert(varchar(10),H.IPODT,103) as IPODT  " & _
     " From tblOrderDtl Q,tblBuyerMst B,tblCompanyMst C,tblOrderHdr H,tblTrimMst as M, " & _
     " tblTrimSpec S Where S.TrimId=M.TrimId and Q.Closed='N' and Q.Cancelled='N' and Q.OrderID=S.ORderID And B.BuyerId=Q.BuyerID And Q.CompanyID=C.CompanyID And H.IPONO=Q.IPONO " & StrCond & " Order by H.IPONO desc "
        End If
        Dim frmH As New frmHelp
        ' The log label is shown whenever the buyer restriction is on. Its text is only changed
        ' when the user restriction is added as well.
        If blnChkBuyerLog = True Then
            frmH.lblLog.Visible = True
            If gblUserDet.blnBuyerlog = True Then
                frmH.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            frmH.lblLog.Visible = False
        End If

        ' The dialog only opens when PopulateControls returns True. HelpDT is read in either case.
        If frmH.PopulateControls(0, "IPONO Help", 1, Trim(strDefText), True) Then frmH.ShowDialog()
        Try
            ' Ret and the other fields are only set when HelpDT has at least one row. Only the
            ' first row is used. Val turns a non-numeric cell into 0.
            If HelpDT.Rows.Count <> 0 Then
                DistIPO.Ret = True
                DistIPO.Ipono = Val(HelpDT.Rows(0).Item(0))
                DistIPO.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                DistIPO.BuyerID = Val(HelpDT.Rows(0).Item("BuyID"))
                DistIPO.Company = Trim(HelpDT.Rows(0).Item("Company"))
                DistIPO.CompanyID = Val(HelpDT.Rows(0).Item("CompID"))
                DistIPO.IPODt = Trim(HelpDT.Rows(0).Item("IPODT"))
            End If
        Catch e As Exception
            MsgBox(e.ToString, MsgBoxStyle.Information, "Costing Help")
        End Try
    End Function
    ''' <summary>
    ''' Opens frmHelp over commercial cost headers joined to their garment, newest cost number
    ''' first. It returns the first row of HelpDT.
    ''' </summary>
    Public Function CommercialCost(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "") As Costtype


        ReDim StrColName(6)
        ReDim StrColCap(6)
        ReDim StrColWidth(6)
        StrColName(0) = "CommNo"
        StrColName(1) = "CommDt"
        StrColName(2) = "OrderNo"
        StrColName(3) = "Style"
        StrColName(4) = "ArtNo"
        StrColName(5) = "Fob"
        StrColName(6) = "Garment"
        StrColCap(0) = "Cost No"
        StrColCap(1) = "Cost Date"
        StrColCap(2) = "Order No"
        StrColCap(3) = "Style"
        StrColCap(4) = "Article No"
        StrColCap(5) = "Fob Rate"
        StrColCap(6) = "Garment"

        StrColWidth(0) = 50
        StrColWidth(1) = 80
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        HelpQry = " Select CommNo,Convert(Varchar(10),CommDt,103) as CommDt, " & _
        " OrderNo, Style, ArtNo,  " & _
        " FOB, G.Garment " & _
        " From tblCommCostHdr C, tblGarmentMst G Where C.GarmentId = G.GarmentId "
        ' StrCond comes right after "C.GarmentId = G.GarmentId", so it must begin with "and". For
        ' example, " and Style='X1'" keeps the query valid.
        HelpQry = HelpQry & StrCond & " Order by CommNo Desc "
        Dim frmH As New frmHelp
        If frmH.PopulateControls(0, "Costing Help", 1, Trim(strDefText), True) Then frmH.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                CommercialCost.Ret = True
                CommercialCost.CostNo = Val((HelpDT.Rows(0).Item("CommNo")))
                CommercialCost.CostDt = Trim(HelpDT.Rows(0).Item("CommDt"))
                CommercialCost.Style = Trim(HelpDT.Rows(0).Item("Style"))
                CommercialCost.Garment = Trim(HelpDT.Rows(0).Item("Garment"))
                ' Fob is assigned from the cell with no Val or Trim, unlike the other fields.
                CommercialCost.Fob = HelpDT.Rows(0).Item("Fob")
            End If
        Catch e As Exception
            MsgBox(e.ToString, MsgBoxStyle.Information, "Costing Help")
        End Try
    End Function

    Public Function IPOandStyle(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "") As IPOandStyleHelp
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        StrColName(0) = "IPONo"
        StrColName(1) = "Style"
        StrColCap(0) = "IPO No"
        StrColCap(1) = "Style"
        StrColWidth(0) = 80
        StrColWidth(1) = 180
        HelpQry = " Select DIstinct IPONo,Style from  IPOstyleView where 1=1 and "


        ' The fixed text already ends in "1=1 and", so StrCond must be a bare predicate with no
        ' leading "and", such as "Style like 'A%'".
        HelpQry = HelpQry & StrCond & " Order by IPONO Desc "
        Dim frmH As New frmHelpmulti
        If frmH.PopulateControls(0, "IPONo & Style Help", 1, Trim(strDefText)) Then frmH.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Both arrays are sized from the row count. With 3 rows, the indexes run from 0 to
                ' 2, and the loop walks that same range.
                ReDim IPOandStyle.IpoNo(HelpDT.Rows.Count - 1)
                ReDim IPOandStyle.Style(HelpDT.Rows.Count - 1)
                For I As Integer = 0 To UBound(IPOandStyle.IpoNo)
                    IPOandStyle.IpoNo(I) = HelpDT.Rows(I).Item("IPONO").ToString
                    IPOandStyle.Style(I) = HelpDT.Rows(I).Item("Style").ToString
                    ' Ret is set inside the loop, so it becomes True once any row is copied.
                    IPOandStyle.Ret = True
                Next I
            End If

        Catch e As Exception
            MsgBox(e.ToString, MsgBoxStyle.Information, "IPONo & Style Help")
        End Try
    End Function
    ''' <summary>
    ''' Lets the user pick one distinct instruction text from tblInsDtl. Inst is the text and ret is
    ''' the outcome flag.
    ''' </summary>
    Public Function InsHelp() As Instruction
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "Ins"
        StrColCap(0) = "Instruction"
        StrColWidth(0) = 200
        ' The len filter drops empty instructions, so a blank line is never offered.
        HelpQry = "Select Distinct Ins1 as ins from tblInsDtl Where len(ins1)<>0"
        Dim frmH As New frmHelp
        If frmH.PopulateControls(0, "Instruction Help", 1, "", True) Then frmH.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                InsHelp.Inst = HelpDT.Rows(0).Item("Ins")
                InsHelp.ret = True
            Else
                ' Unlike the other lookups here, ret is set explicitly to False when nothing was
                ' picked.
                InsHelp.ret = False
            End If
        Catch e As Exception
            MsgBox(e.ToString)
        End Try
    End Function

    ''' <summary>
    ''' HelpDT starts as an empty table, so the Rows.Count checks work even when no dialog has run
    ''' yet.
    ''' </summary>
    Public Sub New()
        HelpDT = New DataTable
    End Sub

    ''' <summary>
    ''' Builds a distinct single-column query on any table and field, opens frmHelpmulti, and
    ''' returns column 0 of every row in HelpDT as RetVal.
    ''' </summary>
    Public Function GeneralDistinctHelpMulti(ByVal StrFldName As String, ByVal StrFldCaption As String, ByVal StrTblName As String, Optional ByVal StrGCond As String = "", Optional ByVal StrGDefText As String = "") As GeneralDistinctHlpMulti
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = StrFldName
        StrColCap(0) = StrFldCaption
        StrColWidth(0) = 520
        ' Empty values are always filtered out. For example, with field Color and condition
        ' "Active='Y'", the query becomes "Select Distinct Color From tbl Where Active='Y' and
        ' Len(Color)>0 Order by Color". With no condition, the filter alone follows Where.
        If Len(StrGCond) > 0 Then
            StrGCond = StrGCond & " and Len(" & StrFldName & ")>0"
        Else
            StrGCond = StrGCond & " Len(" & StrFldName & ")>0"
        End If
        HelpQry = "Select Distinct " & StrFldName & " From " & StrTblName & " Where " & StrGCond & "  Order by " & StrFldName
        Dim frmH As New frmHelpmulti
        If frmH.PopulateControls(0, StrFldCaption & " Selection ", 1, StrGDefText) Then frmH.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' RetVal is sized to the row count, and Ret becomes True on the first copied row.
                ReDim GeneralDistinctHelpMulti.RetVal(HelpDT.Rows.Count - 1)
                For I As Integer = 0 To HelpDT.Rows.Count - 1
                    GeneralDistinctHelpMulti.RetVal(I) = HelpDT.Rows(I).Item(0).ToString
                    GeneralDistinctHelpMulti.Ret = True
                Next I
            End If

        Catch e As Exception
            MsgBox(e.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Single-pick version of the distinct lookup. It returns column 0 of the first row in HelpDT.
    ''' </summary>
    Public Function GeneralDistinctHelp(ByVal StrFldName As String, ByVal StrFldCaption As String, ByVal StrTblName As String, Optional ByVal StrGCond As String = "", Optional ByVal StrDText As String = "") As GeneralDistinctHlp
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = StrFldName
        StrColCap(0) = StrFldCaption
        StrColWidth(0) = 520
        ' "Where 1=1" lets every clause begin with "and". A condition that does not already start
        ' with "and" gets one added in front. For example, "Type='A'" on field Name becomes " and
        ' Type='A' and Len(Name)>0".
        If Len(Trim(StrGCond)) > 0 Then
            If Not Left(Trim(StrGCond), 3) = "and" Then StrGCond = " and " & StrGCond
        End If
        If Len(StrGCond) > 0 Then
            StrGCond = StrGCond & " and Len(" & StrFldName & ")>0"
        Else
            StrGCond = StrGCond & " and Len(" & StrFldName & ")>0"
        End If
        HelpQry = "Select Distinct " & StrFldName & " From " & StrTblName & " Where 1=1  " & StrGCond & "  Order by " & StrFldName
        Dim frmH As New frmHelp
        If frmH.PopulateControls(0, StrFldCaption & " Selection ", 1, Trim(StrDText), True) Then frmH.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                GeneralDistinctHelp.RetVal = HelpDT.Rows(0).Item(0).ToString
                GeneralDistinctHelp.Ret = True
            End If

        Catch e As Exception
            MsgBox(e.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Lets the caller supply the column names and captions. StrFld is the select list and must
    ''' return at least two columns, because the display text is read from column 0 and the id from
    ''' column 1.
    ''' </summary>
    Public Function GeneralDistinctHelpID(ByVal HlpName As String, ByVal StrFld As String, ByVal StrFldName() As String, ByVal StrFldCaption() As String, ByVal StrTblName As String, Optional ByVal StrGCond As String = "", Optional ByVal StrGDefText As String = "") As GeneralDistinctHlp
        ReDim StrColName(UBound(StrFldName))
        ReDim StrColCap(UBound(StrFldCaption))
        ReDim StrColWidth(2)
        ' These assignments replace the arrays just sized, so the field arrays become the caller's
        ' own arrays.
        StrColName = StrFldName
        StrColCap = StrFldCaption
        ' Column 0 is wide and column 1, the id, gets zero width.
        StrColWidth(0) = 520
        StrColWidth(1) = 00
        ' Without a condition, no Where clause is written at all. So StrGCond must be a full
        ' predicate with no leading "and".
        If Len(Trim(StrGCond)) > 0 Then
            HelpQry = "Select Distinct " & StrFld & " From " & StrTblName & " Where " & StrGCond & "  Order by " & StrFld
        Else
            HelpQry = "Select Distinct " & StrFld & " From " & StrTblName & "  Order by " & StrFld
        End If
        Dim frmH As New frmHelp
        If frmH.PopulateControls(0, HlpName & " Selection ", 1, Trim(StrGDefText), True) Then frmH.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                GeneralDistinctHelpID.RetVal = HelpDT.Rows(0).Item(0).ToString
                GeneralDistinctHelpID.RetValID = HelpDT.Rows(0).Item(1).ToString
                GeneralDistinctHelpID.Ret = True
            End If
        Catch e As Exception
            MsgBox(e.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Same as GeneralDistinctHelpID, except the query has no Distinct and no Order by. Duplicate
    ''' rows can appear, and rows come in whatever order the server returns them.
    ''' </summary>
    Public Function GeneralHelpID(ByVal HlpName As String, ByVal StrFld As String, ByVal StrFldName() As String, ByVal StrFldCaption() As String, ByVal StrTblName As String, Optional ByVal StrGCond As String = "", Optional ByVal StrGDefText As String = "") As GeneralDistinctHlp
        ReDim StrColName(UBound(StrFldName))
        ReDim StrColCap(UBound(StrFldCaption))
        ReDim StrColWidth(2)
        StrColName = StrFldName
        StrColCap = StrFldCaption
        StrColWidth(0) = 520
        StrColWidth(1) = 00
        If Len(Trim(StrGCond)) > 0 Then
            HelpQry = "Select  " & StrFld & " From " & StrTblName & " Where " & StrGCond

        Else
            HelpQry = "Select  " & StrFld & " From " & StrTblName
        End If
        Dim frmH As New frmHelp
        If frmH.PopulateControls(0, HlpName & " Selection ", 1, Trim(StrGDefText), True) Then frmH.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                GeneralHelpID.RetVal = HelpDT.Rows(0).Item(0).ToString
                GeneralHelpID.RetValID = HelpDT.Rows(0).Item(1).ToString
                GeneralHelpID.Ret = True
            End If
        Catch e As Exception
            MsgBox(e.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lists KPurchaseUnit rows by UnitName in frmHelp and returns the picked row. PopulateControls
    ''' gets 1 as its first argument here, where the IPO and costing lookups pass 0.
    ''' </summary>
    Public Function FabPurUnit(Optional ByVal StrDefText As String = "") As FabPurUnitType
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)
        Dim IdName As String
        StrColName(0) = "TypeID"
        StrColName(1) = "UnitName"
        StrColName(2) = "Type"
        StrColName(3) = "Shcode"

        StrColCap(0) = "TypeId"
        StrColCap(1) = "Unit Name"
        StrColCap(2) = "Type"
        StrColCap(3) = "ShCode"

        StrColWidth(0) = 0
        StrColWidth(1) = 450
        StrColWidth(2) = 0
        StrColWidth(3) = 50


        IdName = IdName & " Where 1=1 "
        HelpQry = " Select TypeID,UnitName,Type,ShCode From  KPurchaseUnit" & " " & " Order by UnitName"
        Dim frmH As New frmHelp
        If frmH.PopulateControls(1, "Goods Deliver Help", 1, Trim(StrDefText), True) Then frmH.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabPurUnit.Ret = True
                FabPurUnit.TypeId = Val(HelpDT.Rows(0).Item(0))
                ' The returned name joins UnitName and ShCode with a dash. For example, "Meter"
                ' and "M" give "Meter-M".
                FabPurUnit.UnitName = Trim(HelpDT.Rows(0).Item(1)) & "-" & Trim(HelpDT.Rows(0).Item(3))
                FabPurUnit.Type = Trim(HelpDT.Rows(0).Item(2))
            End If
        Catch e As Exception
            MsgBox(e.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Runs the same KPurchaseUnit query as FabPurUnit, with the "Supplier Name" caption and a
    ''' narrower name column.
    ''' </summary>
    Public Function FabSuppHelp(Optional ByVal StrDefText As String = "") As FabPurUnitType
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)
        Dim IdName As String
        StrColName(0) = "TypeID"
        StrColName(1) = "UnitName"
        StrColName(2) = "Type"
        StrColName(3) = "Shcode"

        StrColCap(0) = "TypeId"
        StrColCap(1) = "Supplier Name"
        StrColCap(2) = "Type"
        StrColCap(3) = "ShCode"

        StrColWidth(0) = 0
        StrColWidth(1) = 425
        StrColWidth(2) = 0
        StrColWidth(3) = 50


        IdName = IdName & " Where 1=1 "
        HelpQry = " Select TypeID,UnitName,Type,ShCode From  KPurchaseUnit" & " " & " Order by UnitName"
        Dim frmH As New frmHelp
        If frmH.PopulateControls(1, "Supplier Help", 1, Trim(StrDefText), True) Then frmH.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabSuppHelp.Ret = True
                FabSuppHelp.TypeId = Val(HelpDT.Rows(0).Item(0))
                ' Here UnitName is returned alone, without the ShCode suffix.
                FabSuppHelp.UnitName = Trim(HelpDT.Rows(0).Item(1))
                FabSuppHelp.Type = Trim(HelpDT.Rows(0).Item(2))
            End If
        Catch e As Exception
            MsgBox(e.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Opens frmHelp over global budget headers, oldest BudgetId first, and returns the first
    ''' picked row.
    ''' </summary>
    Public Function GlobalBudgetHelp(ByVal Param As String, Optional ByVal strDefText As String = "", Optional ByVal DefaultIndex As Integer = 1) As BudgetType1
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)
        StrColName(0) = "BudgetId"
        StrColName(1) = "BudgetDate"
        StrColName(2) = "Year"

        StrColCap(0) = "Budget Id"
        StrColCap(1) = "Budget Date"
        StrColCap(2) = "Year"

        StrColWidth(0) = 100
        StrColWidth(1) = 300
        StrColWidth(2) = 100

        ' Both Param and strDefText are appended to the Where clause, so each must be empty or
        ' begin with "and". For example, Param " and Year=2" restricts the list to that year.
        HelpQry = " select BudgetId, Convert(varchar(20),BudgetDate,103) as BudgetDate, Year from tblGblBudgetHdr where 1=1 " & Param
        HelpQry = HelpQry & Trim(strDefText)
        HelpQry = HelpQry & " Order by BudgetId Asc"

        Dim frmH As New frmHelp
        ' DefaultIndex is passed as the first PopulateControls argument. The default search text
        ' is always empty here, since strDefText has already been used as a filter.
        If frmH.PopulateControls(DefaultIndex, "Global Budget Help", 1, "", True) Then frmH.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                GlobalBudgetHelp.Ret = True
                ' The three fields are assigned straight from the cells, with no Val or Trim.
                GlobalBudgetHelp.BudgetId = HelpDT.Rows(0).Item("BudgetId")
                GlobalBudgetHelp.BudgetDate = HelpDT.Rows(0).Item("BudgetDate")
                GlobalBudgetHelp.Year = HelpDT.Rows(0).Item("Year")
            End If

        Catch e As Exception
            MsgBox(e.ToString)
        End Try
    End Function

End Class
