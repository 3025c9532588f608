Partial Public Class clsGblSearch

    ''' <summary>
    ''' Builds a lookup over open fabric purchase orders and shows it through frmHelp. It then
    ''' copies the first row of the shared HelpDT into a FabPOType. When HelpDT has no rows the
    ''' structure keeps its defaults, so Ret is False.
    ''' </summary>
    Public Function RecFabPOHelp(ByVal DefText As String, ByVal StrCond As String) As FabPOType
        ' StrColName, StrColCap and StrColWidth are shared by every lookup. Each call
        ' re-dimensions them to 11 entries (0 to 10) and must fill all three before frmHelp is
        ' created.
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)
        ' Index i of the three arrays describes the same column, following the order of the select
        ' list in HelpQry.
        StrColName(0) = "PurNo"
        StrColName(1) = "FinYear"
        StrColName(2) = "H.PONO"
        StrColName(3) = "PODt"
        StrColName(4) = "DelDt"
        StrColName(5) = "G.AccName"
        StrColName(6) = "VendorId"
        StrColName(7) = "PoType"
        StrColName(8) = "companyID"
        StrColName(9) = "Company"
        StrColName(10) = "ToUnit"
        StrColCap(0) = "PoNo"
        StrColCap(1) = "FinYear"
        StrColCap(2) = "PONO"
        StrColCap(3) = "PODT"
        StrColCap(4) = "DelDt"
        StrColCap(5) = "AccName"
        StrColCap(6) = "AccId"
        StrColCap(7) = "POType"
        StrColCap(8) = "companyID"
        StrColCap(9) = "Company"
        StrColCap(10) = "Tounit"
        ' A width of 0 hides a column. The hidden ids still come back in HelpDT for the reads
        ' below.
        StrColWidth(0) = 80
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        ' When the caller already filters by account, the vendor name column is hidden. For
        ' example, StrCond " And G.AccId=7" contains "accid", so width 5 becomes 0.
        ' CompareMethod.Text already makes the match case-insensitive.
        If InStr(LCase(StrCond), "accid", CompareMethod.Text) > 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 200
        End If
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        ' Any "tounit" in the condition hides the Company column at index 9, not the ToUnit column
        ' at 10, which is always hidden.
        If InStr(StrCond, "tounit", CompareMethod.Text) > 0 Then
            StrColWidth(9) = 0
        Else
            StrColWidth(9) = 100
        End If
        StrColWidth(10) = 0

        Dim RFOBJ As FabPOType
        Dim frmH As frmHelp
        Dim Ret As Boolean
        ' StrCond is pasted between the last join and ORDER BY, so a non-empty condition must
        ' begin with " And" and must not carry its own ORDER BY. Style 103 in CONVERT gives the
        ' dates as dd/mm/yyyy text.
        HelpQry = " Select Distinct PurNo,FinYear,H.PONO,convert(char(10),H.PODt,103) as PODt, Convert(char(10),H.DelDt,103) as DelDt,G.AccName as Vendor,G.AccId as VendorID,PoType,c.companyID,c.Company,H.TOUnit  from tblGenMSt G ,tblFabPurHdr H,tblFabPurDtl D,tblCompanyMst C,KPurchaseUnit U,tblFabSpec S  Where G.AccID=H.VendorID And D.PONO=H.PONO And H.PoClose='N' and C.CompanyID=H.CompanyID And D.SpNo=S.SpNo And U.TypeID=H.ToUnit and U.Type=H.Type  " & StrCond & " Order by H.PONO desc"
        frmH = New frmHelp
        ' The dialog opens only when PopulateControls returns True. Otherwise HelpDT is read as it
        ' already stands.
        Ret = frmH.PopulateControls(0, "Fabric Purchase Help", 1, Trim(DefText), True)
        If Ret = True Then
            frmH.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before the fields. If a later read throws, the Catch shows the
                ' message and the caller still gets Ret True with only the fields set up to that
                ' point.
                RFOBJ.Ret = True
                RFOBJ.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                RFOBJ.Finyear = Val(HelpDT.Rows(0).Item("FinYEar"))
                ' Index 2 is H.PONO, and index 5 below is AccName aliased as Vendor. These two are
                ' read by position, while the others are read by alias.
                RFOBJ.PONO = Val(HelpDT.Rows(0).Item(2))
                RFOBJ.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                RFOBJ.DelDt = Trim(HelpDT.Rows(0).Item("DelDt"))
                RFOBJ.Vendor = Trim(HelpDT.Rows(0).Item(5))
                RFOBJ.vendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                RFOBJ.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                RFOBJ.Company = Trim(HelpDT.Rows(0).Item("Company"))
                RFOBJ.CompanyId = Val(HelpDT.Rows(0).Item("CompanyID"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return RFOBJ
    End Function
    ''' <summary>
    ''' Lists fabric purchase orders with their vendor and any linked process PO, and returns the
    ''' chosen row as a FabPOType. blnPoClose, True by default, limits the list to open orders.
    ''' </summary>
    Public Function FabPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As FabPOType
        ReDim StrColName(16)
        ReDim StrColCap(16)
        ReDim StrColWidth(16)
        StrColName(0) = "P.PurNo"
        StrColName(1) = "FinYear"
        StrColName(2) = "P.PoNo"
        StrColName(3) = "P.PODt"
        StrColName(4) = "P.DelDt"
        StrColName(5) = "P.Reference"
        StrColName(6) = "AccName"
        StrColName(7) = "AccID"
        StrColName(8) = "P.Curr"
        StrColName(9) = "PP.Purno"
        StrColName(10) = "ProcessPoNo"
        StrColName(11) = "P.Source"
        StrColName(12) = "PurType"
        StrColName(13) = "PoType"
        StrColName(14) = "CompanyID"
        StrColName(15) = "Company"
        StrColCap(0) = "PO No"
        StrColCap(1) = "FinYear"
        StrColCap(2) = "Po No"
        StrColCap(3) = "PO Date"
        StrColCap(4) = "Del Date"
        StrColCap(5) = "Reference"
        StrColCap(6) = "Vendor"
        StrColCap(7) = "VendorId"
        StrColCap(8) = "Curr"
        StrColCap(9) = "ProcessPurNo"
        StrColCap(10) = "ProcessPO"
        StrColCap(11) = "Source"
        StrColCap(12) = "PurType"
        StrColCap(13) = "POType"
        StrColCap(14) = "CompanyID"
        StrColCap(15) = "company"
        StrColWidth(0) = 50
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 150
        StrColWidth(4) = 200
        StrColWidth(5) = 200
        Dim POObj As FabPOType
        Dim frmH As frmHelp
        Dim Ret As Boolean
        ' With CompareMethod.Text the mixed-case "acciD" still matches, so any account filter
        ' hides the vendor name at index 6.
        If InStr(LCase(StrCond), "acciD", CompareMethod.Text) > 0 Then
            StrColWidth(6) = 0
        Else
            StrColWidth(6) = 300
        End If
        StrColWidth(7) = 0
        StrColWidth(8) = 100
        StrColWidth(9) = 200
        StrColWidth(10) = 0
        StrColWidth(11) = 100
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        ' Only the exact text "c.companyid" hides the Company column. A filter written on
        ' P.CompanyID leaves it shown.
        If InStr(LCase(StrCond), "c.companyid", CompareMethod.Text) > 0 Then
            StrColWidth(15) = 0
        Else
            StrColWidth(15) = 100
        End If
        ' The open-order filter is appended to StrCond, so it lands inside the WHERE clause before
        ' ORDER BY.
        If blnPoClose = True Then
            StrCond &= " and P.PoClose='N'"
        End If
        ' StrCond is joined straight after P.ProcessPoNo with no space, so a condition must begin
        ' with a space. The legacy =* operator is an outer join that keeps every P row. When no PP
        ' row matches, isnull turns ProcessPurNo into 0.
        HelpQry = " Select Distinct P.PurNo as PurNo,P.Finyear as Finyear,P.PoNo as PoNO,convert(char(10),P.PODt,103) as PODt,Convert(char(10),P.DelDt,103) as DelDt,  P.Reference,G.AccName,G.AccId,P.Curr,isnull(PP.PurNo,0) as ProcessPurNo,  isnull(P.ProcessPoNo,0) as ProcessPoNo, P.Source, P.PurType, P.PoType,C.CompanyID,C.Company  from tblFabPurHdr P,tblOrderDtl Q,tblGenMst G,tblFabSpec S,tblFabpurDtl F,tblCompanyMst C,tblFabPurhdr PP  Where G.AccID=P.VendorId And F.PONO=P.PONO  And S.SPNo=F.SPNO And C.CompanyID=P.CompanyID And PP.PoNo=*P.ProcessPoNo" & StrCond & " Order by P.PONO desc "
        frmH = New frmHelp
        Ret = frmH.PopulateControls(0, "Fabric Purchase Help", 1, DefText, True)
        If Ret = True Then frmH.ShowDialog()
        Try
            ' Fields are read partly by index and partly by name. The indexes must follow the
            ' select list, where 9 is ProcessPurNo and 11 is Source.
            If HelpDT.Rows.Count <> 0 Then
                POObj.Ret = True
                POObj.PurNo = Trim(HelpDT.Rows(0).Item(0))
                POObj.Finyear = Val(HelpDT.Rows(0).Item("FinYear"))
                POObj.PONO = Val(HelpDT.Rows(0).Item(2))
                POObj.PoDt = Trim(HelpDT.Rows(0).Item(3))
                POObj.DelDt = Trim(HelpDT.Rows(0).Item(4))
                POObj.Reference = Trim(HelpDT.Rows(0).Item(5))
                POObj.Vendor = Trim(HelpDT.Rows(0).Item("AccName"))
                POObj.vendorId = Val(HelpDT.Rows(0).Item("AccId"))
                POObj.Curr = Trim(HelpDT.Rows(0).Item(8))
                ' ProcessPurNo is converted with Val and ProcessPoNo is trimmed as text. isnull in
                ' the query gives 0 for either one when its value is null.
                POObj.ProcessPurNo = Val(HelpDT.Rows(0).Item(9))
                POObj.ProcessPoNo = Trim(HelpDT.Rows(0).Item("ProcessPoNo"))
                POObj.Source = Trim(HelpDT.Rows(0).Item(11))
                POObj.PurType = Trim(HelpDT.Rows(0).Item("PurType"))
                POObj.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return POObj
    End Function
    ''' <summary>
    ''' Result of GTrimPOHelp. Ret is True only when HelpDT held a row.
    ''' </summary>
    Structure TrimPoHelp
        Dim Ret As Boolean
        Dim PurNo As String
        Dim Pono As Long
        Dim Podt As String
        Dim DelDt As String
        Dim Vendor As String
        Dim Vendorid As Long
        Dim CompanyId As Long
        Dim Company As String
    End Structure
    ''' <summary>
    ''' Trim counterpart of FabPOHelp. It lists trim purchase orders with vendor and company and
    ''' returns the chosen row as a TrimPoHelp.
    ''' </summary>
    Public Function GTrimPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As TrimPoHelp
        ReDim StrColName(7)
        ReDim StrColCap(7)
        ReDim StrColWidth(7)
        StrColName(0) = "PH.PONO"
        StrColName(1) = "PH.PurNo"
        StrColName(2) = "G.AccName"
        StrColName(3) = "PH.VendorId"
        StrColName(4) = "PH.PoDt"
        StrColName(5) = "PH.DelDt"
        StrColName(6) = "C.CompanyID"
        StrColName(7) = "Company"
        StrColCap(0) = "PONO"
        StrColCap(1) = "PurNo"
        StrColCap(2) = "Vendor"
        StrColCap(3) = "Vendorid"
        StrColCap(4) = "PoDt."
        StrColCap(5) = "DelDt."
        StrColCap(6) = "CompanyID"
        StrColCap(7) = "Company"
        StrColWidth(0) = 0
        StrColWidth(1) = 150

        ' Hides the vendor column when the condition mentions g.accid. A filter on PH.Vendorid
        ' does not contain that text, so the column stays shown.
        If InStr(LCase(StrCond), LCase("g.accid"), CompareMethod.Text) > 0 Then
            StrColWidth(2) = 0
        Else
            StrColWidth(2) = 200
        End If
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        ' Any "company" in the condition hides the Company column, so " And C.CompanyID=2" hides
        ' it.
        If InStr(LCase(StrCond), "company", CompareMethod.Text) > 0 Then
            StrColWidth(7) = 0
        Else
            StrColWidth(7) = 100
        End If
        ' The added filter uses PH, the alias of the trim header in this query.
        If blnPoClose = True Then
            StrCond += " and PH.PoClose='N'"
        End If
        ' PoDt and DelDt are not run through CONVERT here. They come back as the string form of
        ' the date values rather than dd/mm/yyyy text.
        HelpQry = "select Distinct PH.Pono,Ph.PurNo,G.AccName,PH.Vendorid,PH.Podt,PH.Deldt,C.CompanyID,C.Company from tbltrimpurhdr as PH,tblgenMst as G,tblTrimPurDtl PD,tblCompanyMst C where PH.Vendorid=G.Accid And PD.PONO=PH.PONO and C.CompanyID=PH.CompanyID" & StrCond & " Order by Ph.Pono Desc"
        Dim TrimPOObj As TrimPoHelp
        Dim frmH As frmHelp
        Dim Ret As Boolean
        frmH = New frmHelp
        ' Unlike the fabric lookups in this class, 1 is passed as the first argument.
        Ret = frmH.PopulateControls(1, "Trim Purchase Help", 1, DefText, True)
        If Ret = True Then frmH.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                TrimPOObj.Ret = True
                ' Every field is read by index in select order: 0 Pono, 1 PurNo, 2 AccName, 3
                ' Vendorid, 4 Podt, 5 Deldt, 6 CompanyID, 7 Company.
                TrimPOObj.PurNo = Trim(HelpDT.Rows(0).Item(1))
                TrimPOObj.Pono = Val(HelpDT.Rows(0).Item(0))
                TrimPOObj.Podt = Trim(HelpDT.Rows(0).Item(4))
                TrimPOObj.DelDt = Trim(HelpDT.Rows(0).Item(5))
                TrimPOObj.Vendor = Trim(HelpDT.Rows(0).Item(2))
                TrimPOObj.Vendorid = Val(HelpDT.Rows(0).Item(3))
                TrimPOObj.CompanyId = Val(HelpDT.Rows(0).Item(6))
                TrimPOObj.Company = Trim(HelpDT.Rows(0).Item(7))
            Else
                TrimPOObj.Ret = False
            End If
        Catch EX As Exception
            MsgBox(EX.ToString, MsgBoxStyle.Information, "Trims Po Help")
        End Try
        Return TrimPOObj
    End Function

    ''' <summary>
    ''' Lists fabric goods receipts and returns the chosen one as a FabGrType. Type "J" switches to
    ''' a query over receipts tied to orders. Any other value, including the default "", uses the
    ''' purchase-order query.
    ''' </summary>
    Public Function FabRecHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal Type As String = "") As FabGrType
        ReDim StrColName(17)
        ReDim StrColCap(17)
        ReDim StrColWidth(17)
        StrColName(0) = "RecSNo"
        StrColName(1) = "Finyear"
        StrColName(2) = "R.RecNO"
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
        StrColName(16) = "ToUnit"
        StrColName(17) = "company"
        StrColCap(0) = "Gr No"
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
        StrColCap(14) = "PurNo"
        StrColCap(15) = "PONO"
        StrColCap(16) = "ToUnit"
        StrColCap(17) = "Company"
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 150
        StrColWidth(4) = 100
        ' An account filter hides the vendor column at index 5, as in the other lookups.
        If InStr(LCase(StrCond), "accid", CompareMethod.Text) > 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 100
        End If
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 50
        StrColWidth(13) = 0
        StrColWidth(14) = 100
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        ' A "tounit" filter hides Company at index 17, not ToUnit at 16, which is always hidden.
        If InStr(LCase(StrCond), "tounit", CompareMethod.Text) > 0 Then
            StrColWidth(17) = 0
        Else
            StrColWidth(17) = 100
        End If
        Dim FBT As FabGrType
        Dim frmH As frmHelp
        Dim Ret As Boolean
        ' Both branches select the same column names in the same order, so the name-based reads
        ' below work for either query.
        If Type = "J" Then
            ' Receipts of type J or B are read without a purchase order. Vendor, currency and PO
            ' fields are filled with blanks or 0, PoType is the literal 'J', and ToUnit is the
            ' order's CompanyID.
            HelpQry = " Select Distinct R.RecsNo,R.Finyear,r.RecNo,convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt, " &
                " '' as Vendor,0 as vendorId,'' as Curr,'' as PurType, 'J' as PoType,'' as PODt,'' as DelDt,R.DCNO,R.Remarks as Remarks,'' as PurNo,R.PONO,q.CompanyID as ToUnit,C.Company " &
                " from tblfabrechdr R,tblFabRecDtl RD,tblFabspec S,tblOrderDtl Q,tblcompanyMst c " &
                " Where RecType in ('J','B') And r.RecNo=Rd.Recno And RD.PoSlNo=s.SPNo And R.PoNo=Q.OrderId   And c.CompanyID=Q.CompanyID And Q.OrderID=s.OrderID " & StrCond & " Order by R.recno desc"
        Else
            ' Here ToUnit is the purchase header's CompanyID, and only receipts against open POs
            ' (PoClose='N') are listed.
            HelpQry = " Select distinct RecSno,R.Finyear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt, " &
                " G.AccName as Vendor,G.AccId as vendorId,P.Curr, " &
                " P.PurType, P.PoType,convert(char(10),P.PODt,103) as PODt,Convert(char(10),P.DelDt,103) as DelDt,R.DCNO,R.Remarks as Remarks,P.PurNo,R.PONO,P.CompanyID as ToUnit,C.Company  " &
                " from tblFabPurHdr P,tblOrderDtl Q,tblGenMst G,tblFabSpec S,tblFabpurDtl F,tblFabRecHdr R,tblFabRecDtl RD,tblCompanyMst C " &
                " Where G.AccID=P.VendorId And P.PoClose='N' and F.PONO=P.PONO And F.SPNO=S.SPNO And RD.PONO=P.PONO And R.REcNo=RD.RecNo And C.companyID = P.CompanyID" & StrCond & " Order by R.RecNO desc "
        End If
        frmH = New frmHelp
        Ret = frmH.PopulateControls(0, "Fabric Receipt Help", 1, Trim(DefText), True)
        If Ret = True Then frmH.ShowDialog()
        Try

            ' Only row 0 is read. An empty table leaves FBT at its defaults with ret False.
            If HelpDT.Rows.Count <> 0 Then
                FBT.ret = True
                FBT.SRecNo = Trim(HelpDT.Rows(0).Item("RecSno"))
                FBT.Finyear = Val(HelpDT.Rows(0).Item("Finyear"))
                FBT.RecNo = Val(HelpDT.Rows(0).Item(2))
                FBT.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                FBT.PoNo = Val(HelpDT.Rows(0).Item("PONO"))
                FBT.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                FBT.DelDt = Trim(HelpDT.Rows(0).Item("DelDt"))
                FBT.DcDt = Trim(HelpDT.Rows(0).Item("DcDt"))
                FBT.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                ' Index 5 is the column aliased Vendor in both queries.
                FBT.Vendor = Trim(HelpDT.Rows(0).Item(5))
                FBT.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                FBT.Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                FBT.PurType = Trim(HelpDT.Rows(0).Item("PurType"))
                FBT.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                FBT.DcNo = Trim(HelpDT.Rows(0).Item("DcNo"))
                FBT.Remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                FBT.Company = Trim(HelpDT.Rows(0).Item("Company"))
                ' ToUnit holds a company id from either branch and is converted with Val, so a
                ' value that cannot be read becomes 0.
                FBT.ToUnit = Val(HelpDT.Rows(0).Item("toUnit"))
            End If
        Catch EX As Exception
            MsgBox(EX.ToString)
        End Try
        Return FBT
    End Function

End Class
