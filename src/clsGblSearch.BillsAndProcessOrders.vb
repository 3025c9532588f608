Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic
Imports System.Data.OleDb

Partial Public Class clsGblSearch


    ''' <summary>
    ''' Single-select bill lookup. It fills the shared column arrays and HelpQry, opens frmHelp,
    ''' then maps the first row of HelpDT into a BillType. Type 0 queries the tblFab bill tables and
    ''' Type 1 the tblTrim bill tables. Any other value assigns nothing to HelpQry, so it keeps the
    ''' query left by the previous lookup.
    ''' </summary>
    Function BillHelp(ByVal DefText As String, ByVal Type As Long, ByVal StrCond As String) As BillType
        Dim BillTypeObj As BillType

        ' ReDim with upper bound 20 gives 21 slots (0 to 20) and drops the previous lookup's
        ' arrays. Slots 0 to 18 follow the SELECT order of both queries, slot 19 gets only a
        ' width, and slot 20 stays empty.
        ReDim StrColName(20)
        ReDim StrColCap(20)
        ReDim StrColWidth(20)

        ' BillSNo is the displayed bill number at width 100, while BillNo at index 2 has width 0.
        ' Both are read back below.
        StrColName(0) = "BillSNo" : StrColCap(0) = "BillNo" : StrColWidth(0) = 100
        StrColName(1) = "FinYear" : StrColCap(1) = "FinYear" : StrColWidth(1) = 0
        StrColName(2) = "BillNo" : StrColCap(2) = "BillNo" : StrColWidth(2) = 0
        StrColName(3) = "BillDt" : StrColCap(3) = "BillDt" : StrColWidth(3) = 100
        StrColName(4) = "PINO" : StrColCap(4) = "PINO" : StrColWidth(4) = 100
        StrColName(5) = "PIDT" : StrColCap(5) = "PIDt" : StrColWidth(5) = 100
        StrColName(6) = "Vendor" : StrColCap(6) = "Vendor" : StrColWidth(6) = 100
        StrColName(7) = "VendorID" : StrColCap(7) = "VendorID" : StrColWidth(7) = 0
        StrColName(8) = "PIAMt" : StrColCap(8) = "PIAmt" : StrColWidth(8) = 100
        StrColName(9) = "PaymentTerms" : StrColCap(9) = "PaymentTerms" : StrColWidth(9) = 0
        StrColName(10) = "Billamt" : StrColCap(10) = "BillAmt" : StrColWidth(10) = 100
        StrColName(11) = "AmtDiff" : StrColCap(11) = "AmtDiff" : StrColWidth(11) = 100
        StrColName(12) = "EnteredBy" : StrColCap(12) = "EnteredBy" : StrColWidth(12) = 100
        StrColName(13) = "UserID" : StrColCap(13) = "UserID" : StrColWidth(13) = 0
        StrColName(14) = "PassedBy" : StrColCap(14) = "PassedBy" : StrColWidth(14) = 50
        StrColName(15) = "CheckedBy" : StrColCap(15) = "CheckedBy" : StrColWidth(15) = 50
        StrColName(16) = "Remarks" : StrColCap(16) = "Remarks" : StrColWidth(16) = 0
        StrColName(17) = "Company" : StrColCap(17) = "Company" : StrColWidth(17) = 0
        StrColName(18) = "CompanyID" : StrColCap(18) = "CompanyID" : StrColWidth(18) = 0
        StrColWidth(19) = 0

        ' In both branches StrCond lands after the last join condition and before ORDER BY. It
        ' must therefore be empty or a whole condition starting with " And", and it must not carry
        ' its own ORDER BY.
        If Type = 0 Then
            ' CONVERT style 103 gives dd/mm/yyyy text, so BillDt and PIDt come back as strings,
            ' not dates. The inner joins to the bill, receipt and purchase detail tables produce
            ' one row per detail line and keep only bills that have such lines. DISTINCT collapses
            ' these rows to one per bill because no detail column is selected.
            HelpQry = " Select Distinct H.BillSNo,H.FinYear,H.BillNo,convert(varchar(10),BillDt,103) as BillDt, " & _
                      " PINO,convert(Varchar(10),PiDt,103) as PIDt,G.AccName as Vendor, " & _
                      " G.AccID as VendorID,PIAmt,PaymentTerms,Billamt,AmtDiff, " & _
                      " U.UserName as EnteredBy,U.UserID, " & _
                      " PassedBy, CheckedBy, H.Remarks, c.Company, c.companyID " & _
                      " from  tblFabBillPasshdR H,tblUserMst U,tblGenMst G,tblCompanyMst C , tblFabBillPassDtl BD,TblFabRecDtl R,tblFabPurhdr P " & _
                      " Where G.AccID = H.VendorID And C.CompanyID=H.CompanyID " & _
                      " And BD.BillNo=H.BillNo And BD.REcNo=r.RecNo And R.PoNo=P.PoNO " & _
                      " And U.UserID=H.EnterdBy " & StrCond & " order by H.BillNo Desc"
        ElseIf Type = 1 Then
            ' This branch selects the same column list over the trim tables. H.BillsNo differs
            ' from BillSNo only in case, and DataRow lookup by name ignores case, so the read-back
            ' of "BillSNo" serves both types.
            HelpQry = " Select Distinct H.BillsNo,H.Finyear,H.BillNo,convert(varchar(10),BillDt,103) as BillDt, " & _
                      " PINO, " & _
                      " convert(Varchar(10),PiDt,103) as PIDt,G.AccName as Vendor, " & _
                      " G.AccID as VendorID,PIAmt,PaymentTerms,Billamt,AmtDiff,  " & _
                      " U.UserName as EnteredBy,U.UserID, " & _
                      " PassedBy, CheckedBy, H.Remarks, c.Company, " & _
                      " c.companyID " & _
                      " from  tblTrimBillPasshdR H,tblUserMst U,tblGenMst G,tblCompanyMst C ,  tblTrimBillPassDtl BD,tblTrimREcDtl R,tblTrimPurhdr P " & _
                      " Where G.AccID = H.VendorID And C.CompanyID = H.CompanyID " & _
                      " And BD.BillNo=H.BillNo And BD.REcNo=r.RecNo And R.PoNo=P.PoNO " & _
                      " And U.UserID=H.EnterdBy " & StrCond & " " & _
                      " Order by H.BillNo Desc "

        End If
        ' The dialog opens only when PopulateControls returns True. HelpDT is read afterwards in
        ' either case.
        Dim FrmObj As New frmHelp
        If FrmObj.PopulateControls(0, "Bill Help", 1, Trim(DefText), True) = True Then FrmObj.ShowDialog()

        Try
            ' Only row 0 is read. With no rows nothing is assigned and BillTypeObj is returned as
            ' declared, so callers must test ret before using the other fields.
            If HelpDT.Rows.Count <> 0 Then
                BillTypeObj.ret = True
                ' Val turns non-numeric text into 0 instead of raising. Trim on a DBNull column
                ' raises an InvalidCastException, which ends in the Catch with the fields filled
                ' so far left in place.
                BillTypeObj.billsno = Val(HelpDT.Rows(0)("BillSNo"))
                BillTypeObj.BillNo = Val(HelpDT.Rows(0)("BillNo"))
                BillTypeObj.BillDt = Trim(HelpDT.Rows(0)("BillDt"))
                BillTypeObj.PINO = Val(HelpDT.Rows(0)("PINO"))
                BillTypeObj.PIDt = Trim(HelpDT.Rows(0)("PIDt"))
                BillTypeObj.Vendor = Trim(HelpDT.Rows(0)("Vendor"))
                BillTypeObj.VendorID = Val(HelpDT.Rows(0)("VendorID"))
                BillTypeObj.PIAmt = Val(HelpDT.Rows(0)("PIAmt"))
                BillTypeObj.PaymentTerms = Trim(HelpDT.Rows(0)("PaymentTerms"))
                BillTypeObj.BillAmt = Val(HelpDT.Rows(0)("Billamt"))
                BillTypeObj.AmtDiff = Val(HelpDT.Rows(0)("AmtDiff"))
                BillTypeObj.EnteredBy = Trim(HelpDT.Rows(0)("EnteredBy"))
                BillTypeObj.userId = Val(HelpDT.Rows(0)("UserID"))
                BillTypeObj.PassedBy = Trim(HelpDT.Rows(0)("PassedBy"))
                ' "CheckedBY" still finds the CheckedBy column because the name lookup ignores
                ' case.
                BillTypeObj.checkedBy = Trim(HelpDT.Rows(0)("CheckedBY"))
                BillTypeObj.remarks = Trim(HelpDT.Rows(0)("Remarks"))
                BillTypeObj.Company = Trim(HelpDT.Rows(0)("Company"))
                BillTypeObj.companyID = Val(HelpDT.Rows(0)("companyID"))
                BillTypeObj.remarks = Trim(HelpDT.Rows(0)("Remarks"))
            End If
        Catch ex As Exception
            ' The full exception text is shown to the user, and the partly filled object is still
            ' returned below.
            BillTypeObj.ret = False
            MsgBox(ex.ToString)
        End Try


        Return BillTypeObj


    End Function


