Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Shows a lookup of fabric barcode lines and returns the row picked. The column arrays and
    ''' HelpQry are set before frmHelp is created, and HelpDT is read only after the dialog closes.
    ''' </summary>
    Public Function fabricBarcodehelp(ByVal DefText As String, ByVal StrCond As String,  _
                Optional ByVal BlnPoClose As Boolean = True, Optional ByVal search As String = "") As FabricReceiptTypebarcode
        ' The three arrays are indexed together, so entry i of each describes one grid column.
        ' Indexes 0 to 14 are filled. A zero width (Color through Receiveddate, and Division)
        ' keeps the column in the data but hides it, so its value can still be copied into the
        ' result below.
        ReDim StrColName(17)
        ReDim StrColCap(17)
        ReDim StrColWidth(17)
        StrColName(0) = "FabRecid"
        StrColName(1) = "Fbarcode"
        StrColName(2) = "Style"
        StrColName(3) = "Ipo_No"
        StrColName(4) = "Buyer"
        StrColName(5) = "BuyerGroupName"
        StrColName(6) = "Color"
        StrColName(7) = "Qty_Received"
        StrColName(8) = "Rate"
        StrColName(9) = "SampleType"
        StrColName(10) = "FabricType"
        StrColName(11) = "FabComp"
        StrColName(12) = "Receiveddate"
        StrColName(13) = "ChallanRef"
        StrColName(14) = "Division"

        StrColCap(0) = "FabRecid"
        StrColCap(1) = "Fbarcode"
        StrColCap(2) = "Style"
        StrColCap(3) = "Ipo_No"
        StrColCap(4) = "Buyer"
        StrColCap(5) = "BuyerGroupName"
        StrColCap(6) = "Color"
        StrColCap(7) = "Qty_Received"
        StrColCap(8) = "Rate"
        StrColCap(9) = "SampleType"
        StrColCap(10) = "FabricType"
        StrColCap(11) = "FabComp"
        StrColCap(12) = "Receiveddate"
        StrColCap(13) = "ChallanRef"
        StrColCap(14) = "Division"

        StrColWidth(0) = 110
        StrColWidth(1) = 120
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 200
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 85
        StrColWidth(14) = 0

        ' Only lines where Qty_Received is greater than updateIssQty are listed. For example, 100
        ' and 100 drops out, while 100 and 40 stays. StrCond follows that test directly, so it
        ' must begin with " and". The sort is Fbarcode ascending, then FabRecid descending within
        ' each barcode. Style 103 turns Receiveddate into dd/mm/yyyy text. The isnull wrappers
        ' hand Trim an empty string instead of a null.
        HelpQry = ("select fd.FabRecid as FabRecid ,fd.Fbarcode,Style,Ipo_No,isnull(bm.Buyer,'') as Buyer,isnull(bgm.Buyer,'') as BuyerGroupName,Color ,Qty_Received ,Rate,ISNULL(fd.Sample_Type,'') as SampleType,isnull(ftm.ItemType,'') as FabricType,ISNULL(com.Content,'')as FabComp,CONVERT(varchar(10),Receiveddate,103) as Receiveddate,isnull(ChallanRef,'') as ChallanRef,isnull(Division,'') as Division from  tblFabricRechdr  as fh   " & _
        "left outer join tblFabricRecDtl as  fd on (fh.FabRecid=fd.FabRecid) left outer join tblBuyerMst as bm on (fd.BuyerId=bm.BuyerId)left outer join tblBuyerMst as bgm on (fd.BuyerGrp=bgm.BuyerId) " & _
        "left outer join tblDivMst as dm on (fd.DivisionId= dm.DivId)    left outer join tblUOMMst as um on (fd.uomid=um.UOMId) left outer join tblSeasonMst as sm on (fd.Seasonid=sm.SeasonId) " & _
        "left outer join tblTypeMst as ftm on (fd.Fabric_Type=ftm.TypeId and [Type]='F' )   left outer join tblContentMst as com on (fd.FabComp=com.ContentId)  where 1=1 and fd.Qty_Received>fd.updateIssQty  " & StrCond & " Order by Fbarcode,FabRecid desc")

        Dim objHelp As New frmHelp
        ' For a search of "GRNNO", the first PopulateControls argument is 3 instead of 1. The
        ' title, the 1 and the trimmed default text stay the same.
        If search = "GRNNO" Then
            If objHelp.PopulateControls(3, "Fabric Barcode Help", 1, Trim(DefText), True) Then objHelp.ShowDialog()
        Else
            If objHelp.PopulateControls(1, "Fabric Barcode Help", 1, Trim(DefText), True) Then objHelp.ShowDialog()
        End If
        Try
            ' With no rows, the structure keeps its defaults, so Ret stays False and the caller
            ' can tell that nothing was picked.
            If HelpDT.Rows.Count = 0 Then Exit Try
            fabricBarcodehelp.Ret = True
            ' Val reads only the leading number of the value. For example, "12abc" gives 12 and
            ' text with no number gives 0, rather than an error.
            fabricBarcodehelp.FabRecid = Val(HelpDT.Rows(0)("FabRecid"))
            fabricBarcodehelp.barcode = Trim(HelpDT.Rows(0)("Fbarcode"))
            fabricBarcodehelp.Ipo_No = Trim(HelpDT.Rows(0)("Ipo_No"))
            fabricBarcodehelp.Style = Trim(HelpDT.Rows(0)("Style"))
            fabricBarcodehelp.Buyer = Trim(HelpDT.Rows(0)("Buyer"))
            fabricBarcodehelp.BuyerGroupName = Trim(HelpDT.Rows(0)("BuyerGroupName"))
            fabricBarcodehelp.Color = Trim(HelpDT.Rows(0)("Color"))
            ' Qty_Received goes through Trim, not Val, so it is passed on as text.
            fabricBarcodehelp.Qty_Received = Trim(HelpDT.Rows(0)("Qty_Received"))
            fabricBarcodehelp.Rate = Val(HelpDT.Rows(0)("Rate"))
            fabricBarcodehelp.SampleType = Trim(HelpDT.Rows(0)("SampleType"))
            fabricBarcodehelp.FabricType = Trim(HelpDT.Rows(0)("FabricType"))
            fabricBarcodehelp.FabComp = Trim(HelpDT.Rows(0)("FabComp"))
            fabricBarcodehelp.Receiveddate = Trim(HelpDT.Rows(0)("Receiveddate"))
            fabricBarcodehelp.ChallanRef = Trim(HelpDT.Rows(0)("ChallanRef"))
            fabricBarcodehelp.Division = Trim(HelpDT.Rows(0)("Division"))
        Catch ex As Exception
            ' The full exception text is shown, and the function still returns with the fields
            ' copied up to that point.
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Lists fabric receipt headers with the highest Grn_no first and returns the picked one. Ret
    ''' stays False when HelpDT is empty.
    ''' </summary>
    Public Function FabricReceiptHelp(ByVal DefText As String, ByVal StrCond As String, _
            Optional ByVal BlnPoClose As Boolean = True, Optional ByVal search As String = "") As FabricReceiptType
        ReDim StrColName(13)
        ReDim StrColCap(13)
        ReDim StrColWidth(13)
        StrColName(0) = "ChallanRef"
        StrColName(1) = "Receiveddate"
        StrColName(2) = "Grn_no"
        StrColName(3) = "Grn_date"
        StrColName(4) = "GatePass"
        StrColName(5) = "AccName"
        StrColName(6) = "SupplierId"
        StrColName(7) = "Company_id"
        StrColName(8) = "Company"
        ' This entry keeps the rh prefix, but the query returns the column as Remarks. The copy
        ' below reads it by position 9.
        StrColName(9) = "rh.Remarks"
        StrColName(10) = "UserName"
        StrColName(11) = "FabRecid"
        StrColName(12) = "Closed"

        StrColCap(0) = "Supplier Challan No"
        StrColCap(1) = "Supplier Challan Date"
        StrColCap(2) = "GRN No"
        StrColCap(3) = "GRN Date"
        StrColCap(4) = "Gate Pass No"
        StrColCap(5) = "Supplier"
        StrColCap(6) = "SupplierId"
        StrColCap(7) = "CompanyId"
        StrColCap(8) = "Company"
        StrColCap(9) = "Remarks"
        StrColCap(10) = "UserName"
        StrColCap(11) = "FabRecid"
        StrColCap(12) = "Closed"

        StrColWidth(0) = 110
        StrColWidth(1) = 120
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 200
        ' Indexes 6 to 12 have zero width. They stay available for copying back but are hidden in
        ' the grid.
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0

        ' No detail or buyer columns are selected. Those joins only matter when StrCond filters on
        ' fd or bm columns. The detail join can repeat one header row once per detail line, and
        ' Distinct folds rows with identical selected values back into one. StrCond must begin
        ' with " and".
        HelpQry = ("select distinct ChallanRef,convert(varchar(10),Receiveddate,103) as Receiveddate,Grn_no," & _
        "convert(varchar(10),Grn_date,103) as Grn_date,GatePass,isnull(AccName,'') as AccName,SupplierId,Company_id,isnull(Company,'') as Company,rh.Remarks,isnull(UserName,'') as UserName,rh.FabRecid ,Closed " & _
        " from tblFabricRechdr as rh left outer join tblFabricRecdtl as fd on (fd.FabRecid=rh.FabRecid)  left outer join tblGenMst as sm on rh.SupplierId=sm.AccId" & _
        " left outer join tblCompanyMst as cm on rh.Company_id=cm.CompanyId" & _
        " left outer join tblUserMst as um on rh.Created_by=um.UserId " & _
        "   left outer join tblBuyerMst as bm on fd.BuyerId=bm.BuyerId" & _
        " where 1=1  " & StrCond & " Order by Grn_no desc")

        Dim objHelp As New frmHelp
        ' "GRNNO" passes 3 as the first PopulateControls argument, and any other search passes 0.
        If search = "GRNNO" Then
            If objHelp.PopulateControls(3, "Fabric Receipt Help", 1, Trim(DefText), True) Then objHelp.ShowDialog()
        Else
            If objHelp.PopulateControls(0, "Fabric Receipt Help", 1, Trim(DefText), True) Then objHelp.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count = 0 Then Exit Try
            FabricReceiptHelp.Ret = True
            FabricReceiptHelp.Grn_no = Val(HelpDT.Rows(0)("Grn_no"))
            FabricReceiptHelp.Grn_date = Trim(HelpDT.Rows(0)("Grn_date"))
            FabricReceiptHelp.AccName = Trim(HelpDT.Rows(0)("AccName"))
            FabricReceiptHelp.ChallanRef = Trim(HelpDT.Rows(0)("ChallanRef"))
            FabricReceiptHelp.SupplierId = Val(HelpDT.Rows(0)("SupplierId"))
            FabricReceiptHelp.Company_id = Val(HelpDT.Rows(0)("Company_id"))
            FabricReceiptHelp.Company = Trim(HelpDT.Rows(0)("Company"))
            FabricReceiptHelp.GatePass = Trim(HelpDT.Rows(0)("GatePass"))
            FabricReceiptHelp.Receiveddate = Trim(HelpDT.Rows(0)("Receiveddate"))
            ' Remarks (index 9) and FabRecid (index 11, below) are read by position, so the select
            ' list must keep that order.
            FabricReceiptHelp.Remarks = Trim(HelpDT.Rows(0).Item(9))
            FabricReceiptHelp.UserName = Trim(HelpDT.Rows(0)("UserName"))
            FabricReceiptHelp.FabRecid = Val(HelpDT.Rows(0)(11))
            FabricReceiptHelp.Closed = Trim(HelpDT.Rows(0)("Closed"))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lists fabric issue headers with the highest FabricIssue_id first and returns the picked one.
    ''' Only Gdn_no, Gdn_date, Issue_to and Company_id are visible. The other columns are hidden but
    ''' still copied.
    ''' </summary>
    Public Function FabricIssueHelp(ByVal DefText As String, ByVal StrCond As String, _
            Optional ByVal BlnPoClose As Boolean = True) As FabricIssueType
        ReDim StrColName(12)
        ReDim StrColCap(12)
        ReDim StrColWidth(12)
        StrColName(0) = "Gdn_no"
        StrColName(1) = "Gdn_date"
        StrColName(2) = "Issue_to"
        StrColName(3) = "Company_id"
        StrColName(4) = "Remarks"
        StrColName(5) = "Prapered_by"
        StrColName(6) = "UserName"
        StrColName(7) = "Company"
        StrColName(8) = "FabricIssue_id"

        StrColCap(0) = "Gdn_no"
        StrColCap(1) = "Gdn Date"
        StrColCap(2) = "Issue To"
        StrColCap(3) = "Company_id"
        StrColCap(4) = "Remarks"
        StrColCap(5) = "Prapered_by"
        StrColCap(6) = "UserName"
        StrColCap(7) = "Company"
        StrColCap(8) = "FabricIssue_id"

        StrColWidth(0) = 100
        StrColWidth(1) = 70
        StrColWidth(2) = 100
        StrColWidth(3) = 70
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0

        ' StrCond follows "where 1=1", so each added condition must start with " and". Gdn_date
        ' comes back as dd/mm/yyyy text. A Created_by with no user match still lists the issue,
        ' because the joins are outer.
        HelpQry = ("select Gdn_no,convert(varchar(10),Gdn_date,103) as " & _
        " Gdn_date, Issue_to,Company_id,Remarks,Prapered_by ,UserName,Company, FabricIssue_id " & _
        " from tbl_Fabric_Issue_hdr as fh left outer join tblUserMst as um" & _
        " on (fh.Created_by=um.UserId) " & _
        " left outer join tblCompanyMst as cm on (fh.Company_id=cm.CompanyId)" & _
        " where 1=1 " & StrCond & " Order by FabricIssue_id desc")

        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(0, "Fabric Issue Help", 1, Trim(DefText), True) Then objHelp.ShowDialog()
        Try
            If HelpDT.Rows.Count = 0 Then Exit Try
            FabricIssueHelp.Ret = True
            FabricIssueHelp.Gdn_no = Val(HelpDT.Rows(0)("Gdn_no"))
            FabricIssueHelp.Gdn_date = Trim(HelpDT.Rows(0)("Gdn_date"))
            FabricIssueHelp.Company_id = Val(HelpDT.Rows(0)("Company_id"))
            FabricIssueHelp.Company = Trim(HelpDT.Rows(0)("Company"))
            ' The Issue_to column is copied into the issueTo field.
            FabricIssueHelp.issueTo = Trim(HelpDT.Rows(0)("Issue_to"))
            FabricIssueHelp.Remarks = Trim(HelpDT.Rows(0)("Remarks"))
            FabricIssueHelp.UserName = Trim(HelpDT.Rows(0)("UserName"))
            FabricIssueHelp.FabricIssue_id = Val(HelpDT.Rows(0)("FabricIssue_id"))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Shows a one-column list of the distinct widths, or the distinct colors, found in
    ''' tblFabricRecDtl. width True picks Width and False picks Color. searchBy is passed to
    ''' PopulateControls unchanged.
    ''' </summary>
    Public Function FabRecWidthcolorHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal width As Boolean = True, Optional ByVal searchBy As Long = 0) As FabricReceiptType
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        If width = True Then
            StrColName(0) = "Width"
        Else
            StrColName(0) = "Color"
        End If
        If width = True Then
            StrColCap(0) = "Width"
        Else
            StrColCap(0) = "Color"
        End If
        ' The one visible column gets the whole 550 width.
        StrColWidth(0) = 550
        If width = True Then
            ' The query has no Where clause, so every distinct value in the table is listed.
            HelpQry = ("select distinct width from tblFabricRecDtl ")
        Else
            HelpQry = ("select distinct color from tblFabricRecDtl ")
        End If
        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(searchBy, "Fabric Receipt Help", 1, Trim(DefText), True) Then objHelp.ShowDialog()
        Try
            If HelpDT.Rows.Count = 0 Then Exit Try
            FabRecWidthcolorHelp.Ret = True
            ' Only one of Width and Color is filled. Width goes through Val, so "58 inch" gives
            ' 58, while Color keeps its text.
            If width = True Then
                FabRecWidthcolorHelp.Width = Val(HelpDT.Rows(0)("width"))

            Else
                FabRecWidthcolorHelp.Color = Trim(HelpDT.Rows(0)("color"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lists trim purchase orders with the highest PoNo first and returns the picked one. Ret stays
    ''' False when nothing comes back.
    ''' </summary>
    Public Function TrimProcPOHelp(ByVal DefText As String, ByVal StrCond As String, _
            Optional ByVal BlnPoClose As Boolean = True) As TrimPOType
        ReDim StrColName(12)
        ReDim StrColCap(12)
        ReDim StrColWidth(12)
        StrColName(0) = "PurNo"
        StrColName(1) = "PoDt"
        StrColName(2) = "DelDt"
        StrColName(3) = "VendorId"
        StrColName(4) = "AccName"
        StrColName(5) = "CompanyId"
        StrColName(6) = "Company"
        StrColName(7) = "Reference"
        StrColName(8) = "H.Source"
        StrColName(9) = "H.Curr"
        StrColName(10) = "PurType"
        StrColName(11) = "PoType"
        StrColName(12) = "PoNo"

        StrColCap(0) = "Po No"
        StrColCap(1) = "Po Dt"
        StrColCap(2) = "Del Dt"
        StrColCap(3) = "Vendor Id"
        StrColCap(4) = "Vendor"
        StrColCap(5) = "Company Id"
        StrColCap(6) = "Company"
        StrColCap(7) = "Reference"
        StrColCap(8) = "Source"
        StrColCap(9) = "Curr"
        StrColCap(10) = "PurType"
        StrColCap(11) = "PoType"
        StrColCap(12) = "PoNo"

        StrColWidth(0) = 50
        StrColWidth(1) = 70
        StrColWidth(2) = 70
        StrColWidth(3) = 0
        ' When StrCond already filters on G.Accid, the Vendor column is hidden. The match ignores
        ' case.
        If InStr(LCase(StrCond), LCase("G.Accid"), CompareMethod.Text) > 0 Then
            StrColWidth(4) = 0
        Else
            StrColWidth(4) = 100
        End If
        StrColWidth(5) = 0
        ' Any occurrence of "company" in StrCond hides the Company column. For example, " and
        ' H.CompanyId=4" contains it after LCase, so the column gets width 0.
        If InStr(LCase(StrCond), "company", CompareMethod.Text) > 0 Then
            StrColWidth(6) = 0
        Else
            StrColWidth(6) = 100
        End If
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 50
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0

        ' With the default BlnPoClose True, only orders whose PoClose is 'N' are listed. The test
        ' is appended after the caller's conditions and joined with And.
        If BlnPoClose Then StrCond = StrCond & " and H.PoClose='N'"

        ' The tables are joined in the Where clause, and StrCond follows Q.OrderID=S.OrderID, so
        ' it must begin with " And". The rows from TblTrimSpec and tblOrderDtl can repeat one
        ' order, and Distinct keeps a single row for each set of selected values. PoDt and DelDt
        ' come back as dd/mm/yyyy text.
        HelpQry = " Select Distinct H.PurNo, Convert(Varchar(10), H.PoDt, 103) as PoDt, " & _
                " Convert( Varchar(10), H.DelDt, 103) as DelDt, H.VendorId, G.AccName, " & _
                " H.CompanyId, C.Company, IsNull(H.Reference, '') as Reference, H.Source, H.Curr, " & _
                " H.PurType, H.PoType, H.PoNo From tblTrimPurHdr H, tblCompanyMst C, tblGenMst G,TblTrimSpec S,tblOrderDtl Q Where H.CompanyId = C.CompanyId And G.AccId = H.VendorId And Q.OrderID=S.OrderID " & StrCond & _
                " Order by H.PoNo Desc "

        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(0, "Trim PoNo Help", 1, Trim(DefText), True) Then objHelp.ShowDialog()
        Try
            If HelpDT.Rows.Count = 0 Then Exit Try
            TrimProcPOHelp.Ret = True
            ' PurNo is kept as text, while PoNo goes through Val, so a non-numeric PoNo becomes 0.
            TrimProcPOHelp.PurNo = Trim(HelpDT.Rows(0)("PurNo"))
            TrimProcPOHelp.PONO = Val(HelpDT.Rows(0)("PoNo"))
            TrimProcPOHelp.PoDt = Trim(HelpDT.Rows(0)("PoDt"))
            TrimProcPOHelp.DelDt = Trim(HelpDT.Rows(0)("DelDt"))
            TrimProcPOHelp.Reference = Trim(HelpDT.Rows(0)("Reference"))
            TrimProcPOHelp.Vendor = Trim(HelpDT.Rows(0)("AccName"))
            TrimProcPOHelp.vendorId = Val(HelpDT.Rows(0)("VendorId"))
            TrimProcPOHelp.Company = Trim(HelpDT.Rows(0)("Company"))
            TrimProcPOHelp.CompanyId = Val(HelpDT.Rows(0)("CompanyId"))
            TrimProcPOHelp.PoType = Trim(HelpDT.Rows(0)("PoType"))
            TrimProcPOHelp.PurType = Trim(HelpDT.Rows(0)("PurType"))
            ' Source is read by position, so it must stay at index 8 of the select list.
            TrimProcPOHelp.Source = Trim(HelpDT.Rows(0)(8))

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
