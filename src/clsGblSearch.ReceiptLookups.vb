Partial Public Class clsGblSearch

    ''' <summary>
    ''' Lookup helpers that each fill the shared StrColName, StrColCap and StrColWidth arrays and
    ''' the HelpQry string, open a frmHelp picker on that query, and copy the first row left in
    ''' HelpDT into a typed result. The arrays and HelpQry must be set before PopulateControls is
    ''' called, and HelpDT is read only after the dialog step, so that order has to be kept. The
    ''' receipt lookups paste a caller's StrCond fragment just before Order by, so it must be empty
    ''' or begin with "And". The merchandiser and buyer lookups only list rows reachable through
    ''' tblBuyerLog. With no row, each receipt lookup returns early and leaves its ret field unset,
    ''' while the other two set Ret to False.
    ''' </summary>
    Public Function MultiFabRecHelp(ByVal DefText As String, ByVal StrCond As String) As FabGrType
        ReDim StrColName(18)
        ReDim StrColCap(18)
        ReDim StrColWidth(18)
        Dim frmH As frmHelp

        StrColName(0) = "RecsNo"
        StrColName(1) = "Finyear"
        StrColName(2) = "R.RecNO"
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
        StrColName(16) = "ToUnit"
        StrColName(17) = "company"

        StrColCap(0) = "GRNo"
        StrColCap(1) = "finyear"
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
        StrColWidth(3) = 50
        StrColWidth(4) = 100
        StrColWidth(5) = 150
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 100
        StrColWidth(13) = 100
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 150

        ' Curr, PoDt and DelDt come back as empty strings, and Purno and PONO as the literal 0, so
        ' the result's PurNo and PoNo are always 0. Distinct collapses the repeats that the spec,
        ' purchase-detail and receipt-detail joins create when a receipt has several lines.
        HelpQry = " Select distinct R.Recsno,R.Finyear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt," & _
                  "convert(char(10),R.DcDt,103) as DcDt,  G.AccName as Vendor,G.AccId as vendorId," & _
                  "'' as Curr,  P.PurType, P.PoType,'' as PODt,'' as DelDt,R.DCNO,R.Remarks,0 as Purno,0 as PONO,C.CompanyID as ToUnit,C.Company  " & _
                  " from tblFabPurHdr P,tblOrderDtl Q,tblGenMst G,tblFabSpec S,tblFabpurDtl F,tblFabRecHdr R,tblFabRecDtl RD,tblCompanyMst C " & _
                  "Where G.AccID=P.VendorId And F.PONO=P.PONO " & _
                  "And F.SPNO=S.SPNO And RD.PONO=P.PONO And R.REcNo=RD.RecNo and Q.OrderID=S.OrderID And P.CompanyID=C.CompanyID " & _
      StrCond & " Order by R.RecNO desc "

        ' PopulateControls decides whether the dialog is shown. HelpDT is read below in either
        ' case.
        frmH = New frmHelp
        If frmH.PopulateControls(0, "Fabric Receipt Help", 1, Trim(DefText), True) = True Then
            frmH.ShowDialog()
        End If
        ' The form is disposed before HelpDT is read. The picked values come from HelpDT, not from
        ' the form's controls.
        frmH.Dispose()
        Try
            ' With no row the function returns at once, so ret and every other field keep the
            ' type's defaults. Callers must test ret first.
            If HelpDT.Rows.Count = 0 Then Exit Function
            MultiFabRecHelp.ret = True
            MultiFabRecHelp.SRecNo = Val(HelpDT.Rows(0)("RecsNo"))
            MultiFabRecHelp.Finyear = Val(HelpDT.Rows(0)("Finyear"))
            ' Ordinal 2 is R.RecNo, which sits after Recsno and Finyear in the SELECT list. Moving
            ' an earlier column shifts this read.
            MultiFabRecHelp.RecNo = Val(HelpDT.Rows(0)(2))
            MultiFabRecHelp.PurNo = Val(HelpDT.Rows(0)("PurNo"))
            MultiFabRecHelp.PoNo = Val(HelpDT.Rows(0)("PONO"))
            MultiFabRecHelp.PoDt = Trim(HelpDT.Rows(0)("PoDt"))
            MultiFabRecHelp.DelDt = Trim(HelpDT.Rows(0)("DelDt"))
            MultiFabRecHelp.DcDt = Trim(HelpDT.Rows(0)("DcDt"))
            MultiFabRecHelp.RecDt = Trim(HelpDT.Rows(0)("RecDt"))
            MultiFabRecHelp.Vendor = Trim(HelpDT.Rows(0)("Vendor"))
            MultiFabRecHelp.VendorId = Val(HelpDT.Rows(0)("VendorId"))
            MultiFabRecHelp.Curr = Trim(HelpDT.Rows(0)("Curr"))
            MultiFabRecHelp.PurType = Trim(HelpDT.Rows(0)("PurType"))
            MultiFabRecHelp.PoType = Trim(HelpDT.Rows(0)("PoType"))
            MultiFabRecHelp.DcNo = Trim(HelpDT.Rows(0)("DcNo"))
            MultiFabRecHelp.Remarks = Trim(HelpDT.Rows(0)("Remarks"))
            MultiFabRecHelp.ToUnit = Val(HelpDT.Rows(0)("ToUnit"))
            MultiFabRecHelp.Company = Trim(HelpDT.Rows(0)("company"))
        Catch Ex As Exception
            MultiFabRecHelp.ret = False
            MsgBox(Ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lists active users who have at least one tblBuyerLog row. Distinct keeps one row per user
    ''' even when a user has several log rows. parameters is appended after the Active filter, so it
    ''' must be empty or start with "and". HelpHeaderText is passed as the picker's caption.
    ''' </summary>
    Public Function MerchandiserHelp(Optional ByVal StrDefText As String = "", Optional ByVal BlnChkBuyerLog As Boolean = False, Optional ByVal HelpHeaderText As String = "", Optional ByVal parameters As String = "") As UsersType

        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        Dim frmH As frmHelp

        StrColName(0) = "MerchandiserId"
        StrColName(1) = "UserName"

        StrColCap(0) = "Merchandiser Id"
        StrColCap(1) = "Merchandiser Name"

        StrColWidth(0) = 0
        StrColWidth(1) = 500

        HelpQry = "select distinct UM.UserId as MerchandiserId, UserName from tblUserMst UM join tblBuyerLog BL on UM.UserId = BL.UserId where 1=1  and UM.Active = 'Y' " & parameters

        ' The caller's BlnChkBuyerLog is replaced here, so the If below always takes its first
        ' branch and lblLog is shown.
        BlnChkBuyerLog = True

        HelpQry = HelpQry & " Order by UserName Asc"
        frmH = New frmHelp
        If BlnChkBuyerLog Then
            frmH.lblLog.Visible = True
        Else
            frmH.lblLog.Visible = False
        End If

        If frmH.PopulateControls(1, HelpHeaderText, 1, Trim(StrDefText), True) = True Then
            frmH.ShowDialog()
        End If
        Try

            ' Ret is set True before the fields are read. If a read throws, the handler below only
            ' shows the message, so Ret stays True and the later fields stay unset.
            If HelpDT.Rows.Count <> 0 Then
                MerchandiserHelp.Ret = True

                MerchandiserHelp.userid = Val(HelpDT.Rows(0)("MerchandiserId"))
                MerchandiserHelp.UserName = Trim(HelpDT.Rows(0)("UserName"))

            Else
                MerchandiserHelp.Ret = False
            End If
        Catch Ex As Exception

            MsgBox(Ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lists the buyers tied to the current user, gblUserId, through tblBuyerLog, sorted by buyer
    ''' name. StrDefText is trimmed and passed to PopulateControls.
    ''' </summary>
    Public Function BuyerHelp1(Optional ByVal StrDefText As String = "", Optional ByVal BlnChkBuyerLog As Boolean = False, Optional ByVal GroupBuyerid As Int32 = 0, Optional ByVal BuyerIdsNotIn As String = "") As BuyerType


        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        Dim frmH As frmHelp

        StrColName(0) = "BuyerId"
        StrColName(1) = "Buyer"

        StrColCap(0) = "Buyer Id"
        StrColCap(1) = "Buyer"

        StrColWidth(0) = 0
        StrColWidth(1) = 500

        ' gblUserId is concatenated straight into the SQL. With no Distinct, a buyer is listed
        ' once for each matching log row of this user.
        HelpQry = " select BM.BuyerId, Buyer from tblBuyerMst BM join tblBuyerLog BL on BM.BuyerId = BL.BuyerId join tblUserMst UM on UM.UserId = BL.UserId" & _
                  " where BL.UserId = " & gblUserId

        ' As in MerchandiserHelp, the flag is forced to True, so lblLog is always made visible.
        BlnChkBuyerLog = True

        HelpQry = HelpQry & " Order by Buyer Asc"
        frmH = New frmHelp
        If BlnChkBuyerLog Then
            frmH.lblLog.Visible = True
        Else
            frmH.lblLog.Visible = False
        End If

        If frmH.PopulateControls(1, "Buyer Help ", 1, Trim(StrDefText), True) = True Then
            frmH.ShowDialog()
        End If
        Try

            ' As in MerchandiserHelp, Ret is set before the reads and the handler does not clear
            ' it.
            If HelpDT.Rows.Count <> 0 Then

                BuyerHelp1.Ret = True
                BuyerHelp1.BuyerId = Val(HelpDT.Rows(0)("BuyerId"))
                BuyerHelp1.Buyer = Trim(HelpDT.Rows(0)("Buyer"))
            Else
                BuyerHelp1.Ret = False
            End If
        Catch Ex As Exception

            MsgBox(Ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Trim receipt lookup with two queries chosen by Type. "J" lists receipts of type J or B whose
    ''' R.PoNo is matched to an order id. Any other value, "" by default, lists receipts against
    ''' purchase orders that are not closed. Both SELECT lists keep the same columns at the same
    ''' positions, so the ordinal reads below work for either branch. StrCond goes before Order by
    ''' and must begin with "And".
    ''' </summary>
    Public Function TrimRecHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal Type As String = "") As TrimGrType

        ReDim StrColName(18)
        ReDim StrColCap(18)
        ReDim StrColWidth(18)
        Dim frmH As frmHelp

        StrColName(0) = "RecSno"
        StrColName(1) = "Finyear"
        StrColName(2) = "R.RecNO"
        StrColName(3) = "RecDt"
        StrColName(4) = "DcDt"
        StrColName(5) = "G.AccName"
        StrColName(6) = "VendorId"
        StrColName(7) = "PoType"
        StrColName(8) = "PoDt"
        StrColName(9) = "DelDt"
        StrColName(10) = "DCNO"
        StrColName(11) = "Remarks"
        StrColName(12) = "P.PONO"
        StrColName(13) = "PurNo"
        StrColName(14) = "company"
        StrColName(15) = "CompanyID"
        StrColName(16) = "ToUnit"


        StrColCap(0) = "Grno"
        StrColCap(1) = "Finyear"
        StrColCap(2) = "RecNO"
        StrColCap(3) = "RecDt"
        StrColCap(4) = "DcDt"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorID"
        StrColCap(7) = "PoType"
        StrColCap(8) = "PoDt"
        StrColCap(9) = "DelDt"
        StrColCap(10) = "DCNO"
        StrColCap(11) = "Remarks"
        StrColCap(12) = "PONO"
        StrColCap(13) = "PurNo"
        StrColCap(14) = "C.Company"
        StrColCap(15) = "companyID"
        StrColCap(16) = "Tounit"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        ' A condition such as " And G.AccID=7" lowercases to text containing "accid", which sets
        ' the Vendor column width to 0 instead of 200.
        If InStr(LCase(StrCond), "accid") > 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 200
        End If
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 50
        StrColWidth(9) = 50
        StrColWidth(10) = 50
        StrColWidth(11) = 0
        StrColWidth(12) = 50
        StrColWidth(13) = 50
        ' Likewise, " And P.ToUnit=3" contains "tounit" and sets the Company column, index 14, to
        ' width 0 instead of 100.
        If InStr(LCase(StrCond), "tounit") > 0 Then
            StrColWidth(14) = 0
        Else
            StrColWidth(14) = 100
        End If
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        If Type = "J" Then
            ' R.PoNo is joined to Q.OrderId and RD.PoSlNo to S.SPNo, with no purchase or vendor
            ' tables. For that reason Vendor, VendorId, PoNo, PurNo and ToUnit are blank or 0
            ' literals, and PoType is fixed at 'J'.
            HelpQry = " Select Distinct R.RecSNo,r.Finyear,r.RecNo," & _
             "convert(char(10),R.RecDt,103) as RecDt," & _
             "convert(char(10),R.DcDt,103) as DcDt,  " & _
             "'' as Vendor,0 as vendorId, 'J' as PoType,'' as PODt,'' as DelDt,R.DCNO,R.Remarks as Remarks,0 " & _
             "as PoNo,'' as PurNo,C.company,C.CompanyID,0 as Tounit " & _
             " from tblTrimrechdr R,tblTrimRecDtl RD,tblTrimspec S,tblOrderDtl Q,tblcompanyMst c  " & _
             "Where RecType in ('J','B') And r.RecNo=Rd.Recno And RD.PoSlNo=s.SPNo And R.PoNo=Q.OrderId   " & _
             "And c.CompanyID=Q.CompanyID And Q.OrderID=s.OrderID " & _
                           StrCond & " Order by R.recno desc"
        Else
            ' RD.PoslNo = F.PoSlNo pairs each receipt line with its own purchase line, and
            ' PoClose='N' drops rows whose purchase order is closed. Here PoDt and DelDt are real
            ' dates formatted as text, not blanks.
            HelpQry = " Select distinct RecSNo,R.Finyear,R.RecNo," & _
                       "convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt,  " & _
                       " G.AccName as Vendor,G.AccId as vendorId, P.PoType,convert(char(10),P.PODt,103) as " & _
                       "PODt,Convert(char(10),P.DelDt,103) as DelDt,R.DCNO,R.Remarks,R.PONO,P.PurNo,C.Company," & _
                       "c.CompanyID,P.ToUnit  " & _
                       " from tblTrimPurHdr P,tblOrderDtl Q,tblGenMst G,tblTrimSpec S,tblTrimpurDtl F," & _
                       "tblTrimRecHdr R,tblTrimRecDtl RD,tblCompanyMst C  " & _
                       " Where G.AccID = P.VendorId And F.PONO = P.PONO And P.PoClose='N' " & _
                       "and F.SPNO = S.SPNO And RD.PONO = P.PONO And R.REcNo = RD.RecNo And C.companyID=P.CompanyID " & _
                       "And RD.PoslNo=F.PoSlNo " & StrCond & " Order by R.RecNO desc"
        End If
        frmH = New frmHelp
        If frmH.PopulateControls(0, "Trim Receipt Help", 1, Trim(DefText), True) = True Then
            frmH.ShowDialog()
        End If
        Try
            ' Same early return as MultiFabRecHelp: with no row, ret stays at its default.
            If HelpDT.Rows.Count = 0 Then Exit Function
            TrimRecHelp.ret = True
            TrimRecHelp.RecSNo = Val(HelpDT.Rows(0)("RecsNo"))
            ' Ordinals 2, 5, 12 and 14 are RecNo, Vendor, PoNo and Company in both SELECT lists.
            ' Adding or moving an earlier column in either query shifts all four reads.
            TrimRecHelp.RecNo = Val(HelpDT.Rows(0)(2))
            TrimRecHelp.PoNo = Val(HelpDT.Rows(0)(12))
            TrimRecHelp.PoDt = Trim(HelpDT.Rows(0)("PoDt"))
            TrimRecHelp.DelDt = Trim(HelpDT.Rows(0)("DelDt"))
            TrimRecHelp.DcDt = Trim(HelpDT.Rows(0)("DcDt"))
            TrimRecHelp.RecDt = Trim(HelpDT.Rows(0)("RecDt"))
            TrimRecHelp.Vendor = Trim(HelpDT.Rows(0)(5))
            TrimRecHelp.VendorId = Val(HelpDT.Rows(0)("VendorId"))
            TrimRecHelp.PoType = Trim(HelpDT.Rows(0)("PoType"))
            TrimRecHelp.DcNo = Trim(HelpDT.Rows(0)("DcNo"))
            TrimRecHelp.Remarks = Trim(HelpDT.Rows(0)("Remarks"))
            TrimRecHelp.PurNo = Trim(HelpDT.Rows(0)("PurNo"))
            TrimRecHelp.Company = Trim(HelpDT.Rows(0)(14))
            TrimRecHelp.CompanyId = Val(HelpDT.Rows(0)("CompanyID"))
            ' In the "J" branch ToUnit is the literal 0, while CompanyId holds the order's company
            ' from tblOrderDtl.
            TrimRecHelp.ToUnit = Val(HelpDT.Rows(0)("TOUnit"))

        Catch Ex As Exception
            TrimRecHelp.ret = False
            MsgBox(Ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Receipt lookup across trim purchase orders, without the PoClose filter and without the
    ''' line-level PoSlNo join. PONO and PurNo are the literal 0, and PoDt and DelDt are blank.
    ''' </summary>
    Public Function MultiTrimRecHelp(ByVal DefText As String, ByVal StrCond As String) As TrimGrType
        ReDim StrColName(18)
        ReDim StrColCap(18)
        ReDim StrColWidth(18)
        Dim frmH As frmHelp

        StrColName(0) = "RecSNo"
        StrColName(1) = "Finyear"
        StrColName(2) = "R.RecNO"
        StrColName(3) = "RecDt"
        StrColName(4) = "DcDt"
        StrColName(5) = "G.AccName"
        StrColName(6) = "VendorId"
        StrColName(7) = "PoType"
        StrColName(8) = "PoDt"
        StrColName(9) = "DelDt"
        StrColName(10) = "DCNO"
        StrColName(11) = "R.Remarks"
        StrColName(12) = "PONO"
        StrColName(13) = "PurNo"
        StrColName(14) = "company"
        StrColName(15) = "CompanyID"
        StrColName(16) = "ToUnit"

        StrColCap(0) = "RecsNo"
        StrColCap(1) = "Finyear"
        StrColCap(2) = "RecNO"
        StrColCap(3) = "RecDt"
        StrColCap(4) = "DcDt"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorID"
        StrColCap(7) = "PoType"
        StrColCap(8) = "PoDt"
        StrColCap(9) = "DelDt"
        StrColCap(10) = "DCNO"
        StrColCap(11) = "Remarks"
        StrColCap(12) = "PONO"
        StrColCap(13) = "PurNo"
        StrColCap(14) = "Company"
        StrColCap(15) = "companyID"
        StrColCap(16) = "ToUnit"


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
        StrColWidth(10) = 100
        StrColWidth(11) = 150
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 150
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        ' The join forces C.CompanyID = P.CompanyID, and ToUnit is P.CompanyID, so ToUnit always
        ' equals CompanyID. For example, P.CompanyID 4 gives CompanyID 4 and ToUnit 4. Distinct
        ' removes the repeats from the spec and purchase-detail joins, since RD and F are tied
        ' only by PONO.
        HelpQry = " Select distinct R.RecsNo,r.finyear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt, " & _
                  "convert(char(10),R.DcDt,103) as DcDt,   G.AccName as Vendor,G.AccId as vendorId, " & _
                  " P.PoType,'' as PODt,'' as DelDt, " & _
                  " R.DCNO,R.Remarks,0 as PONO,0 as PurNo,C.Company,c.CompanyID,P.CompanyID as ToUnit   " & _
                  " from tblTrimPurHdr P,tblOrderDtl Q,tblGenMst G,tblTrimSpec S,tblTrimpurDtl F," & _
                  "tblTrimRecHdr R,tblTrimRecDtl RD,tblCompanyMst C   " & _
                  "Where G.AccID = P.VendorId And F.PONO = P.PONO And F.SPNO = S.SPNO " & _
                  " And Rd.PONO = P.PONO And R.REcNo = RD.RecNo And C.companyID=P.CompanyID " & _
                  StrCond & "  Order by R.RecNO desc"

        frmH = New frmHelp
        If frmH.PopulateControls(0, "Trim Receipt Help", 1, Trim(DefText), True) = True Then
            frmH.ShowDialog()
        End If
        Try
            ' With no row the function returns and ret is left unset.
            If HelpDT.Rows.Count = 0 Then Exit Function
            MultiTrimRecHelp.ret = True
            MultiTrimRecHelp.RecSNo = Val(HelpDT.Rows(0)("recsNo"))
            ' Ordinal 2 is R.RecNo, after RecsNo and Finyear.
            MultiTrimRecHelp.RecNo = Val(HelpDT.Rows(0)(2))
            MultiTrimRecHelp.PoNo = Val(HelpDT.Rows(0)("PONO"))
            MultiTrimRecHelp.PoDt = Trim(HelpDT.Rows(0)("PoDt"))
            MultiTrimRecHelp.DelDt = Trim(HelpDT.Rows(0)("DelDt"))
            MultiTrimRecHelp.DcDt = Trim(HelpDT.Rows(0)("DcDt"))
            MultiTrimRecHelp.RecDt = Trim(HelpDT.Rows(0)("RecDt"))
            ' Ordinal 5 is the Vendor alias of G.AccName.
            MultiTrimRecHelp.Vendor = Trim(HelpDT.Rows(0)(5))
            MultiTrimRecHelp.VendorId = Val(HelpDT.Rows(0)("VendorId"))
            MultiTrimRecHelp.PoType = Trim(HelpDT.Rows(0)("PoType"))
            MultiTrimRecHelp.DcNo = Trim(HelpDT.Rows(0)("DcNo"))
            ' Ordinal 11 is R.Remarks, the twelfth column in the SELECT list.
            MultiTrimRecHelp.Remarks = Trim(HelpDT.Rows(0)(11))
            ' PurNo comes from the literal 0, so Trim yields the text "0", not an empty string.
            MultiTrimRecHelp.PurNo = Trim(HelpDT.Rows(0)("PurNo"))
            MultiTrimRecHelp.Company = Trim(HelpDT.Rows(0)("Company"))
            MultiTrimRecHelp.CompanyId = Val(HelpDT.Rows(0)("CompanyID"))
            MultiTrimRecHelp.ToUnit = Val(HelpDT.Rows(0)("ToUnit"))

        Catch Ex As Exception
            MultiTrimRecHelp.ret = False
            MsgBox(Ex.ToString)
        End Try

    End Function
End Class