#Region "ProcPo"
    ''' <summary>
    ''' Single-select lookup of process purchase orders, built the same way as BillHelp. Type 0
    ''' reads tblPurProchdr joined to order detail, and Type 1 reads tblProdPurProchdr without the
    ''' order join. Any other value reuses the previous HelpQry.
    ''' </summary>
    Function ProcPoHelp(ByVal DefText As String, ByVal Type As Long, ByVal StrCond As String) As ProcPoType
        Dim ProcPoTypeObj As ProcPoType

        ReDim StrColName(20)
        ReDim StrColCap(20)
        ReDim StrColWidth(20)

        ' PurNo is the displayed number. PoNo has width 0 and is the key used in ORDER BY and in
        ' the read-back.
        StrColName(0) = "PurNo" : StrColCap(0) = "PONo" : StrColWidth(0) = 50
        StrColName(1) = "PoNo" : StrColCap(1) = "PoNo" : StrColWidth(1) = 0
        StrColName(2) = "PODt" : StrColCap(2) = "PoDt" : StrColWidth(2) = 100
        StrColName(3) = "DelDt" : StrColCap(3) = "DelDt" : StrColWidth(3) = 100
        ' Entries 4, 8 and 12 hold table-qualified names (g.Accname, M.ProdName, P.Amount), while
        ' the query aliases them Vendor, Process and Amount. The read-back takes these three by
        ' position, so they must stay at SELECT positions 4, 8 and 12.
        StrColName(4) = "g.Accname" : StrColCap(4) = "Vendor" : StrColWidth(4) = 100
        StrColName(5) = "VendorID" : StrColCap(5) = "VendorID" : StrColWidth(5) = 0
        StrColName(6) = "Company" : StrColCap(6) = "Company" : StrColWidth(6) = 100
        StrColName(7) = "CompanyID" : StrColCap(7) = "CompanyID" : StrColWidth(7) = 0
        StrColName(8) = "M.ProdName" : StrColCap(8) = "Process" : StrColWidth(8) = 100
        StrColName(9) = "ProcessID" : StrColCap(9) = "ProcessID" : StrColWidth(9) = 0
        StrColName(10) = "RefNo" : StrColCap(10) = "RefNo" : StrColWidth(10) = 100
        StrColName(11) = "Deliverto" : StrColCap(11) = "DeliverTo" : StrColWidth(11) = 100
        StrColName(12) = "P.Amount" : StrColCap(12) = "Amount" : StrColWidth(12) = 100
        StrColName(13) = "ProcessDesc" : StrColCap(13) = "ProcessDesc" : StrColWidth(13) = 50
        StrColName(14) = "Remarks" : StrColCap(14) = "Remarks" : StrColWidth(14) = 0
        StrColName(15) = "Approved" : StrColCap(15) = "Approved" : StrColWidth(15) = 0

        ' The join to tblOrderDtl keeps only POs whose detail lines carry an OrderID found there.
        ' DISTINCT then gives one row per PO. StrCond comes just before ORDER BY and must start
        ' with " and".
        If Type = 0 Then
            HelpQry = " Select Distinct P.PurNo,P.PoNo,convert(varchar(10),P.PoDt,103) as PoDT, " & _
                        " Convert(varchar(10),P.DelDt,103) as DelDt, " & _
                        " G.AccName as Vendor,G.AccId as VendorId, " & _
                        " C.Company,C.companyId,M.ProdName as Process,P.ProcessID, " & _
                        " RefNo,P.Deliverto,P.Amount,P.ProcessDesc,P.Remarks,P.Approved " & _
                        " from  tblPurProchdr P,tblPurProcDtl D,tblOrderDtl O,tblGenMst G, " & _
                        " tblProdProcessMst M,tblCompanyMst C" & _
                        " Where P.PoNo=d.PoNo and O.OrderID=D.OrderID " & _
                        " And G.AccID=p.VendorID And M.ProdProcessID=P.ProcessID And C.CompanyID=P.CompanyID " & StrCond & " Order by P.PoNo desc"
        ElseIf Type = 1 Then
            ' These are the same columns as Type 0 over the production tables. Without the order
            ' join, any PO with at least one detail line qualifies.
            HelpQry = " Select Distinct P.PurNo,P.PoNo,convert(varchar(10),P.PoDt,103) as PoDT, " & _
                        " Convert(varchar(10),P.DelDt,103) as DelDt, " & _
                        " G.AccName as Vendor,G.AccId as VendorId, " & _
                        " C.Company,C.companyId,M.ProdName as Process,P.ProcessID, " & _
                        " RefNo,P.Deliverto,P.Amount,P.ProcessDesc,P.Remarks,P.Approved " & _
                        " from  tblProdPurProchdr P,tblProdPurProcDtl D,tblGenMst G, " & _
                        " tblProdProcessMst M,tblCompanyMst C" & _
                        " Where P.PoNo=d.PoNo  " & _
                        " And G.AccID=p.VendorID And M.ProdProcessID=P.ProcessID And C.CompanyID=P.CompanyID " & StrCond & " Order by P.PoNo desc"
        End If
        Dim FrmObj As New frmHelp
        If FrmObj.PopulateControls(0, "Job Work Help", 1, Trim(DefText), True) = True Then FrmObj.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then

                ProcPoTypeObj.Ret = True

                ProcPoTypeObj.PurNo = Val(HelpDT.Rows(0)("Purno"))
                ProcPoTypeObj.PoNo = Val(HelpDT.Rows(0)("PONo"))
                ProcPoTypeObj.PoDt = Trim(HelpDT.Rows(0)("PODt"))
                ProcPoTypeObj.DelDt = Trim(HelpDT.Rows(0)("DelDt"))
                ' Position 4 is the Vendor alias, 8 is Process and 12 is Amount in both queries.
                ProcPoTypeObj.vendor = Trim(HelpDT.Rows(0)(4))
                ProcPoTypeObj.vendorId = Val(HelpDT.Rows(0)("VendorId"))
                ProcPoTypeObj.Company = Trim(HelpDT.Rows(0)("company"))
                ProcPoTypeObj.CompanyId = Val(HelpDT.Rows(0)("companyId"))
                ProcPoTypeObj.Process = Trim(HelpDT.Rows(0)(8))
                ProcPoTypeObj.ProcessId = Val(HelpDT.Rows(0)("ProcessID"))
                ProcPoTypeObj.RefNo = Trim(HelpDT.Rows(0)("RefNo"))
                ProcPoTypeObj.Deliverto = Trim(HelpDT.Rows(0)("DeliverTo"))
                ' Amount goes through Trim rather than Val, so it is taken from the row as text.
                ProcPoTypeObj.Amount = Trim(HelpDT.Rows(0)(12))
                ProcPoTypeObj.ProcessDesc = Trim(HelpDT.Rows(0)("ProcessDesc"))
                ProcPoTypeObj.Remarks = Trim(HelpDT.Rows(0)("Remarks"))
                ProcPoTypeObj.Approved = Trim(HelpDT.Rows(0)("Approved"))

            End If
        Catch ex As Exception
            ProcPoTypeObj.Ret = False
            MsgBox(ex.ToString)
        End Try

        Return ProcPoTypeObj
    End Function
#End Region

#Region "DcOut"
    ''' <summary>
    ''' Single-select lookup of DcOut headers. Type 0 reads the tblProcDcOut tables linked to
    ''' tblPurProchdr, and Type 1 reads the tblProdDcOut tables linked to tblProdPurProchdr. Any
    ''' other value reuses the previous HelpQry. The chosen first row is mapped into a DCOUTTYPE.
    ''' </summary>
    Function DcOutHelp(ByVal DefText As String, ByVal Type As Long, ByVal StrCond As String) As DCOUTTYPE
        Dim dcoutTypeObj As DCOUTTYPE

        ReDim StrColName(20)
        ReDim StrColCap(20)
        ReDim StrColWidth(20)

        ' DcOutNo at index 0 has width 0. sDcOutNo at index 1 is the displayed number and carries
        ' the same caption.
        StrColName(0) = "DcOutNo" : StrColCap(0) = "DcOutNo" : StrColWidth(0) = 0
        StrColName(1) = "sDcOutNo" : StrColCap(1) = "DcOutNo" : StrColWidth(1) = 100
        StrColName(2) = "DcOutDt" : StrColCap(2) = "DcOutDt" : StrColWidth(2) = 100
        StrColName(3) = "Process" : StrColCap(3) = "Process" : StrColWidth(3) = 100
        StrColName(4) = "ProcessID" : StrColCap(4) = "ProcessID" : StrColWidth(4) = 0
        StrColName(5) = "Vendor" : StrColCap(5) = "Vendor" : StrColWidth(5) = 100
        StrColName(6) = "VendorID" : StrColCap(6) = "VendorID" : StrColWidth(6) = 0
        StrColName(7) = "Company" : StrColCap(7) = "Company" : StrColWidth(7) = 100
        StrColName(8) = "CompanyID" : StrColCap(8) = "CompanyID" : StrColWidth(8) = 0
        StrColName(9) = "Remarks" : StrColCap(9) = "Remarks" : StrColWidth(9) = 100
        StrColName(10) = "UnitName" : StrColCap(10) = "UnitName" : StrColWidth(10) = 100
        ' TypeID is captioned UnitID and is stored in the UnitID field. Together with Type it
        ' forms the key into KPurchaseUnit.
        StrColName(11) = "TypeID" : StrColCap(11) = "UnitID" : StrColWidth(11) = 0
        StrColName(12) = "Type" : StrColCap(12) = "Type" : StrColWidth(12) = 0

        ' StrCond sits in the middle of the WHERE, between the company join and the vendor,
        ' process and unit joins, so it must start with " and". The unit join matches both
        ' U.TypeID=H.CurrUnit and U.Type=H.CType, so a header with no matching unit row is not
        ' listed.
        If Type = 0 Then
            HelpQry = " SElect Distinct H.DCOutNo,SDcOutNo,Convert(Varchar(10),H.DcOutDT,103) as DcOutDt, " & _
                      " M.ProdName as Process, " & _
                      " H.ProcessID,G.AccName as Vendor,G.AccID as VendorID, " & _
                      " C.Company, C.CompanyID, H.Remarks,U.UnitName,U.TypeID,U.Type " & _
                      " from tblProcDcOutHdr H,tblPurProchdr P,tblProcDcOutDtl D, " & _
                      " tblCompanyMst C,tblGenMst G,tblProdProcessMSt M,KPurchaseUnit U " & _
                      " Where P.PoNo = D.PoNo And H.DcOutNo = D.DcOutNo And C.CompanyID = P.CompanyID " & _
                      StrCond & " and G.AccID=H.VendorID And M.ProdProcessID=H.ProcessID And U.TypeID=H.CurrUnit and U.Type=H.CType " & _
                      " order by H.DcOutNo Desc"

        ElseIf Type = 1 Then
            ' This branch adds tblProdPurProcDtl PH joined on PoNo, so only POs with production
            ' detail lines qualify. DISTINCT removes the duplicate rows this join creates.
            HelpQry = " SElect Distinct H.DCOutNo,SDcOutNo,Convert(Varchar(10),H.DcOutDT,103) as DcOutDt, " & _
                      " M.ProdName as Process, " & _
                      " H.ProcessID,G.AccName as Vendor,G.AccID as VendorID, " & _
                      " C.Company, C.CompanyID, H.Remarks,U.UnitName,U.TypeID,U.Type " & _
                      " from tblProdDcOutHdr H,tblProdPurProchdr P,tblProdDcOutDtl D,tblProdPurProcDtl PH, " & _
                      " tblCompanyMst C,tblGenMst G,tblProdProcessMSt M,KPurchaseUnit U " & _
                      " Where P.PoNo = D.PoNo And H.DcOutNo = D.DcOutNo And C.CompanyID = P.CompanyID " & _
                      StrCond & " and G.AccID=H.VendorID And M.ProdProcessID=H.ProcessID And Ph.PoNo=P.PoNo And U.TypeID=H.CurrUnit and U.Type=H.CType order by H.DcOutNo Desc"

        End If
        Dim FrmObj As New frmHelp
        If FrmObj.PopulateControls(1, "DCOUT Help", 1, Trim(DefText), True) = True Then FrmObj.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                dcoutTypeObj.Ret = True
                dcoutTypeObj.DcOutNo = Val(HelpDT.Rows(0)("DcOutNo"))
                ' SDcOutNo goes through Val, so text with trailing non-digits yields only its
                ' leading number; for example, "12A" gives 12.
                dcoutTypeObj.SDcOutNo = Val(HelpDT.Rows(0)("SDcOutNo"))
                dcoutTypeObj.DcOutDt = Trim(HelpDT.Rows(0)("DcOutDt"))
                dcoutTypeObj.Process = Trim(HelpDT.Rows(0)("Process"))
                dcoutTypeObj.ProcessID = Val(HelpDT.Rows(0)("ProcessID"))
                dcoutTypeObj.Vendor = Trim(HelpDT.Rows(0)("Vendor"))
                dcoutTypeObj.VendorID = Val(HelpDT.Rows(0)("VendorID"))
                dcoutTypeObj.Company = Trim(HelpDT.Rows(0)("Company"))
                dcoutTypeObj.CompanyID = Val(HelpDT.Rows(0)("CompanyID"))
                dcoutTypeObj.Remarks = Trim(HelpDT.Rows(0)("Remarks"))
                dcoutTypeObj.UnitName = Trim(HelpDT.Rows(0)("UnitName"))
                dcoutTypeObj.UnitID = Val(HelpDT.Rows(0)("TypeID"))
                dcoutTypeObj.Type = Trim(HelpDT.Rows(0)("Type"))
            End If
        Catch ex As Exception
            ' As in the other lookups, Ret becomes False and the exception text is shown. Fields
            ' set before the failure remain in the returned object.
            dcoutTypeObj.Ret = False
            MsgBox(ex.ToString)
        End Try

        Return dcoutTypeObj

    End Function
#End Region


End Class
