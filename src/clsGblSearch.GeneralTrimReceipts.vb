' Opens lookup dialogs for trim goods receipts, fabric purchase orders and order processes, and
' returns the picked row as a structure. Each lookup method first fills the shared column name,
' caption and width arrays and the shared HelpQry text. It then creates a frmHelp, shows it only
' when PopulateControls returns True, and reads the first row of the shared HelpDT table. The
' caller's StrCond text is pasted into the SQL as is, so it must be a ready SQL fragment. Option
' Strict Off lets Val's Double results and DataRow's Object values be assigned straight to Integer
' and String members.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Result of both trim receipt lookups. ret stays False unless a row was read. The date members
    ''' hold text, in dd/mm/yyyy form where the query converts the column.
    ''' </summary>
    Public Structure TrimGrType
        Dim ret As Boolean
        Dim RecSNo As Integer
        Dim RecNo As Integer
        Dim PurNo As String
        Dim PoNo As Integer
        Dim PoDt As String
        Dim DelDt As String
        Dim RecDt As String
        Dim DcDt As String
        Dim VendorId As Integer
        Dim Vendor As String
        Dim Curr As String
        Dim PurType As String
        Dim PoType As String
        Dim DcNo As String
        Dim Remarks As String
        Dim Company As String
        Dim CompanyId As Integer
        Dim Finyear As Integer
        Dim ToUnit As Integer
    End Structure
    ''' <summary>
    ''' Result of OrderProcessHelp. Ret stays False when the lookup returns no row.
    ''' </summary>
    Public Structure OrderProcessType
        Dim Ret As Boolean
        Dim OrderId As Integer
        Dim ProcessId As Integer
        Dim Process As String
        Dim ProcessType As String
    End Structure
    ''' <summary>
    ''' Unlike TrimGenRecHelp, it does not filter on P.PoClose and does not match detail lines by
    ''' PoslNo. It joins tblOrderDtl, and it returns fixed blanks and zeros for the PO date,
    ''' delivery date, PurNo and PONO. ToUnit is taken from P.CompanyId.
    ''' </summary>
    Function MultiTrimGenRecHelp(ByVal DefText As String, ByVal StrCond As String) As TrimGrType
        ReDim StrColName(19)
        ReDim StrColCap(19)
        ReDim StrColWidth(19)
        ' Names are listed in the same order as the SELECT columns. The reads below fetch Vendor
        ' and PONO by position (5 and 15), so reordering either list moves those values.
        StrColName(0) = "RecsNo" : StrColName(1) = "Finyear" : StrColName(2) = "RecNO" : StrColName(3) = "RecDt" : StrColName(4) = "DcDt" : StrColName(5) = "G.AccName" : StrColName(6) = "VendorId" : StrColName(7) = "Curr" : StrColName(8) = "PurType" : StrColName(9) = "PoType" : StrColName(10) = "PoDt" : StrColName(11) = "DelDt" : StrColName(12) = "DCNO" : StrColName(13) = "Remarks" : StrColName(14) = "PurNo" : StrColName(15) = "P.PONO" : StrColName(16) = "Company"
        StrColName(17) = "CompanyID"
        StrColName(18) = "ToUnit"

        StrColCap(0) = "RecsNo" : StrColCap(1) = "Finyear" : StrColCap(2) = "RecNO" : StrColCap(3) = "RecDt" : StrColCap(4) = "DcDt" : StrColCap(5) = "Vendor" : StrColCap(6) = "VendorID" : StrColCap(7) = "Curr" : StrColCap(8) = "PurType" : StrColCap(9) = "PoType" : StrColCap(10) = "PoDt" : StrColCap(11) = "DelDt" : StrColCap(12) = "DCNO" : StrColCap(13) = "Remarks" : StrColCap(14) = "PurNo" : StrColCap(15) = "PONO" : StrColCap(16) = "Company" : StrColCap(17) = "CompanyID" : StrColCap(18) = "ToUnit"

        ' Columns given width 0 stay in the result row so they can be read back, but take no
        ' display width.
        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 0 : StrColWidth(3) = 50 : StrColWidth(4) = 50 : StrColWidth(5) = 150 : StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 100 : StrColWidth(13) = 100 : StrColWidth(14) = 0 : StrColWidth(15) = 0 : StrColWidth(16) = 150 : StrColWidth(17) = 0 : StrColWidth(18) = 0

        ' Style 103 turns dates into dd/mm/yyyy text. StrCond is appended straight after the join
        ' conditions, so it must start with " And ...". Rows come back with the highest receipt
        ' number first.
        HelpQry = " Select distinct R.RecSNo,R.Finyear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt, " & _
                  " convert(char(10),R.DcDt,103) as DcDt, " & _
                  " G.AccName as Vendor,  " & _
                  " G.AccId as vendorId,P.Curr, " & _
                  " P.PurType, P.PoType, " & _
                  " '' as PODt, " & _
                " '' as DelDt,R.DCNO,R.Remarks,0 as PurNo,0 as PONO,C.Company,C.CompanyID,P.CompanyId as tounit   " & _
                " from tblTrimPurHdr P,tblOrderDtl Q,tblGenMst G,tblTrimpurDtl F,tblTrimRecHdr R ,tblTrimRecDtl RD,tblCompanyMst C " & _
                " Where G.AccID=P.VendorId And F.PONO=P.PONO  And RD.PONO=P.PONO And RD.REcNo=R.RecNo And C.CompanyID=P.companyID " & StrCond & " Order by R.RecNO desc "
        Dim frmObjGen As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. Otherwise HelpDT is read as
        ' it stands.
        If frmObjGen.PopulateControls(1, "Grey Receipt Help", 1, "", True) Then frmObjGen.ShowDialog()
        Try
            ' With no rows the function returns the default structure, with ret False and every
            ' member empty or zero.
            If HelpDT.Rows.Count = 0 Then Exit Try
            ' ret is set before the members are read. If a later read throws, the caller still
            ' gets ret True, with the remaining members left at their defaults, after the
            ' exception text is shown.
            MultiTrimGenRecHelp.ret = True
            MultiTrimGenRecHelp.RecSNo = Val(HelpDT.Rows(0)("rEcSNo"))
            MultiTrimGenRecHelp.RecNo = Val(HelpDT.Rows(0)("RecNO"))
            ' The query selects the literal 0 here, so PurNo comes back as "0".
            MultiTrimGenRecHelp.PurNo = Trim(HelpDT.Rows(0)("PurNo"))
            ' Position 15 is the PONO column, which this query fills with 0. PoNo is therefore
            ' always 0 from this method.
            MultiTrimGenRecHelp.PoNo = Val(HelpDT.Rows(0)(15))
            MultiTrimGenRecHelp.PoDt = Trim(HelpDT.Rows(0)("PoDt"))
            MultiTrimGenRecHelp.DelDt = Trim(HelpDT.Rows(0)("DelDt"))
            ' Appending "" turns a database null into an empty string before Trim.
            MultiTrimGenRecHelp.DcDt = Trim(HelpDT.Rows(0)("DcDt") & "")
            MultiTrimGenRecHelp.RecDt = Trim(HelpDT.Rows(0)("RecDt") & "")
            MultiTrimGenRecHelp.Vendor = Trim(HelpDT.Rows(0)(5) & "")
            MultiTrimGenRecHelp.VendorId = Val(HelpDT.Rows(0)("VendorId"))
            MultiTrimGenRecHelp.Curr = Trim(HelpDT.Rows(0)("Curr") & "")
            MultiTrimGenRecHelp.PurType = Trim(HelpDT.Rows(0)("PurType") & "")
            MultiTrimGenRecHelp.PoType = Trim(HelpDT.Rows(0)("PoType") & "")
            MultiTrimGenRecHelp.DcNo = Trim(HelpDT.Rows(0)("DcNo") & "")
            MultiTrimGenRecHelp.Remarks = Trim(HelpDT.Rows(0)("Remarks") & "")
            MultiTrimGenRecHelp.Company = Trim(HelpDT.Rows(0)("Company") & "")
            MultiTrimGenRecHelp.CompanyId = Val(HelpDT.Rows(0)("CompanyID"))
            MultiTrimGenRecHelp.ToUnit = Val(HelpDT.Rows(0)("ToUnit"))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Looks up receipts only against purchase orders still open (PoClose='N'). Receipt lines are
    ''' matched to purchase lines by PoslNo, and the real PO number, PO date and delivery date are
    ''' returned.
    ''' </summary>
    Function TrimGenRecHelp(ByVal DefText As String, ByVal StrCond As String) As TrimGrType
        ReDim StrColName(18)
        ReDim StrColCap(18)
        ReDim StrColWidth(18)
        StrColName(0) = "Recsno" : StrColName(1) = "Finyear" : StrColName(2) = "RecNO" : StrColName(3) = "RecDt" : StrColName(4) = "DcDt" : StrColName(5) = "G.AccName" : StrColName(6) = "VendorId" : StrColName(7) = "Curr" : StrColName(8) = "PurType" : StrColName(9) = "PoType" : StrColName(10) = "PoDt" : StrColName(11) = "DelDt" : StrColName(12) = "DCNO" : StrColName(13) = "Remarks" : StrColName(14) = "PurNo" : StrColName(15) = "P.PONO" : StrColName(16) = "Company"
        StrColName(17) = "CompanyID"
        StrColName(18) = "ToUnit"

        StrColCap(0) = "GrNo" : StrColCap(1) = "Finyear" : StrColCap(2) = "RecNO" : StrColCap(3) = "RecDt" : StrColCap(4) = "DcDt" : StrColCap(5) = "Vendor" : StrColCap(6) = "VendorID" : StrColCap(7) = "Curr" : StrColCap(8) = "PurType" : StrColCap(9) = "PoType" : StrColCap(10) = "PoDt" : StrColCap(11) = "DelDt" : StrColCap(12) = "DCNO" : StrColCap(13) = "Remarks" : StrColCap(14) = "PurNo" : StrColCap(15) = "PONO" : StrColCap(16) = "Company" : StrColCap(17) = "CompanyID" : StrColCap(18) = "ToUnit"

        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 0 : StrColWidth(3) = 100 : StrColWidth(4) = 100

        ' If the caller already filters by vendor, the vendor column gets zero width. For example,
        ' " and G.AccId=12" lowercases to text containing "accid", giving width 0; with no such
        ' text the width is 200. InStr matches the text anywhere in StrCond, including inside
        ' values.
        If InStr(LCase(StrCond), "accid") > 0 Then StrColWidth(5) = 0 Else StrColWidth(5) = 200
        StrColWidth(6) = 0 : StrColWidth(7) = 100 : StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 50 : StrColWidth(13) = 0 : StrColWidth(14) = 50 : StrColWidth(15) = 0
        ' The same test on "tounit" gives the company column zero width when the caller already
        ' restricts the unit.
        If InStr(LCase(StrCond), "tounit") > 0 Then StrColWidth(16) = 0 Else StrColWidth(16) = 100

        StrColWidth(17) = 0
        StrColWidth(18) = 0
        ' PurNo, PO date and delivery date come from the purchase header, and PONO from the
        ' receipt header. DISTINCT collapses the duplicate rows produced by joining detail tables.
        HelpQry = " Select distinct RecSNo,R.Finyear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt, " & _
                  " convert(char(10),R.DcDt,103) as DcDt," & _
                  "G.AccName as Vendor,  " & _
                  " G.AccId as vendorId,P.Curr, " & _
                  " P.PurType, P.PoType, " & _
                  " convert(char(10),P.PODt,103) as PODt, " & _
                " Convert(char(10),P.DelDt,103) as DelDt,R.DCNO,R.Remarks,P.PurNo,R.PONO,C.Company,C.CompanyID,ToUnit   " & _
                " from tblTrimPurHdr P,tblGenMst G,tblTrimpurDtl F,tblTrimRecHdr R ,tblTrimRecDtl RD,tblCompanyMst C " & _
                " Where G.AccID=P.VendorId And F.PONO=P.PONO  And P.PoClose='N' and RD.PONO=P.PONO And RD.REcNo=R.RecNo And F.PoslNo=Rd.PosLNO and C.CompanyID=P.CompanyID " & StrCond & " Order by R.RecNO desc "
        Dim frmObjGen As New frmHelp
        If frmObjGen.PopulateControls(1, "Grey Receipt Help", 1, "", True) Then frmObjGen.ShowDialog()
        Try
            If HelpDT.Rows.Count = 0 Then Exit Try
            TrimGenRecHelp.ret = True
            TrimGenRecHelp.RecSNo = Val(HelpDT.Rows(0)("RecSno"))
            TrimGenRecHelp.RecNo = Val(HelpDT.Rows(0)("RecNO"))
            TrimGenRecHelp.PurNo = Trim(HelpDT.Rows(0)("PurNo") & "")
            ' Position 15 is R.PONO in this query, so PoNo is the receipt's purchase order number.
            TrimGenRecHelp.PoNo = Val(HelpDT.Rows(0)(15))
            TrimGenRecHelp.PoDt = Trim(HelpDT.Rows(0)("PoDt") & "")
            TrimGenRecHelp.DelDt = Trim(HelpDT.Rows(0)("DelDt") & "")
            TrimGenRecHelp.DcDt = Trim(HelpDT.Rows(0)("DcDt") & "")
            TrimGenRecHelp.RecDt = Trim(HelpDT.Rows(0)("RecDt") & "")
            TrimGenRecHelp.Vendor = Trim(HelpDT.Rows(0)(5) & "")
            TrimGenRecHelp.VendorId = Val(HelpDT.Rows(0)("VendorId"))
            TrimGenRecHelp.Curr = Trim(HelpDT.Rows(0)("Curr") & "")
            TrimGenRecHelp.PurType = Trim(HelpDT.Rows(0)("PurType") & "")
            TrimGenRecHelp.PoType = Trim(HelpDT.Rows(0)("PoType") & "")
            TrimGenRecHelp.DcNo = Trim(HelpDT.Rows(0)("DcNo") & "")
            TrimGenRecHelp.Remarks = Trim(HelpDT.Rows(0)("Remarks") & "")
            TrimGenRecHelp.Company = Trim(HelpDT.Rows(0)("Company") & "")
            TrimGenRecHelp.CompanyId = Val(HelpDT.Rows(0)("CompanyID"))
            TrimGenRecHelp.ToUnit = Val(HelpDT.Rows(0)("ToUnit"))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lists open fabric purchase orders (POClose='N') with the newest PONO first. It returns the
    ''' picked order's header fields in a FabPOType.
    ''' </summary>
    Function FabPORecHelp(ByVal DefText As String, ByVal StrCond As String) As FabPOType
        ReDim StrColName(12)
        ReDim StrColCap(12)
        ReDim StrColWidth(12)
        StrColName(0) = "PurNo"
        StrColName(1) = "FinYear"
        StrColName(2) = "PONO"
        StrColName(3) = "PODt"
        StrColName(4) = "DelDt"
        StrColName(5) = "Reference"
        StrColName(6) = "Vendor"
        StrColName(7) = "VendorId"
        StrColName(8) = "Curr"
        StrColName(9) = "PurType"
        StrColName(10) = "PoType"

        StrColCap(0) = "PurNo"
        StrColCap(1) = "FinYear"
        StrColCap(2) = "PONO"
        StrColCap(3) = "PODT"
        StrColCap(4) = "DelDt"
        StrColCap(5) = "Reference"
        StrColCap(6) = "Vendor"
        StrColCap(7) = "VendorId"
        StrColCap(8) = "Curr"
        StrColCap(9) = "PurType"
        StrColCap(10) = "POType"

        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 0 : StrColWidth(3) = 150 : StrColWidth(4) = 200 : StrColWidth(5) = 200 : StrColWidth(6) = 300 : StrColWidth(7) = 0 : StrColWidth(8) = 100 : StrColWidth(9) = 0 : StrColWidth(10) = 0
        ' Detail rows are joined to fabric specs through SPNO, so an order appears only if it has
        ' detail lines with a matching spec. DISTINCT leaves one row per order.
        HelpQry = " Select distinct PurNo,Finyear,P.PONO,convert(char(10),P.PODt,103) as PODt,Convert(char(10),P.DelDt,103) as DelDt, " & _
                " P.Reference,G.AccName as Vendor,G.AccId as vendorId,P.Curr, " & _
                " P.PurType, P.PoType" & _
                " from tblFabPurHdr P,tblOrderDtl Q,tblGenMst G,tblFabSpec S,tblFabpurDtl F" & _
                " Where G.AccID=P.VendorId And F.PONO=P.PONO And F.SPNO=S.SPNO And P.POClose='N'" & StrCond & " Order by P.PONO desc "
        Dim frmObjGen As New frmHelp
        If frmObjGen.PopulateControls(0, "Fabric Purchase Help", 1, "", True) Then frmObjGen.ShowDialog()
        Try
            ' No selected row leaves Ret False and every member at its default.
            If HelpDT.Rows.Count = 0 Then Exit Try
            FabPORecHelp.Ret = True
            FabPORecHelp.PurNo = Trim(HelpDT.Rows(0)("PurNo") & "")
            FabPORecHelp.Finyear = Val(HelpDT.Rows(0)("FinYear"))
            FabPORecHelp.PONO = Val(HelpDT.Rows(0)("PONO"))
            FabPORecHelp.PoDt = Trim(HelpDT.Rows(0)("PoDt") & "")
            FabPORecHelp.DelDt = Trim(HelpDT.Rows(0)("DelDt") & "")
            FabPORecHelp.Reference = Trim(HelpDT.Rows(0)("Reference") & "")
            FabPORecHelp.Vendor = Trim(HelpDT.Rows(0)("Vendor") & "")
            FabPORecHelp.vendorId = Val(HelpDT.Rows(0)("VendorId"))
            FabPORecHelp.Curr = Trim(HelpDT.Rows(0)("Curr") & "")
            FabPORecHelp.PurType = Trim(HelpDT.Rows(0)("PurType") & "")
            FabPORecHelp.PoType = Trim(HelpDT.Rows(0)("PoType") & "")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other lookups, StrCond here must not start with "and", because this method adds
    ''' its own WHERE clause.
    ''' </summary>
    Function OrderProcessHelp(ByVal StrCond As String) As OrderProcessType
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)

        StrColName(0) = "OrderId"
        StrColName(1) = "ProcessId"
        StrColName(2) = "Process"
        StrColName(3) = "ProcessType"

        StrColCap(0) = "Order Id"
        StrColCap(1) = "Process ID"
        StrColCap(2) = "Process"
        StrColCap(3) = "Process Type"

        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 400
        StrColWidth(3) = 120

        HelpQry = " Select OrderId,ProcessID,PRocess,ProcessType From   OrderProcessView "

        ' For example, "OrderId=5" gives "... From OrderProcessView Where 1=1 and OrderId=5". An
        ' empty StrCond adds no WHERE clause and lists every row of the view.
        If StrCond <> "" Then HelpQry += " Where 1=1 and " & StrCond
        Dim frmObjGen As New frmHelp
        If frmObjGen.PopulateControls(2, "Order-Process Help", 1, "", True) Then frmObjGen.ShowDialog()
        Try
            If HelpDT.Rows.Count = 0 Then Exit Try
            OrderProcessHelp.Ret = True
            ' Values are assigned without Val or Trim and depend on implicit conversion. A value
            ' that cannot convert throws into the Catch below, leaving Ret True.
            OrderProcessHelp.OrderID = HelpDT.Rows(0)("OrderId")
            OrderProcessHelp.ProcessId = HelpDT.Rows(0)("ProcessId")
            OrderProcessHelp.Process = HelpDT.Rows(0)("PRocess")
            OrderProcessHelp.ProcessType = HelpDT.Rows(0)("PRocessType")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
