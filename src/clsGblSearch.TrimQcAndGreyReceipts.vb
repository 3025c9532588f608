Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Opens the help dialog for trim QC passes and returns the first row of HelpDT as a
    ''' TrimQcType. The column arrays and HelpQry are filled before frmHelp is created, and HelpDT
    ''' is read only after the dialog closes, so that order must hold. StrCond is pasted straight
    ''' after the fixed WHERE conditions, so it must be empty or begin with a space and "And". It
    ''' also changes two column widths.
    ''' </summary>
    Public Function TrimQcHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal type As String = "") As TrimQcType
        Dim frm As frmHelp
        ' An upper bound of 18 gives 19 slots. Only indexes 0 to 15 are filled below, so 16 to 18
        ' stay Nothing.
        StrColName = New Object(18) {}
        StrColCap = New Object(18) {}
        StrColWidth = New Object(18) {}
        ' Index i of StrColName, StrColCap and StrColWidth describes the same column, so the three
        ' arrays must be kept in step when a column is added or moved.
        StrColName(0) = "Qcsno"
        StrColName(1) = "Finyear"
        StrColName(2) = "QcNO"
        StrColName(3) = "QcDt"
        StrColName(4) = "G.AccName"
        StrColName(5) = "VendorId"
        StrColName(6) = "Remarks"
        StrColName(7) = "RecsNo"
        StrColName(8) = "RecNO"
        StrColName(9) = "RecDt"
        StrColName(10) = "DcDt"
        StrColName(11) = "PONO"
        StrColName(12) = "PoType"
        StrColName(13) = "PurNo"
        StrColName(14) = "ToUnit"
        StrColName(15) = "company"

        StrColCap(0) = "QcPass No"
        StrColCap(1) = "Finyear"
        StrColCap(2) = "QcNO"
        StrColCap(3) = "QcDt"
        StrColCap(4) = "Vendor"
        StrColCap(5) = "VendorID"
        StrColCap(6) = "Q.Remarks"
        StrColCap(7) = "RecNo"
        StrColCap(8) = "RecNo"
        StrColCap(9) = "RecDt"
        StrColCap(10) = "DcDt"
        StrColCap(11) = "PONO"
        StrColCap(12) = "PoType"
        StrColCap(13) = "PurNo"
        StrColCap(14) = "Tounit"
        StrColCap(15) = "Company"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 150
        ' InStr is 1-based and returns 0 when the text is absent. LCase makes the match
        ' case-insensitive. For example, a StrCond of " And G.AccID=12" contains "accid", so the
        ' vendor column gets width 0. A StrCond without it gives 200.
        If InStr(LCase(StrCond), "accid") > 0 Then
            StrColWidth(4) = 0
        Else
            StrColWidth(4) = 200
        End If

        ' Columns with width 0 still come back in each row, and VendorId and PoNo are read from
        ' them below.
        StrColWidth(5) = 0
        StrColWidth(6) = 300
        StrColWidth(7) = 50
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 50
        StrColWidth(13) = 0
        ' Uses the same test as the vendor column. A condition mentioning ToUnit gives that column
        ' width 0.
        If InStr(LCase(StrCond), "tounit") > 0 Then
            StrColWidth(14) = 0
        Else
            StrColWidth(14) = 100
        End If
        ' Val("") is 0, so the default empty type takes the Else branch. Only a value whose
        ' leading number is 2 picks the job-order query.
        If Val(type) = 2 Then
            ' This branch takes orders through tblTrimSpec and tblOrderDtl instead of a purchase
            ' header. It limits receipts to RecType 'J' or 'b' and returns constants for Vendor
            ' (''), VendorID (0), PoNo (0), PoType ('J') and PurNo ('').
            HelpQry = " Select Distinct Q.QcsNo,Q.Finyear,QcNo,convert(char(10),QcDt,103) as QcDt,'' as Vendor,0 as VendorID, Q.Remarks,R.Recsno,R.RecNo,convert(char(10),R.RecDt,103) as RecDt, " & _
                  " convert(char(10),R.DcDt,103) as DcDt,0 as PoNo,'J' as PoType, " & _
                  " '' as PurNo,O.companyID as ToUnit,C.Company from tblTrimqchdr Q,tblTrimRecHdr R,tblTrimSpec S,tblOrderDtl O, " & _
                  " tblGenMSt G,tblCompanyMst C Where Q.RecNo = R.RecNo And R.PoNo = S.OrderID " & _
                  " And R.RecType in ('J','b') And S.OrderID=O.OrderID And O.CompanyID=C.CompanyID " & StrCond & " Order by QcNo desc"
        Else
            ' Style 103 in CONVERT renders the dates as dd/mm/yyyy text, which is why the date
            ' fields below are read as trimmed strings. Both branches give the columns the same
            ' aliases and order, so the reading code below serves either query.
            HelpQry = " Select QcSNo,q.Finyear,QcNo,convert(char(10),QcDt,103) as QcDt,G.AccName as Vendor,G.AccID as VendorID,Q.Remarks,R.Recsno,R.RecNo,convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt,P.PoNo,PoType,P.PurNo,P.companyID as ToUnit,C.Company from tblTrimqchdr Q,tblTrimRecHdr R,tblTrimPurhdr P,tblGenMSt G,tblCompanyMst C " & _
                   " Where Q.RecNo = R.RecNo And R.PoNo = P.PONO And P.VendorId = G.AccID And P.CompanyID=C.CompanyID " & StrCond & " Order by QcNo Desc"

        End If
        frm = New frmHelp
        ' ShowDialog runs only when PopulateControls returns True. Otherwise HelpDT is inspected
        ' without the dialog being shown.
        If frm.PopulateControls(0, "Trim QC Help", 1, VB.Trim(DefText), True) Then frm.ShowDialog()
        frm.Dispose()
        Try
            ' With Option Strict Off, a nonzero row count converts to True. Only row 0 is read,
            ' and with no rows Ret is never set to True.
            If HelpDT.Rows.Count Then
                TrimQcHelp.Ret = True
                TrimQcHelp.QcSNo = Val(HelpDT.Rows(0).Item("QcsNo"))
                TrimQcHelp.QcNo = Val(HelpDT.Rows(0).Item("QcNO"))
                ' CStr on a DBNull value throws, so a NULL date lands in the Catch. Any fields
                ' already assigned keep their values while Ret is set to False.
                TrimQcHelp.QcDt = VB.Trim(CStr(HelpDT.Rows(0).Item("QcDt")))
                TrimQcHelp.DcDt = VB.Trim(CStr(HelpDT.Rows(0).Item("DcDt")))

                TrimQcHelp.RecDt = VB.Trim(CStr(HelpDT.Rows(0).Item("RecDt")))
                ' Vendor is read by position rather than name. Position 4 is the Vendor alias in
                ' both queries, so moving a column in either SELECT changes what lands here.
                TrimQcHelp.Vendor = VB.Trim(CStr(HelpDT.Rows(0).Item(4)))
                TrimQcHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                ' Position 6 is Q.Remarks in both SELECT lists.
                TrimQcHelp.Remarks = VB.Trim(CStr(HelpDT.Rows(0).Item(6)))
                TrimQcHelp.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                TrimQcHelp.RecsNo = Val(HelpDT.Rows(0).Item("RecsNo"))
                TrimQcHelp.RecNo = Val(HelpDT.Rows(0).Item("RecNo"))

                TrimQcHelp.PoType = VB.Trim(CStr(HelpDT.Rows(0).Item("PoType")))
                TrimQcHelp.PurNo = VB.Trim(CStr(HelpDT.Rows(0).Item("PurNo")))
                ' Val turns a non-numeric value into 0 instead of failing.
                TrimQcHelp.Tounit = Val(HelpDT.Rows(0).Item("ToUnit"))
                TrimQcHelp.Company = VB.Trim(CStr(HelpDT.Rows(0).Item("Company")))
            End If
        Catch ex As Exception
            TrimQcHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Looks up grey fabric receipts against purchase orders that are still open, using the same
    ''' sequence: set the column arrays and HelpQry, show frmHelp, then copy row 0 of HelpDT into a
    ''' FabGrType. StrCond is appended after the fixed join conditions and before ORDER BY.
    ''' </summary>
    Public Function GreyRecHelp(ByVal DefText As String, ByVal StrCond As String) As FabGrType
        Dim frm As frmHelp

        StrColName = New Object(17) {}
        StrColCap = New Object(17) {}
        StrColWidth = New Object(17) {}
        StrColName(0) = "RecsNo"
        StrColName(1) = "Finyear"
        StrColName(2) = "RecNO"
        StrColName(3) = "RecDt"
        StrColName(4) = "DcDt"
        StrColName(5) = "G.AccName"
        StrColName(6) = "VendorId"
        StrColName(7) = "Curr"
        StrColName(8) = "PurType"
        StrColName(9) = "PoType"
        StrColName(10) = "PoDt"
        StrColName(11) = "DelDt"
        StrColName(12) = "DCNO"
        StrColName(13) = "Remarks"
        StrColName(14) = "PurNo"
        StrColName(15) = "PONO"
        StrColName(16) = "toUnit"
        StrColName(17) = "Company"
        StrColCap(0) = "RecNo"
        StrColCap(1) = "FinYear"
        StrColCap(2) = "RecID"
        StrColCap(3) = "RecDt"
        StrColCap(4) = "DcDt"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorID"
        StrColCap(7) = "Curr"
        StrColCap(8) = "PurType"
        StrColCap(9) = "PoType"
        StrColCap(10) = "PoDt"
        StrColCap(11) = "DelDt"
        StrColCap(12) = "DCNO"
        StrColCap(13) = "Remarks"
        StrColCap(14) = "PurNo"
        StrColCap(15) = "PONO"
        StrColCap(16) = "Tounit"
        StrColCap(17) = "Company"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 200
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 50
        StrColWidth(13) = 0
        StrColWidth(14) = 100
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 100

        ' The joins to tblFabpurDtl and tblFabRecDtl give one row per detail line. DISTINCT folds
        ' these back to one row per receipt header. PoClose='N' keeps closed orders out, and the
        ' descending RecNo order puts the highest receipt numbers first.
        HelpQry = " Select distinct RecsNo,r.FinYear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt, convert(char(10),R.DcDt,103) as DcDt, " & _
                  " G.AccName as Vendor,  G.AccId as vendorId,P.Curr, " & _
                  " P.PurType, P.PoType,  convert(char(10),P.PODt,103) as PODt, " & _
                  " Convert(char(10),P.DelDt,103) as DelDt,R.DCNO,R.Remarks,P.PurNo,P.PONO,P.CompanyID as ToUnit,C.Company   " & _
                  " from tblFabPurHdr P,tblGenMst G,tblFabpurDtl F,tblFabRecHdr R ,tblFabRecDtl RD,tblCompanyMst C " & _
                  " Where G.AccID=P.VendorId And P.PoClose='N' and F.PONO=P.PONO  And RD.PONO=P.PONO And RD.REcNo=R.RecNo and C.CompanyID=P.CompanyID And RD.PONO=P.PONO " & StrCond & " Order by R.RecNO desc "

        frm = New frmHelp
        If frm.PopulateControls(0, "Grey Receipt Help", 1, VB.Trim(DefText), True) Then frm.ShowDialog()
        Try
            If HelpDT.Rows.Count Then
                GreyRecHelp.ret = True
                ' SRecNo keeps the receipt serial as trimmed text, unlike the numeric fields read
                ' through Val.
                GreyRecHelp.SRecNo = VB.Trim(CStr(HelpDT.Rows(0).Item("RecsNo")))
                GreyRecHelp.Finyear = Val(HelpDT.Rows(0).Item("Finyear"))
                GreyRecHelp.RecNo = Val(HelpDT.Rows(0).Item("RecNO"))
                GreyRecHelp.PurNo = VB.Trim(CStr(HelpDT.Rows(0).Item("PurNo")))
                GreyRecHelp.PoNo = Val(HelpDT.Rows(0).Item("PONO"))
                GreyRecHelp.PoDt = VB.Trim(CStr(HelpDT.Rows(0).Item("PoDt")))
                GreyRecHelp.DelDt = VB.Trim(CStr(HelpDT.Rows(0).Item("DelDt")))
                GreyRecHelp.DcDt = VB.Trim(CStr(HelpDT.Rows(0).Item("DcDt")))
                GreyRecHelp.RecDt = VB.Trim(CStr(HelpDT.Rows(0).Item("RecDt")))
                ' Position 5 is the Vendor alias in this SELECT.
                GreyRecHelp.Vendor = VB.Trim(CStr(HelpDT.Rows(0).Item(5)))
                GreyRecHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                GreyRecHelp.Curr = VB.Trim(CStr(HelpDT.Rows(0).Item("Curr")))
                GreyRecHelp.PurType = VB.Trim(CStr(HelpDT.Rows(0).Item("PurType")))
                GreyRecHelp.PoType = VB.Trim(CStr(HelpDT.Rows(0).Item("PoType")))
                GreyRecHelp.DcNo = VB.Trim(CStr(HelpDT.Rows(0).Item("DcNo")))
                GreyRecHelp.Remarks = VB.Trim(CStr(HelpDT.Rows(0).Item("Remarks")))
                ' The CompanyID of the purchase header is returned under the alias ToUnit.
                GreyRecHelp.ToUnit = Val(HelpDT.Rows(0).Item("ToUnit"))
                GreyRecHelp.Company = VB.Trim(CStr(HelpDT.Rows(0).Item("Company")))
            End If

        Catch ex As Exception
            GreyRecHelp.ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' A variant of the grey receipt lookup. It does not filter on PoClose and does not take
    ''' purchase details from the header. It returns constants for Curr (''), PurType ('R'), PoDt
    ''' and DelDt (''), and PurNo and PONO (0). Even so, only the first row of HelpDT is returned.
    ''' </summary>
    Public Function MultiGreyRecHelp(ByVal DefText As String, ByVal StrCond As String) As FabGrType
        Dim frm As frmHelp
        StrColName = New Object(18) {}
        StrColCap = New Object(18) {}
        StrColWidth = New Object(18) {}
        StrColName(0) = "RecsNo"
        StrColName(1) = "Finyear"
        StrColName(2) = "RecNO"
        StrColName(3) = "RecDt"
        StrColName(4) = "DcDt"
        StrColName(5) = "Vendor"
        StrColName(6) = "VendorId"
        StrColName(7) = "Curr"
        StrColName(8) = "PurType"
        StrColName(9) = "PoType"
        StrColName(10) = "PoDt"
        StrColName(11) = "DelDt"
        StrColName(12) = "DCNO"
        StrColName(13) = "Remarks"
        StrColName(14) = "PurNo"
        StrColName(15) = "PONO"
        StrColName(16) = "Tounit"
        StrColName(17) = "company"

        StrColCap(0) = "GRNo"
        StrColCap(1) = "Finyear"
        StrColCap(2) = "RecNO"
        StrColCap(3) = "RecDt"
        StrColCap(4) = "DcDt"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorID"
        StrColCap(7) = "Curr"
        StrColCap(8) = "PurType"
        StrColCap(9) = "PoType"
        StrColCap(10) = "PoDt"
        StrColCap(11) = "DelDt"
        StrColCap(12) = "DCNO"
        StrColCap(13) = "Remarks"
        StrColCap(14) = "PoNo"
        StrColCap(15) = "PONO"
        StrColCap(16) = "ToUnit"
        StrColCap(17) = "Company"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 50
        StrColWidth(4) = 50
        StrColWidth(5) = 150
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 100
        StrColWidth(13) = 100
        StrColWidth(14) = 100
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 150
        ' No space separates "C.CompanyID=P.CompanyID" from StrCond, so a non-empty StrCond must
        ' start with a space to stay valid SQL.
        HelpQry = " Select distinct R.RecSNo,R.Finyear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt, convert(char(10),R.DcDt,103) as DcDt, " & _
                  " G.AccName as Vendor,  G.AccId as vendorId,'' as Curr, " & _
                  " 'R' as PurType, P.PoType,  '' as PODt, " & _
                  " '' as DelDt,R.DCNO,R.Remarks,0 as PurNo,0 as PONO,C.CompanyID as ToUnit,C.Company   " & _
                  " from tblFabPurHdr P,tblOrderDtl Q,tblGenMst G,tblFabpurDtl F,tblFabRecHdr R ,tblFabRecDtl RD,tblCompanyMst C " & _
                  " Where G.AccID=P.VendorId And F.PONO=P.PONO  And RD.PONO=P.PONO And RD.REcNo=R.RecNo and C.CompanyID=P.CompanyID" & StrCond & " Order by R.RecNO desc "
        frm = New frmHelp
        ' Unlike the two lookups above, this call passes 1 as the first argument and an empty
        ' default text. DefText is not used anywhere in this function.
        If frm.PopulateControls(1, "Grey Receipt Help", 1, "", True) Then frm.ShowDialog()
        Try
            If HelpDT.Rows.Count Then
                MultiGreyRecHelp.ret = True
                ' Passing through Val and CStr turns the serial into plain digits. For example, "
                ' 0045" becomes 45 and then "45". Column lookup by name on a DataRow ignores case,
                ' so "REcSno" still finds the RecSNo column.
                MultiGreyRecHelp.SRecNo = CStr(Val(HelpDT.Rows(0).Item("REcSno")))
                MultiGreyRecHelp.Finyear = Val(HelpDT.Rows(0).Item("finyear"))
                MultiGreyRecHelp.RecNo = Val(HelpDT.Rows(0).Item("RecNO"))
                ' The query supplies 0 as PONO, so PoNo is always 0 here.
                MultiGreyRecHelp.PoNo = Val(HelpDT.Rows(0).Item("PONO"))
                MultiGreyRecHelp.PoDt = VB.Trim(CStr(HelpDT.Rows(0).Item("PoDt")))
                MultiGreyRecHelp.DelDt = VB.Trim(CStr(HelpDT.Rows(0).Item("DelDt")))
                MultiGreyRecHelp.DcDt = VB.Trim(CStr(HelpDT.Rows(0).Item("DcDt")))
                MultiGreyRecHelp.RecDt = VB.Trim(CStr(HelpDT.Rows(0).Item("RecDt")))
                MultiGreyRecHelp.Vendor = VB.Trim(CStr(HelpDT.Rows(0).Item("Vendor")))
                MultiGreyRecHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                MultiGreyRecHelp.Curr = VB.Trim(CStr(HelpDT.Rows(0).Item("Curr")))
                MultiGreyRecHelp.PurType = VB.Trim(CStr(HelpDT.Rows(0).Item("PurType")))
                MultiGreyRecHelp.PoType = VB.Trim(CStr(HelpDT.Rows(0).Item("PoType")))
                MultiGreyRecHelp.DcNo = VB.Trim(CStr(HelpDT.Rows(0).Item("DcNo")))
                MultiGreyRecHelp.Remarks = VB.Trim(CStr(HelpDT.Rows(0).Item("Remarks")))
                ' ToUnit comes from C.CompanyID, which the join ties to the purchase header's
                ' company.
                MultiGreyRecHelp.ToUnit = Val(HelpDT.Rows(0).Item("ToUnit"))
                MultiGreyRecHelp.Company = VB.Trim(CStr(HelpDT.Rows(0).Item("Company")))
            End If

        Catch ex As Exception
            ' An exception from any field conversion clears ret and shows the full exception text
            ' in a message box. The function then returns normally rather than passing the error
            ' up.
            MultiGreyRecHelp.ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
