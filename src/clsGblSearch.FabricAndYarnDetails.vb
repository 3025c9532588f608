' Builds and runs pick-lists for fabrics, yarns, buyer-order comments, regular trim issues,
' costing amendments and post costings, and returns the first row the dialog leaves as a typed
' result. Every function follows the same sequence: it resizes and fills the shared StrColName,
' StrColCap and StrColWidth arrays, composes the SQL text into HelpQry, then creates a frmHelp,
' calls PopulateControls and shows the form modally only when that call returns True. After the
' dialog it reads row 0 of HelpDT, sets Ret to True and copies the columns into its structure;
' when HelpDT is empty the structure comes back with its default values. The arrays and HelpQry
' are not passed as arguments, so they must be filled before PopulateControls runs, and each call
' overwrites whatever the previous lookup left in them.
Option Strict Off
Option Explicit On

Partial Public Class clsGblSearch

    ''' <summary>
    ''' Lets the user pick a fabric from FabricMst and returns its fields. strCond is appended as-is
    ''' after "where 1=1", so a filter must carry its own connector; for example, " and TypeId=5"
    ''' gives "...where 1=1 and TypeId=5 Order by FabName".
    ''' </summary>
    Function FabricDetailsHelp(ByVal strCond As String) As FabricDetailsType
        Dim A As FabricDetailsType
        Dim I As Integer

        ' ReDim (19) gives indices 0 to 19, which is one slot for each of the 20 selected columns.
        ' ReDim without Preserve also discards the previous lookup's entries.
        ReDim StrColName(19), StrColCap(19), StrColWidth(19)


        ' Names and captions are kept index-aligned with the SELECT list below.
        StrColName(0) = "FabId" : StrColName(1) = "FabName" : StrColName(2) = "ItemType" : StrColName(3) = "TypeId" : StrColName(4) = "ContentId" : StrColName(5) = "Content" : StrColName(6) = "Counts" : StrColName(7) = "WeavenType" : StrColName(8) = "WeavenID" : StrColName(9) = "Color" : StrColName(10) = "Rate" : StrColName(11) = "OpStock" : StrColName(12) = "StockQty" : StrColName(13) = "Active" : StrColName(14) = "Unit" : StrColName(15) = "SecUnit" : StrColName(16) = "ItemCode" : StrColName(17) = "UserCode" : StrColName(18) = "WidthUnit" : StrColName(19) = "GSM"
        StrColCap(0) = "FabId" : StrColCap(1) = "FabName" : StrColCap(2) = "ItemType" : StrColCap(3) = "TypeId" : StrColCap(4) = "ContentId" : StrColCap(5) = "Content" : StrColCap(6) = "Counts" : StrColCap(7) = "Weaven Type" : StrColCap(8) = "WeavenId" : StrColCap(9) = "Color" : StrColCap(10) = "Rate" : StrColCap(11) = "OpStock" : StrColCap(12) = "StockQty" : StrColCap(13) = "Active" : StrColCap(14) = "Unit" : StrColCap(15) = "SecUnit" : StrColCap(16) = "ItemCode" : StrColCap(17) = "UserCode" : StrColCap(18) = "WidthUnit" : StrColCap(19) = "GSM"
        ' Only the first two widths are set here; the rest keep the default value that ReDim gives
        ' them.
        StrColWidth(0) = 0 : StrColWidth(1) = 380


        ' "where 1=1" is always true, so the optional filter can be appended without checking
        ' whether a WHERE clause already exists.
        HelpQry = " Select FabId,Fabname,ItemType,TypeId,ContentId,Content,Counts, " & _
                    "WeavenType,WeavenId,Color,Rate,OpStock,StockQTy,Active,Unit,secUnit, " & _
                    "ItemCode,UserCode,WidthUnit,GSM from FabricMst where 1=1"

        ' An empty strCond leaves only the always-true condition, so every FabricMst row is
        ' listed.
        If strCond <> "" Then
            HelpQry = HelpQry & strCond
        End If
        HelpQry = HelpQry & " Order by FabName"

        Dim frmH As New frmHelp
        ' The dialog is shown only when PopulateControls returns True; otherwise execution goes
        ' straight on to reading HelpDT.
        If frmH.PopulateControls(1, "Fabric Details Help", 1, "", True) Then
            frmH.ShowDialog()
        End If
        Try
            ' Only row 0 is read, and an empty HelpDT leaves Ret at its default False. DataTable
            ' column lookups by name ignore case, so "Fabid" and "USerCode" match FabId and
            ' UserCode.
            If HelpDT.Rows.Count <> 0 Then
                A.Ret = True
                A.FabId = HelpDT.Rows(0)("Fabid")
                A.Fabname = HelpDT.Rows(0)("FabName")
                A.ItemType = HelpDT.Rows(0)("ItemType")
                A.TypeId = HelpDT.Rows(0)("TypeId")
                A.ContentId = HelpDT.Rows(0)("ContentId")
                A.Content = HelpDT.Rows(0)("Content")
                A.Counts = HelpDT.Rows(0)("Counts")
                A.WeavenType = HelpDT.Rows(0)("WeavenType")
                A.WeavenId = HelpDT.Rows(0)("WeavenId")
                A.Color = HelpDT.Rows(0)("Color")
                A.Rate = HelpDT.Rows(0)("Rate")
                ' Val turns the stock figures into Double by reading a leading number, and gives 0
                ' when there is none.
                A.OpStock = Val(HelpDT.Rows(0)("OpStock"))
                A.StockQTy = Val(HelpDT.Rows(0)("StockQty"))
                A.Active = HelpDT.Rows(0)("Active")
                A.Unit = HelpDT.Rows(0)("Unit")
                A.secUnit = HelpDT.Rows(0)("SecUnit")
                A.ItemCode = HelpDT.Rows(0)("ItemCode")
                A.UserCode = HelpDT.Rows(0)("USerCode")
                A.WidthUnit = HelpDT.Rows(0)("WidthUnit")
                ' The GSM column is stored in the Width field of the result.
                A.Width = HelpDT.Rows(0)("GSM")
            End If
        Catch ex As Exception
            ' Ret is reset to False, but fields copied before the failing column keep their
            ' values. A null column assigned to a typed field raises an InvalidCastException and
            ' lands here.
            A.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return A
    End Function
    ''' <summary>
    ''' Follows the same flow as FabricDetailsHelp but reads YarnMst, with 16 columns (indices 0 to
    ''' 15) and no weave, width or GSM fields.
    ''' </summary>
    Function YarnDetailsHelp(ByVal strCond As String) As YarnDetailsType
        Dim I As Integer
        Dim A As New YarnDetailsType
        ReDim StrColName(15), StrColCap(15), StrColWidth(15)

        StrColName(0) = "YarnId" : StrColName(1) = "YarnName" : StrColName(2) = "ItemType" : StrColName(3) = "TypeId" : StrColName(4) = "ContentId" : StrColName(5) = "Content" : StrColName(6) = "Counts" : StrColName(7) = "Color" : StrColName(8) = "Rate" : StrColName(9) = "OpStock" : StrColName(10) = "StockQty" : StrColName(11) = "Active" : StrColName(12) = "Unit" : StrColName(13) = "SecUnit" : StrColName(14) = "ItemCode" : StrColName(15) = "UserCode"
        StrColCap(0) = "YarnId" : StrColCap(1) = "YarnName" : StrColCap(2) = "ItemType" : StrColCap(3) = "TypeId" : StrColCap(4) = "ContentId" : StrColCap(5) = "Content" : StrColCap(6) = "Counts" : StrColCap(7) = "Color" : StrColCap(8) = "Rate" : StrColCap(9) = "OpStock" : StrColCap(10) = "StockQty" : StrColCap(11) = "Active" : StrColCap(12) = "Unit" : StrColCap(13) = "SecUnit" : StrColCap(14) = "ItemCode" : StrColCap(15) = "UserCode"
        StrColWidth(0) = 0 : StrColWidth(1) = 380

        HelpQry = " Select YarnId,Yarnname,ItemType,TypeId,ContentId,Content,Counts, " & _
                    " Color,Rate,OpStock,StockQTy,Active,Unit,secUnit, " & _
                    "ItemCode,UserCode from YarnMst where 1=1"

        If strCond <> "" Then
            HelpQry = HelpQry & strCond
        End If
        HelpQry = HelpQry & " Order by YarnName"

        Dim frmH As New frmHelp
        If frmH.PopulateControls(1, "Yarn Details Help", 1, "", True) Then
            frmH.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                A.Ret = True
                A.YarnId = HelpDT.Rows(0)("Yarnid")
                A.Yarnname = HelpDT.Rows(0)("YarnNAme")
                A.ItemType = HelpDT.Rows(0)("ItemType")
                A.TypeId = HelpDT.Rows(0)("TypeId")
                A.ContentId = HelpDT.Rows(0)("ContentId")
                A.Content = HelpDT.Rows(0)("Content")
                A.Counts = HelpDT.Rows(0)("Counts")
                A.Color = HelpDT.Rows(0)("Color")
                A.Rate = HelpDT.Rows(0)("Rate")
                ' StockQty and Active are selected but not copied into the result. OpStock is
                ' assigned without Val, so it depends on late-bound conversion of the column
                ' value.
                A.OpStock = HelpDT.Rows(0)("OpStock")
                A.Unit = HelpDT.Rows(0)("Unit")
                A.secUnit = HelpDT.Rows(0)("SecUnit")
                A.ItemCode = HelpDT.Rows(0)("ItemCode")
                A.UserCode = HelpDT.Rows(0)("USerCode")
            End If
        Catch ex As Exception
            A.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return A
    End Function
    ''' <summary>
    ''' Lists every buyer-order comment header and takes no filter. StrDefText is trimmed and passed
    ''' to PopulateControls.
    ''' </summary>
    Function BuyerCmnt(Optional ByVal StrDefText As String = "") As BuyerCmntType
        Dim I As Integer
        Dim A As BuyerCmntType

        ReDim StrColName(6), StrColCap(6), StrColWidth(6)
        StrColName(0) = "CommentNo" : StrColName(1) = "CommentDt" : StrColName(2) = "Refer" : StrColName(3) = "OrderNo" : StrColName(4) = "Style" : StrColName(5) = "ArtNo" : StrColName(6) = "Type"
        StrColCap(0) = "Comment No" : StrColCap(1) = "Comment Date" : StrColCap(2) = "Reference" : StrColCap(3) = "Order No" : StrColCap(4) = "Style" : StrColCap(5) = "Art No" : StrColCap(6) = "Type"

        StrColWidth(0) = 50 : StrColWidth(1) = 80 : StrColWidth(2) = 140 : StrColWidth(3) = 100 : StrColWidth(4) = 100 : StrColWidth(5) = 80 : StrColWidth(6) = 80
        ' Convert style 103 turns CommentDt into day/month/year text, so A.CommentDt receives a
        ' string. The CASE maps Type codes S, R and E to Sample, Regular and Enquiry, and any
        ' other code, including null, to General.
        HelpQry = " Select CommentNo,Convert(Varchar(10),CommentDt,103)as CommentDt,Refer,OrderNo,Style,ArtNo,(Case When Type='S' then 'Sample'  When Type='R' then 'Regular' When Type='E' then 'Enquiry' Else 'General' End)as Type" & _
                  " From tblCommentHdr Order by CommentNo"
        Dim frmH As New frmHelp
        If frmH.PopulateControls(0, "BuyerOrder Comments Help", 1, Trim(StrDefText), True) Then
            frmH.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                A.Ret = True
                A.CommentNo = HelpDT.Rows(0)("CommentNo")
                A.CommentDt = HelpDT.Rows(0)("CommentDt")
                A.Refer = HelpDT.Rows(0)("Refer")
                A.OrderNo = HelpDT.Rows(0)("OrderNo")
                A.Style = HelpDT.Rows(0)("Style")
                A.ArtNo = HelpDT.Rows(0)("ArtNo")
                A.Type = HelpDT.Rows(0)("Type")
            End If
        Catch ex As Exception
            A.Ret = False
            ' Only the exception message is shown here, unlike the fabric and yarn lookups, which
            ' show the full exception text.
            MsgBox(ex.Message)
        End Try
        Return A
    End Function
    ''' <summary>
    ''' Finds regular trim issues (H.Type = 'R') joined to their work order, unit account and order.
    ''' StrCond is placed between the fixed WHERE conditions and ORDER BY with no connector added,
    ''' so it must be empty or start with " And".
    ''' </summary>
    Function TrimRegIssueHelp(ByVal DefText As String, ByVal StrCond As String) As FabIssType
        Dim I As Integer
        Dim A As FabIssType

        ReDim StrColName(7), StrColCap(7), StrColWidth(7)
        ' The query returns this column as WoNo, without the W. prefix used here.
        StrColName(0) = "IssuesNo" : StrColName(1) = "IssueNo" : StrColName(2) = "IssueDt" : StrColName(3) = "AccName" : StrColName(4) = "UnitId" : StrColName(5) = "W.WoNo" : StrColName(6) = "PuPose"
        StrColCap(0) = "IssueNo" : StrColCap(1) = "IssueNo" : StrColCap(2) = "IssueDt" : StrColCap(3) = "Unit" : StrColCap(4) = "Unit Id" : StrColCap(5) = "Work Order No" : StrColCap(6) = "Remarks"
        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 100 : StrColWidth(3) = 100 : StrColWidth(4) = 0 : StrColWidth(5) = 50 : StrColWidth(6) = 100

        ' DISTINCT is needed because the join to tblTrimIssueDtl yields one row per detail line,
        ' while every selected column comes from the header side; an issue with three detail lines
        ' would otherwise appear three times. Results are listed newest issue number first.
        HelpQry = " Select Distinct H.IssuesNo,H.IssueNo, H.IssueDt, G.AccName, H.UnitId, W.WoNo, PuPose " & _
                            " From tblWoHdr W, tblTrimIssueHdr H, tblGenMst G, tblOrderDtl O,tblTrimIssueDtl FD " & _
                            " Where W.WoNo = H.WoNo And H.UnitId = G.AccId And Fd.IssueNo=H.IssueNo and  W.OrderId = O.OrderId And H.Type = 'R' " & _
                            StrCond & _
                            " Order By H.IssueNo Desc "
        Dim frmH As New frmHelp
        If frmH.PopulateControls(0, "Trim Issues Help", 1, Trim(DefText), True) Then
            frmH.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                A.Ret = True
                A.IssueSNo = Val(HelpDT.Rows(0)("IssuesNo")) : A.Issueno = Val(HelpDT.Rows(0)("IssueNo")) : A.IssueDt = Trim(CStr(HelpDT.Rows(0)("IssueDt"))) : A.unitId = Val(HelpDT.Rows(0)("UnitId"))
                ' Item(5) is the sixth selected column, W.WoNo. Val converts the numeric fields,
                ' so non-numeric text becomes 0 instead of throwing.
                A.WONO = Val(HelpDT.Rows(0).Item(5)) : A.Unit = Trim(HelpDT.Rows(0)("AccName")) : A.Remarks = Trim(HelpDT.Rows(0)("Pupose"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return A
    End Function
    ''' <summary>
    ''' Lists costing amendments from CostAmendHdr, newest cost number first. The WHERE is added
    ''' only when StrCond is non-empty; for example, " and BuyerID=7" gives "... From CostAmendHdr
    ''' Where 1=1 and BuyerID=7 Order by Costno desc".
    ''' </summary>
    Function AmendmentHelp(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "") As Amendtype
        Dim A As Amendtype
        Dim I As Integer
        ReDim StrColName(12), StrColCap(12), StrColWidth(12)

        StrColName(0) = "AmendNo" : StrColName(1) = "AmendDt" : StrColName(2) = "Buyer"
        StrColName(3) = "Style" : StrColName(4) = "Garment" : StrColName(5) = "EnqRef"
        StrColName(6) = "ArrivedPrice" : StrColName(7) = "OrderNo" : StrColName(8) = "Company"
        StrColName(9) = "CompanyId" : StrColName(10) = "BuyerID" : StrColName(11) = "CostNo"
        StrColName(12) = "CostDt"

        StrColCap(0) = "AmendNo" : StrColCap(1) = "AmendDt" : StrColCap(2) = "Buyer"
        StrColCap(3) = "Style" : StrColCap(4) = "Garment" : StrColCap(5) = "Reference"
        StrColCap(6) = "FOB" : StrColCap(7) = "OrderNo" : StrColCap(8) = "Company"
        StrColCap(9) = "CompanyId" : StrColCap(10) = "BuyerID" : StrColCap(11) = "CostNo"
        StrColCap(12) = "CostDt"

        StrColWidth(0) = 100 : StrColWidth(1) = 100 : StrColWidth(2) = 100
        StrColWidth(3) = 100 : StrColWidth(4) = 80 : StrColWidth(5) = 80
        StrColWidth(6) = 80 : StrColWidth(7) = 50 : StrColWidth(8) = 80
        ' CompanyId, BuyerID, CostNo and CostDt get a width of 0 but are still read back into the
        ' result.
        StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0
        StrColWidth(12) = 0

        HelpQry = "Select AmendNo,Convert(Varchar(10),AmendDt,103) as AmendDt,Buyer,Style,Garment,EnqRef,ArrivedPrice,OrderNo,Company,CompanyId,BuyerID,CostNo,convert(varchar(10),CostDt,103) as CostDt From CostAmendHdr"
        If Len(StrCond) > 0 Then HelpQry = HelpQry + " Where 1=1 " + StrCond
        HelpQry = HelpQry + " Order by Costno desc"
        Dim frmH As New frmHelp
        If frmH.PopulateControls(0, "Costing Help", 1, Trim(strDefText), True) Then
            frmH.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                A.Ret = True
                A.AmendNo = HelpDT.Rows(0)("AmendNo")
                A.AmendDt = HelpDT.Rows(0)("AmendDt")
                A.CostNo = HelpDT.Rows(0)("CostNo")
                A.CostDt = HelpDT.Rows(0)("CostDt")
                A.Buyer = CStr(HelpDT.Rows(0)("Buyer"))
                A.Style = CStr(HelpDT.Rows(0)("Style"))
                A.Garment = CStr(HelpDT.Rows(0)("Garment"))
                A.Reference = CStr(HelpDT.Rows(0)("EnqRef"))
                ' CDbl and CInt throw on null or non-numeric values, which sends control to the
                ' Catch, whereas Val on BuyerID yields 0 for non-numeric text.
                A.Fob = CDbl(HelpDT.Rows(0)("ArrivedPrice"))
                A.OrderNo = HelpDT.Rows(0)("OrderNo")
                A.Company = CStr(HelpDT.Rows(0)("Company"))
                A.CompanyId = CInt(HelpDT.Rows(0)("CompanyId"))
                A.BuyerId = Val(HelpDT.Rows(0)("BuyerID"))
            End If
        Catch ex As Exception
            A.Ret = False
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Help")
        End Try
        Return A
    End Function
    ''' <summary>
    ''' Lists post-costing headers joined to QryBookedOrders on OrderID, newest PcostNo first.
    ''' StrCond is appended straight after the join condition with no connector, so it must begin
    ''' with " And".
    ''' </summary>
    Function PostCostingHelp(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "") As Costtype
        Dim A As Costtype
        Dim I As Integer
        ReDim StrColName(12), StrColCap(12), StrColWidth(12)

        StrColName(0) = "PCostNo" : StrColName(1) = "CostDt" : StrColName(2) = "IPoNo"
        StrColName(3) = "OrderNo" : StrColName(4) = "Style" : StrColName(5) = "company"
        StrColName(6) = "CompanyID" : StrColName(7) = "Buyer" : StrColName(8) = "BuyerID"
        StrColName(9) = "ExRate" : StrColName(10) = "OrderID"

        StrColCap(0) = "CostNo" : StrColCap(1) = "CostDt" : StrColCap(2) = "IPONO"
        StrColCap(3) = "OrderNo" : StrColCap(4) = "Style" : StrColCap(5) = "Company"
        StrColCap(6) = "CompanyID" : StrColCap(7) = "Buyer" : StrColCap(8) = "BuyerID"
        StrColCap(9) = "ExRate" : StrColCap(10) = "OrderID"

        StrColWidth(0) = 100 : StrColWidth(1) = 100 : StrColWidth(2) = 100
        StrColWidth(3) = 100 : StrColWidth(4) = 80 : StrColWidth(5) = 80
        StrColWidth(6) = 80 : StrColWidth(7) = 50 : StrColWidth(8) = 80
        StrColWidth(9) = 0 : StrColWidth(10) = 0

        ' The date alias here is CostDT while the reader asks for CostDt; the case-insensitive
        ' column lookup makes them match.
        HelpQry = " Select PcostNo,convert(Varchar(10),CostDt,103) as CostDT,O.IPONO, " & _
                    " O.OrderNo, O.Style, O.company, O.companyID, O.Buyer, O.BuyerID, P.ExRate,O.ORderID " & _
                    " from tblPostCosthdr P,QryBookedOrders O " & _
                    " Where O.ORderID = P.OrderID"
        If Len(StrCond) > 0 Then HelpQry = HelpQry + StrCond
        HelpQry = HelpQry + " Order by PcostNo Desc"
        Dim frmH As New frmHelp
        If frmH.PopulateControls(0, "Costing Help", 1, Trim(strDefText), True) Then
            frmH.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                A.Ret = True
                A.CostNo = HelpDT.Rows(0)("PCostNo")
                A.CostDt = HelpDT.Rows(0)("CostDt")
                A.IPONO = Val(HelpDT.Rows(0)("IPONO"))
                ' Text fields are trimmed, so padded values come back without surrounding spaces,
                ' and the ids pass through Val, which gives 0 for non-numeric text.
                A.OrderNo = Trim(CStr(HelpDT.Rows(0)("OrderNo")))
                A.Style = Trim(CStr(HelpDT.Rows(0)("Style")))
                A.Company = Trim(CStr(HelpDT.Rows(0)("company")))
                A.CompanyId = Val(HelpDT.Rows(0)("companyID"))
                A.Buyer = Trim(CStr(HelpDT.Rows(0)("Buyer")))
                A.BuyerId = Val(HelpDT.Rows(0)("BuyerID"))
                A.ExRate = Val(HelpDT.Rows(0)("ExRate"))
                A.OrderID = Val(HelpDT.Rows(0)("OrderID"))
            End If
        Catch ex As Exception
            A.Ret = False
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Help")
        End Try
        Return A
    End Function

End Class
