Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Partial Public Class clsGblSearch

    Public Function GreyIssHelp(ByVal DefText As String, ByVal StrCond As String) As FabIssType
        Dim frmHelps As New frmHelp
        Dim Found As Boolean

        StrColName = New Object(19) {}
        StrColCap = New Object(19) {}
        StrColWidth = New Object(19) {}
        StrColName(0) = "IssuesNo"
        StrColName(1) = "IssueNO"
        StrColName(2) = "IssueDt"
        StrColName(3) = "PurNo"
        StrColName(4) = "PONO"
        StrColName(5) = "PODt"
        StrColName(6) = "Unit"
        StrColName(7) = "UnitId"
        StrColName(8) = "OrderNo"
        StrColName(9) = "Style"
        StrColName(10) = "ArtNo"
        StrColName(11) = "IPONO"
        StrColName(12) = "OrderID"
        StrColName(13) = "Company"
        StrColName(14) = "CompanyID"
        StrColName(15) = "Buyer"
        StrColName(16) = "BuyerId"
        StrColName(17) = "Deliver"
        StrColName(18) = "AccId"
        StrColName(19) = "Remarks"

        StrColCap(0) = "IssueNo"
        StrColCap(1) = "IssueNO"
        StrColCap(2) = "IssueDt"
        StrColCap(3) = "PurNo"
        StrColCap(4) = "PONO"
        StrColCap(5) = "PODt"
        StrColCap(6) = "Unit"
        StrColCap(7) = "UnitId"
        StrColCap(8) = "OrderNo"
        StrColCap(9) = "Style"
        StrColCap(10) = "ArtNo"
        StrColCap(11) = "IpoNO"
        StrColCap(12) = "OrderID"
        StrColCap(13) = "Company"
        StrColCap(14) = "CompanyID"
        StrColCap(15) = "Buyer"
        StrColCap(16) = "BuyerId"
        StrColCap(17) = "Deliver"
        StrColCap(18) = "AccId"
        StrColCap(19) = "Remarks"

        ' The ID columns IssueNO, OrderID, CompanyID, BuyerId and AccId get width 0. They stay in
        ' the row for the return value but get no display width.
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 150
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(12) = 0
        StrColWidth(13) = 100
        StrColWidth(14) = 0
        StrColWidth(15) = 100
        StrColWidth(16) = 0
        StrColWidth(17) = 100
        StrColWidth(18) = 0
        StrColWidth(19) = 100

        ' DISTINCT is needed because the joins to tblFabIssueDtl and tblFabPurDtl give one row per
        ' detail line, which would repeat the same issue header. Style 103 turns IssueDt and PODT
        ' into dd/mm/yyyy text, so they are read back below with Trim as strings. StrCond is
        ' pasted after the last join condition and before ORDER BY, so it must be empty or begin
        ' with " And ".
        HelpQry = " Select Distinct H.IssuesNo,H.IssueNo,convert(varchar(10),H.IssueDt,103) as IssueDt,P.PurNo,H.PONO, " & _
                " Convert(varchar(10),P.PoDT,103) as PODT,PG.unitName as unit,P.ToUnit As UnitID,OrderNo,Style,ArtNo,IPONO,P.OrderID, " & _
                " q.Company,Q.CompanyID,Q.Buyer,Q.BuyerID, " & _
                " IG.AccName as Deliver,IG.AccID as AccID,H.Remarks " & _
                " from tblFabIssuehdr H,tblFabIssueDtl as PD,tblFabPurhdr P,QryBookedOrders Q,tblFabSPec S,tblFabPurDtl D, " & _
                " KPurchaseUnit PG,tblGenMst IG " & _
                " Where H.Type='Y' and P.PoNo=H.PONO  " & _
                " And H.IssueNo=PD.IssueNo and PD.Fabid=D.Fabid and PD.Poslno=D.PoSlno and PG.TypeID=P.toUnit And H.companyID=Q.CompanyID and H.ToUnit=IG.AccID And D.PoNo=P.PoNo And D.spNo=s.SpNo And S.OrderID=Q.ORderID " & StrCond & " Order by H.IssueNo desc"

        ' The first argument 0 sits in the slot that the IPO helpers fill from lngColIndex. The
        ' dialog opens only when PopulateControls returns True, but HelpDT is read either way.
        Found = frmHelps.PopulateControls(0, "Grey Fabric Issues Help", 1, Trim(DefText), True)
        If Found Then frmHelps.ShowDialog()

        Try
            ' With no rows nothing is assigned, so the caller gets the FabIssType default and Ret
            ' is never set to True.
            If HelpDT.Rows.Count <> 0 Then
                GreyIssHelp.Ret = True
                ' Val keeps the leading numeric part of the value and gives 0 for text that does
                ' not start with a number. The Trim reads convert the cell to String, so a null
                ' text cell raises an exception and ends in the Catch.
                GreyIssHelp.IssueSNo = Val(HelpDT.Rows(0).Item("IssuesNo"))
                GreyIssHelp.Issueno = Val(HelpDT.Rows(0).Item("IssueNo"))
                GreyIssHelp.IssueDt = Trim(HelpDT.Rows(0).Item("IssueDt"))
                GreyIssHelp.PurNo = Val(HelpDT.Rows(0).Item("PurNo"))
                GreyIssHelp.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                GreyIssHelp.PoDT = Trim(HelpDT.Rows(0).Item("PODt"))
                GreyIssHelp.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                GreyIssHelp.unitId = Val(HelpDT.Rows(0).Item("UnitId"))
                GreyIssHelp.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNo"))
                GreyIssHelp.Style = Trim(HelpDT.Rows(0).Item("Style"))
                GreyIssHelp.ArtNo = Trim(HelpDT.Rows(0).Item("ArtNo"))
                GreyIssHelp.IPONO = Val(HelpDT.Rows(0).Item("IPONO"))
                GreyIssHelp.OrderID = Val(HelpDT.Rows(0).Item("OrderId"))
                GreyIssHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                GreyIssHelp.CompanyId = Val(HelpDT.Rows(0).Item("CompanyID"))
                GreyIssHelp.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                GreyIssHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                GreyIssHelp.Deliver = Trim(HelpDT.Rows(0).Item("Deliver"))
                GreyIssHelp.AccId = Val(HelpDT.Rows(0).Item("AccID"))
                GreyIssHelp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
            End If
        Catch ex As Exception
            ' Fields assigned before the failing line keep their values and only Ret is forced to
            ' False, so callers must test Ret before trusting the rest.
            GreyIssHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Follows the same steps as GreyIssHelp, but against trim issue headers of Type 'P', reached
    ''' through the trim purchase, purchase detail and spec tables. The returned Remarks member is
    ''' filled from the header's PuPose column.
    ''' </summary>
    Public Function TrimGreyIssHelp(ByVal DefText As String, ByVal StrCond As String) As FabIssType
        Dim frmHelps As New frmHelp
        Dim Found As Boolean

        ' Indexes 0 to 17 are set, one per column of the 18-column SELECT below. Names and
        ' captions must stay at the same index as the query column they describe.
        StrColName = New Object(19) {}
        StrColCap = New Object(19) {}
        StrColWidth = New Object(19) {}
        StrColName(0) = "IssuesNo"
        StrColName(1) = "IssueNO"
        StrColName(2) = "IssueDt"
        StrColName(3) = "PurNo"
        StrColName(4) = "PONO"
        StrColName(5) = "PODt"
        StrColName(6) = "Unit"
        StrColName(7) = "UnitId"
        StrColName(8) = "OrderNo"
        StrColName(9) = "Style"
        StrColName(10) = "ArtNo"
        StrColName(11) = "IPONO"
        StrColName(12) = "OrderID"
        StrColName(13) = "Company"
        StrColName(14) = "CompanyID"
        StrColName(15) = "Buyer"
        StrColName(16) = "BuyerId"
        StrColName(17) = "Pupose"
        StrColCap(0) = "IssueSNo"
        StrColCap(1) = "IssueNO"
        StrColCap(2) = "IssueDt"
        StrColCap(3) = "PurNo"
        StrColCap(4) = "PONO"
        StrColCap(5) = "PODt"
        StrColCap(6) = "Unit"
        StrColCap(7) = "UnitId"
        StrColCap(8) = "OrderNo"
        StrColCap(9) = "Style"
        StrColCap(10) = "ArtNo"
        StrColCap(11) = "IpoNO"
        StrColCap(12) = "OrderID"
        StrColCap(13) = "Company"
        StrColCap(14) = "CompanyID"
        StrColCap(15) = "Buyer"
        StrColCap(16) = "BuyerId"
        StrColCap(17) = "Remarks"
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 150
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 100
        StrColWidth(12) = 0
        StrColWidth(13) = 100
        StrColWidth(14) = 0
        StrColWidth(15) = 100
        StrColWidth(16) = 0
        StrColWidth(17) = 100

        ' Unit here is the tblGenMst account linked through H.UnitID, not the purchase-unit table
        ' GreyIssHelp uses. DISTINCT folds the repeats from the join to tblTrimPurDtl, one per PO
        ' detail line. StrCond again sits before ORDER BY and must be empty or start with " And ".
        HelpQry = " Select Distinct IssuesNo,IssueNo,convert(varchar(10),H.IssueDt,103) as IssueDt,P.Purno,H.PONO," & _
                " Convert(varchar(10),P.PoDT,103) as PODT,IG.AccName as Unit,IG.AccID as UnitID, " & _
                " OrderNo,Style,ArtNo,IPONO,P.OrderID, " & _
                " Company,Q.CompanyID,Q.Buyer,Q.BuyerID, " & _
                " H.PuPose " & _
                " from tblTrimIssuehdr H,tblTrimPurhdr P,QryBookedOrders Q,tblTrimPurDtl PD,tblTrimSpec S, " & _
                " tblGenMst IG Where H.Type='P' and P.PoNo=H.PONO And P.PoNo=Pd.PoNo and PD.SpNo=S.SPNo And S.OrderID=Q.OrderID " & _
                " And H.companyID=Q.CompanyID and H.UnitID=IG.AccID " & StrCond & " Order by IssueNo desc "

        ' This call passes column argument 1 where GreyIssHelp passes 0. The title text is the
        ' same as in the grey fabric lookup.
        Found = frmHelps.PopulateControls(1, "Grey Fabric Issues Help", 1, Trim(DefText), True)
        If Found Then frmHelps.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                TrimGreyIssHelp.Ret = True
                TrimGreyIssHelp.IssueSNo = Val(HelpDT.Rows(0).Item("issuesNo"))
                TrimGreyIssHelp.Issueno = Val(HelpDT.Rows(0).Item("IssueNo"))
                TrimGreyIssHelp.IssueDt = Trim(HelpDT.Rows(0).Item("IssueDt"))
                TrimGreyIssHelp.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                TrimGreyIssHelp.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                TrimGreyIssHelp.PoDT = Trim(HelpDT.Rows(0).Item("PODt"))
                TrimGreyIssHelp.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                TrimGreyIssHelp.unitId = Val(HelpDT.Rows(0).Item("UnitId"))
                TrimGreyIssHelp.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNo"))
                TrimGreyIssHelp.Style = Trim(HelpDT.Rows(0).Item("Style"))
                TrimGreyIssHelp.ArtNo = Trim(HelpDT.Rows(0).Item("ArtNo"))
                TrimGreyIssHelp.IPONO = Val(HelpDT.Rows(0).Item("IPONO"))
                TrimGreyIssHelp.OrderID = Val(HelpDT.Rows(0).Item("OrderId"))
                TrimGreyIssHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                TrimGreyIssHelp.CompanyId = Val(HelpDT.Rows(0).Item("CompanyID"))
                TrimGreyIssHelp.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                TrimGreyIssHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                ' The purpose text comes back through the Remarks member, which matches the
                ' "Remarks" caption given to that column above.
                TrimGreyIssHelp.Remarks = Trim(HelpDT.Rows(0).Item("PuPose"))
            End If
        Catch ex As Exception
            TrimGreyIssHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Lists trim purchase orders of Potype 'G' with vendor and company names and returns the pick
    ''' as a TrimPOType. StrCond is placed between the Potype test and the join conditions, so it
    ''' must be empty or start with " And ".
    ''' </summary>
    Public Function TrimsGenPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As TrimPOType
        Dim frmHelps As frmHelp, Found As Boolean
        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}
        StrColName(0) = "PurNo"
        StrColName(1) = "AccName"
        StrColName(2) = "VendorID"
        StrColName(3) = "PoDt"
        StrColName(4) = "DelDt"
        StrColName(5) = "PONO"
        StrColName(6) = "Company"
        StrColName(7) = "CompanyId"
        StrColCap(0) = "PurNo"
        StrColCap(1) = "Vendor"
        StrColCap(2) = "VendorID"
        StrColCap(3) = "PODt"
        StrColCap(4) = "DelDt"
        StrColCap(5) = "PONO"
        StrColCap(6) = "Company"
        StrColCap(7) = "CompanyId"
        StrColWidth(0) = 100
        ' The vendor name column is hidden when the caller's condition mentions a vendor ID,
        ' matched case-insensitively. For example, StrCond " And H.VendorID=5" lowercases to text
        ' containing "vendorid", so width 1 becomes 0.
        If InStr(LCase(StrCond), "vendorid") > 0 Then
            StrColWidth(1) = 0
        Else
            StrColWidth(1) = 100
        End If
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        ' The test looks for "company" anywhere in the condition, so a condition on CompanyId also
        ' hides the company name column.
        If InStr(LCase(StrCond), "company") > 0 Then
            StrColWidth(6) = 0
        Else
            StrColWidth(6) = 100
        End If
        StrColWidth(7) = 0
        ' With the default blnPoClose True, only orders whose PoClose is 'N' are offered. The
        ' filter is appended after the caller's text, so both restrictions apply together. Passing
        ' False drops it.
        If blnPoClose = True Then StrCond = StrCond + " and H.PoClose='N'"
        HelpQry = " Select PurNo,G.AccName,G.AccID as VendorID,Convert(Varchar(10),H.PODT,103) as PODT," & _
                 "Convert(varchar(10),H.DelDT,103) as DelDt,PONO,Company,C.COmpanyId " & _
                 " from tblTrimPurhdr H,tblGenMst G,TblcOMPANYMst C where Potype='G' " & StrCond & _
                 " And G.AccID=H.VendorID And H.CompanyId=C.CompanyId  Order by PONO desc "
        frmHelps = New frmHelp
        Found = frmHelps.PopulateControls(0, "Trim PoNo Help", 1, Trim(DefText), True)
        If Found = True Then frmHelps.ShowDialog()
        ' The Catch here leaves Ret untouched, so after a failure Ret keeps whatever value was set
        ' before the exception.
        Try
            If HelpDT.Rows.Count <> 0 Then
                TrimsGenPOHelp.Ret = True
                TrimsGenPOHelp.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                TrimsGenPOHelp.PONO = Val(HelpDT.Rows(0).Item("PoNo"))
                TrimsGenPOHelp.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                TrimsGenPOHelp.DelDt = Trim(HelpDT.Rows(0).Item("DelDt"))
                TrimsGenPOHelp.Vendor = Trim(HelpDT.Rows(0).Item("AccName"))
                TrimsGenPOHelp.vendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                TrimsGenPOHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                TrimsGenPOHelp.CompanyId = Val(HelpDT.Rows(0).Item("CompanyId"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Searches tblTrimPurchaseHdr joined to company and account masters, newest Trim_Po_ID first.
    ''' It returns PO number, dates, vendor, company, source, currency and the two type codes. The
    ''' condition is appended after the join conditions, so StrCond must be empty or start with "
    ''' And ".
    ''' </summary>
    Public Function TrimsPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As TrimPOType
        Dim frmHelps As frmHelp, Found As Boolean
        StrColName = New Object(11) {}
        StrColCap = New Object(11) {}
        StrColWidth = New Object(11) {}
        StrColName(0) = "Trim_Pono"
        StrColName(1) = "PoDt"
        StrColName(2) = "DelDt"
        StrColName(3) = "VendorId"
        StrColName(4) = "AccName"
        StrColName(5) = "CompanyId"
        StrColName(6) = "Company"
        StrColName(7) = "Source"
        StrColName(8) = "Curr"
        StrColName(9) = "PurType"
        StrColName(10) = "PoType"
        StrColName(11) = "Trim_Po_ID"

        StrColCap(0) = "Po No"
        StrColCap(1) = "Po Dt"
        StrColCap(2) = "Del Dt"
        StrColCap(3) = "Vendor Id"
        StrColCap(4) = "Vendor"
        StrColCap(5) = "Company Id"
        StrColCap(6) = "Company"
        StrColCap(7) = "Source"
        StrColCap(8) = "Curr"
        StrColCap(9) = "PurType"
        StrColCap(10) = "PoType"
        StrColCap(11) = "TrimPoId"

        ' Only PO number, dates, vendor, company, source and currency get a width. The IDs and the
        ' PurType and PoType codes are zero-width but are still read into the result.
        StrColWidth(0) = 50
        StrColWidth(1) = 70
        StrColWidth(2) = 70
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 50
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0

        ' The SELECT aliases PoDt, VendorId, Curr, PurType and PoType are the names used both in
        ' StrColName and in the row reads below. Renaming an alias in one place breaks the by-name
        ' lookup in the other.
        HelpQry = " Select H.Trim_Pono, Convert(Varchar(10), H.Trim_PoDate, 103) as PoDt, " & _
                  "  Convert( Varchar(10), H.Trim_DelDate, 103) as DelDt, H.Vendor_Id as VendorId, G.AccName, " & _
                  "  H.Company_Id as CompanyId, C.Company,H.Source, H.Currc as Curr, " & _
                  "  H.PurType_O_G as PurType, H.PoType_R_A as PoType,H.Trim_Po_ID " & _
                  " From tblTrimPurchaseHdr H, tblCompanyMst C, tblGenMst G  " & _
                  " Where H.Company_Id = C.CompanyId And G.AccId = H.Vendor_Id  " & _
                  " " & StrCond & " Order by H.Trim_Po_ID Desc "

        frmHelps = New frmHelp
        Found = frmHelps.PopulateControls(0, "Trim PoNo Help", 1, Trim(DefText), True)
        If Found Then frmHelps.ShowDialog()

        Try
            ' Only row 0 of HelpDT is read. Any further rows left there are ignored.
            If HelpDT.Rows.Count <> 0 Then
                TrimsPOHelp.Ret = True
                ' The PO number text goes into PurNo, and Trim_Po_ID is kept separately as the
                ' numeric key the list is sorted by.
                TrimsPOHelp.PurNo = Trim(HelpDT.Rows(0).Item("Trim_Pono"))
                TrimsPOHelp.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                TrimsPOHelp.DelDt = Trim(HelpDT.Rows(0).Item("DelDt"))
                TrimsPOHelp.Vendor = Trim(HelpDT.Rows(0).Item("AccName"))
                TrimsPOHelp.vendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                TrimsPOHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                TrimsPOHelp.CompanyId = Val(HelpDT.Rows(0).Item("CompanyId"))
                TrimsPOHelp.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                TrimsPOHelp.PurType = Trim(HelpDT.Rows(0).Item("PurType"))
                TrimsPOHelp.Source = Trim(HelpDT.Rows(0).Item("Source"))
                TrimsPOHelp.Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                TrimsPOHelp.Trim_Po_ID = Val(HelpDT.Rows(0).Item("Trim_Po_ID"))
            End If
        Catch ex As Exception
            TrimsPOHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
        ' The explicit Return hands back the value built through the function name, including the
        ' Ret that the Catch sets to False.
        Return TrimsPOHelp
    End Function

End Class
