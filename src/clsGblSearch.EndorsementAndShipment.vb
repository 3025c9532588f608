Partial Public Class clsGblSearch
    ''' <summary>
    ''' Picks a document header from tblDocHdr with its buyer and company. DefText is not passed on
    ''' to the help form below.
    ''' </summary>
    Function EndorsmentHelp(Optional ByVal DefText As String = "", Optional ByVal StrCond As String = "") As EndorsType
        ReDim StrColName(7)
        ReDim StrColCap(7)
        ReDim StrColWidth(7)
        ' Results are read back by position rather than by name, so the order of these entries and
        ' of the SELECT list must stay in step.
        StrColName(0) = "DocId"
        StrColName(1) = "DcDt"
        StrColName(2) = "OrderDtls"
        StrColName(3) = "ShipDt"
        StrColName(4) = "D.BuyerId"
        StrColName(5) = "B.Buyer"
        StrColName(6) = "D.CompanyId"
        StrColName(7) = "C.Company"


        StrColCap(0) = "Doc No."
        StrColCap(1) = "Doc Dt"
        StrColCap(2) = "Order Details"
        StrColCap(3) = "Ship Dt"
        StrColCap(4) = "BuyerId"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "CompanyId"
        StrColCap(7) = "Company"

        StrColWidth(0) = 60
        StrColWidth(1) = 100
        StrColWidth(2) = 200
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        ' When StrCond already filters on d.buyerid (matched case-insensitively through LCase),
        ' the Buyer column is hidden. For example, StrCond " And D.BuyerId=5" gives width 0, while
        ' an empty StrCond gives 150.
        If InStr(LCase(StrCond), "d.buyerid") > 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 150
        End If
        StrColWidth(6) = 0
        ' The same rule hides the Company column when StrCond mentions d.companyid.
        If InStr(LCase(StrCond), "d.companyid") > 0 Then
            StrColWidth(7) = 0
        Else
            StrColWidth(7) = 150
        End If

        ' StrCond sits between the joins and the Order by, so it must be empty or begin with " And
        ' ". Newest documents are listed first.
        HelpQry = " Select DocId,Convert(VarChar(10),DcDt,103) as DcDt,OrderDtls,Convert(Varchar(10),D.ShipDt,103) as ShipDt,D.Buyerid,B.Buyer,D.CompanyId,C.Company  From tblDocHdr as D,tblCompanyMst as C,tblBuyerMst as B Where D.CompanyId=C.CompanyId and  D.BuyerId=B.BuyerId " & StrCond & " Order by Docid desc"

        Dim hlp As Target.frmHelp
        hlp = New Target.frmHelp
        If hlp.PopulateControls(0, "Endorsment Help", 1) = True Then hlp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before the copies, so a failure partway returns Ret set with the
                ' later fields at their defaults.
                EndorsmentHelp.Ret = True
                ' Fields are read by ordinal following the SELECT order: Item(0) is DocId and
                ' Item(7) is Company.
                EndorsmentHelp.DocId = Val(HelpDT.Rows(0).Item(0))
                EndorsmentHelp.DocDt = Trim(HelpDT.Rows(0).Item(1))
                EndorsmentHelp.OrderDtls = Trim(HelpDT.Rows(0).Item(2))
                EndorsmentHelp.ShipDt = Trim(HelpDT.Rows(0).Item(3))
                EndorsmentHelp.BuyerId = Val(HelpDT.Rows(0).Item(4))
                EndorsmentHelp.Buyer = Trim(HelpDT.Rows(0).Item(5))
                EndorsmentHelp.CompanyId = Val(HelpDT.Rows(0).Item(6))
                EndorsmentHelp.Company = Trim(HelpDT.Rows(0).Item(7))
            End If
        Catch e As System.Exception
            MsgBox(e.ToString)
        End Try
    End Function
    ''' <summary>
    ''' intType selects the issue table that the receipt's IssueNo is matched against: 0 uses fabric
    ''' issues (tblFabIssuehdr) and any other value uses trim issues (tblTrimIssuehdr).
    ''' </summary>
    Function BomRecHelp(ByVal DefText As String, ByVal StrCond As String, ByVal intType As Integer) As BomRecType

        ReDim StrColName(9)
        ReDim StrColCap(9)
        ReDim StrColWidth(9)

        StrColName(0) = "BomRecNo"
        StrColName(1) = "BomRecDt"
        StrColName(2) = "WONO"
        StrColName(3) = "Unit"
        StrColName(4) = "UnitId"
        StrColName(5) = "IssueSNo"
        StrColName(6) = "Issueno"
        StrColName(7) = "IssueDt"
        StrColName(8) = "Remarks"
        StrColCap(0) = "BomRecNo"
        StrColCap(1) = "BomRecDt"
        StrColCap(2) = "WONO"
        StrColCap(3) = "Unit"
        StrColCap(4) = "UnitId"
        StrColCap(5) = "IssueNo"
        StrColCap(6) = "Issueno"
        StrColCap(7) = "IssueDt"
        StrColCap(8) = "Remarks"
        StrColWidth(0) = 50
        StrColWidth(1) = 100
        StrColWidth(2) = 60
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        ' tblOrderDtl O is joined through the work order but contributes no selected column. The
        ' unit shown is the work order's unit, resolved through tblGenMst.
        If intType = 0 Then
            ' IssueDt is selected as a raw date, unlike BomRecDt, which is converted to dd/mm/yyyy
            ' text.
            HelpQry = " Select BomRecNo,convert(varchar(10),BomRecDT,103) as BomRecDt,H.WoNo,G.AccName as Unit,G.accId as UnitID,I.IssuesNo,H.IssueNo,I.IssueDt,H.Remarks " & _
            " from tblBomRecHdr H,tblWOHdr W,tblGenMst G,tblFabIssuehdr I,tblOrderDtl O " & _
            " where W.UnitID=G.AccID And H.WONO=W.WONo And H.IssueNo=I.IssueNo And O.ORderID =W.OrderID " & StrCond & " Order by BomRecNo Desc"
        Else
            HelpQry = " Select BomRecNo,convert(varchar(10),BomRecDT,103) as BomRecDt,H.WoNo,G.AccName as Unit,G.accId as UnitID,I.IssuesNo,H.IssueNo,I.IssueDt,H.Remarks " & _
            " from tblBomRecHdr H,tblWOHdr W,tblGenMst G,tblTrimIssuehdr I,tblOrderDtl O " & _
            " where W.UnitID=G.AccID And H.WONO=W.WONo And H.IssueNo=I.IssueNo And O.ORderID =W.OrderID " & StrCond & " Order by BomRecNo Desc"
        End If

        Dim hlp As Target.frmHelp
        hlp = New Target.frmHelp
        If hlp.PopulateControls(0, "BOM Fabric Receipt Help", 1, Trim(DefText)) = True Then hlp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                BomRecHelp.ret = True
                BomRecHelp.BomRecNo = Val(HelpDT.Rows(0).Item("BomRecNo"))
                ' IssuesNo and IssueNo are different columns: the first is the issue header's
                ' IssuesNo and the second is the IssueNo stored on the receipt header.
                BomRecHelp.IssuesNo = Val(HelpDT.Rows(0).Item("IssuesNo"))
                BomRecHelp.IssueNo = Val(HelpDT.Rows(0).Item("IssueNo"))


                BomRecHelp.BomRecDt = Trim(HelpDT.Rows(0).Item("BomRecDt"))
                BomRecHelp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                BomRecHelp.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                BomRecHelp.UnitId = Val(HelpDT.Rows(0).Item("UnitId"))
                BomRecHelp.IssueDt = Trim(HelpDT.Rows(0).Item("IssueDt"))
                ' Hidden columns such as WONO, UnitId and Remarks are still returned to the
                ' caller.
                BomRecHelp.WONO = Val(HelpDT.Rows(0).Item("WONO"))

            End If
        Catch e As System.Exception
            MsgBox(e.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lists fabric issue headers with their receiving unit (ToUnit resolved through tblGenMst) and
    ''' their company, newest IssueNo first.
    ''' </summary>
    Function GenFabIss(ByVal DefText As String, ByVal StrCond As String) As GenFabIssHelp

        ReDim StrColName(17)
        ReDim StrColCap(17)
        ReDim StrColWidth(17)
        StrColName(0) = "IssueSNo"
        StrColName(1) = "IssueNO"
        StrColName(2) = "IssueDt"
        StrColName(3) = "Unit"
        StrColName(4) = "UnitId"
        StrColName(5) = "Company"
        StrColName(6) = "CompanyID"
        StrColName(7) = "Remarks"
        StrColName(8) = "RefNo"
        StrColName(9) = "RefType"
        StrColName(10) = "WoNo"

        StrColCap(0) = "IssueNo"
        StrColCap(1) = "IssueNO"
        StrColCap(2) = "IssueDt"
        StrColCap(3) = "Unit"
        StrColCap(4) = "UnitId"
        StrColCap(5) = "Company"
        StrColCap(6) = "CompanyID"
        StrColCap(7) = "Remarks"
        StrColCap(8) = "RefNo"
        StrColCap(9) = "RefType"
        StrColCap(10) = "woNo"
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 150
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0

        ' StrCond must be empty or start with " And ". IssueDt comes back as dd/mm/yyyy text
        ' through style 103.
        HelpQry = " Select h.IssueSNo,H.IssueNo,Convert(varchar(10),H.IssueDt,103) as Issuedt, G.AccName as Unit,H.ToUnit as UnitId, C.Company,C.companyId,H.Remarks,H.RefNo,H.RefType,H.woNo " & _
           " from tblFabIssuehdr H,tblCompanyMst C,tblGenMst G " & _
           " Where H.ToUnit = G.AccID  And H.CompanyId=C.CompanyId " & StrCond & " Order by H.IssueNo Desc"

        Dim hlp As frmHelp
        hlp = New frmHelp
        If hlp.PopulateControls(0, "Fabric Issues Help", 1, Trim(DefText)) = True Then hlp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                GenFabIss.Ret = True
                ' "IssuesNo" finds the IssueSNo column because DataRow name lookup falls back to a
                ' case-insensitive match.
                GenFabIss.issuesNo = Val(HelpDT.Rows(0).Item("IssuesNo"))
                GenFabIss.Issueno = Val(HelpDT.Rows(0).Item("IssueNo"))
                GenFabIss.IssueDt = Trim(HelpDT.Rows(0).Item("IssueDt"))
                GenFabIss.wono = Val(HelpDT.Rows(0).Item("WoNo"))
                GenFabIss.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                GenFabIss.unitId = Val(HelpDT.Rows(0).Item("UnitId"))
                GenFabIss.Company = Trim(HelpDT.Rows(0).Item("Company"))
                GenFabIss.CompanyId = Val(HelpDT.Rows(0).Item("CompanyID"))
                GenFabIss.Remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                ' RefNo goes through Val, so it becomes 0 when it holds no leading number.
                GenFabIss.Refno = Val(HelpDT.Rows(0).Item("RefNo"))
                GenFabIss.RefType = Trim(HelpDT.Rows(0).Item("RefType"))
            End If
        Catch e As System.Exception
            MsgBox(e.ToString)
        End Try
    End Function
    ''' <summary>
    ''' lngOrderId is matched differently by intType. With 0 it is compared with
    ''' tblTrimSpec.OrderID. Otherwise tblOrderDtl is joined and the value is compared with IPONO,
    ''' so the list covers every order with that IPONO.
    ''' </summary>
    Function TrimITemCodeFilter(ByVal intType As Integer, ByVal lngOrderId As Long, Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 0) As TrimCodeType

        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        StrColName(0) = "TrimID" '0
        StrColName(1) = "ItemType" '1
        StrColName(2) = "ItemDesc" '2

        StrColCap(0) = "TrimID" '0
        StrColCap(1) = "Trim Name" '1
        StrColCap(2) = "TrimDesc" '2
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        If intType = 0 Then
            ' Distinct gives one row per trim even when the spec lists it several times. strCond
            ' is appended last and must begin with " And " when it is not empty.
            HelpQry = " Select Distinct Q.TrimId as TrimId,Q.Type as ItemType,ItemDesc " & _
                " from QryTrimMst Q,tblTrimSpec S Where S.OrderID =" & Val(lngOrderId) & " And Q.TrimID=s.TrimID " & strCond & ""
        Else
            HelpQry = " Select Distinct Q.TrimID as TrimId,Q.Type as ItemType,ItemDesc " & _
                " from QryTrimMst Q,tblTrimSpec S,tblOrderDtl O " & _
                " where S.OrderID = O.OrderID And Q.TrimID = s.TrimID And IPONO=" & Val(lngOrderId) & strCond
        End If
        Dim hlp As New Target.frmHelp
        ' The TrimID column has width 0, so users choose by type and description while the ID is
        ' still returned.
        If hlp.PopulateControls(1, "Item Help", 1, Trim(strDefText)) = True Then hlp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                TrimITemCodeFilter.Ret = True
                TrimITemCodeFilter.TrimID = Val(HelpDT.Rows(0).Item("TrimId"))
                TrimITemCodeFilter.TrimType = Trim(HelpDT.Rows(0).Item("ItemType"))
                TrimITemCodeFilter.TrimDesc = Trim(HelpDT.Rows(0).Item("ItemDesc"))
            End If
        Catch e As System.Exception
            MsgBox(e.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Returns an LCType filled from an invoice header. tblBuyerMst is joined twice, B for the
    ''' buyer and CO for the consignee, whose name and ID are aliased Cons and ConsID. DefText is
    ''' not passed to the help form.
    ''' </summary>
    Function InvoiceHelp(ByVal DefText As String, ByVal StrCond As String) As LCType

        ReDim StrColName(9)
        ReDim StrColCap(9)
        ReDim StrColWidth(9)

        StrColName(0) = "InvNO"
        StrColName(1) = "InvID"
        StrColName(2) = "InvDt"
        StrColName(3) = "Company"
        StrColName(4) = "CompanyID"
        StrColName(5) = "Buyer"
        StrColName(6) = "BuyerID"
        StrColName(7) = "AgentID"
        StrColName(8) = "Cons"
        StrColName(9) = "ConsID"

        StrColCap(0) = "InvNO"
        StrColCap(1) = "InvID"
        StrColCap(2) = "InvDt"
        StrColCap(3) = "Company"
        StrColCap(4) = "CompanyID"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "BuyerID"
        StrColCap(7) = "AgentID"
        StrColCap(8) = "Consignee"
        StrColCap(9) = "ConsigneeID"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 150
        StrColWidth(3) = 150
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0

        ' Distinct and Order by InvID Desc list each invoice row once, newest ID first; only
        ' InvNo, InvDt, Company and Buyer are visible.
        HelpQry = " Select Distinct InvNo,InvID,Convert(varchar(10),InvDt,103) as InvDt,C.company,c.CompanyId,b.buyer,B.BuyerID,I.AgentID,Co.Buyer as Cons,Co.BuyerID as consID " & _
        " from tblInvoicehdr I,tblCompanyMst C,tblBuyerMst B,tblBuyerMst CO " & _
            " Where C.CompanyID=I.CompanyId And B.BuyerID=I.BuyerID And CO.BuyerID=I.ConsigneeID " & StrCond & " Order by InvID Desc"

        Dim hlp As Target.frmHelp
        hlp = New Target.frmHelp
        If hlp.PopulateControls(1, "Invoice Help", 1) = True Then hlp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                InvoiceHelp.Ret = True
                ' InvNo is kept as trimmed text, while InvID is taken as a number through Val.
                InvoiceHelp.InvNO = Trim(HelpDT.Rows(0).Item("InvNo"))
                ' Style 103 in the query gives a two-digit day, a two-digit month and a four-digit
                ' year separated by slashes, which is the exact shape dd/MM/yyyy expects. The
                ' invariant culture keeps parsing independent of regional settings. Any other
                ' shape throws and is caught below, with Ret already set.
                InvoiceHelp.InvDt = Date.ParseExact(Trim(HelpDT.Rows(0).Item("InvDt")), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                InvoiceHelp.InvId = Val(HelpDT.Rows(0).Item("InvID"))
                InvoiceHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                InvoiceHelp.CompanyId = Val(HelpDT.Rows(0).Item("companyID"))
                InvoiceHelp.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                InvoiceHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                InvoiceHelp.AgentId = Val(HelpDT.Rows(0).Item("AgentID"))
                InvoiceHelp.Cons = Trim(HelpDT.Rows(0).Item("Cons"))
                InvoiceHelp.ConsID = Val(HelpDT.Rows(0).Item("ConsID"))

            End If
        Catch e As System.Exception
            MsgBox(e.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Lists shipment records with their company and buyer, newest ShipNo first. StrCond must be
    ''' empty or begin with " And ".
    ''' </summary>
    Function KShipHelp(ByVal DefText As String, ByVal StrCond As String) As KShipType

        ReDim StrColName(20)
        ReDim StrColCap(20)
        ReDim StrColWidth(20)

        StrColName(0) = "Shipno"
        StrColName(1) = "InvNo"
        StrColName(2) = "InvDt"
        StrColName(3) = "EntryDt"
        StrColName(4) = "Remarks"
        StrColName(5) = "Company"
        StrColName(6) = "CompanyID"
        StrColName(7) = "Buyer"
        StrColName(8) = "BuyerID"

        StrColCap(0) = "ShipNo"
        StrColCap(1) = "InvNo"
        StrColCap(2) = "InvDt"
        StrColCap(3) = "EntryDt"
        StrColCap(4) = "Remarks"
        StrColCap(5) = "Company"
        StrColCap(6) = "companyID"
        StrColCap(7) = "Buyer"
        StrColCap(8) = "BuyerID"

        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 0

        ' InvNo and both dates come from tblShipmentMst itself, with InvDt and EntryDt converted
        ' to dd/mm/yyyy text.
        HelpQry = " Select ShipNo,InvNo,convert(varchar(10),Invdt,103) as InvDt,convert(varchar(10),EntryDt,103) as EntryDt,S.remarks,C.company,C.CompanyID,B.Buyer,B.BuyerID " & _
        " from tblShipmentMst S,tblCompanyMst c,tblBuyerMst B " & _
            " Where C.CompanyID = S.CompanyId And B.BuyerID = s.BuyerID " & StrCond & " Order by ShipNo Desc"

        Dim hlp As Target.frmHelp
        hlp = New Target.frmHelp
        If hlp.PopulateControls(0, "Shipment Help", 1) = True Then hlp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                KShipHelp.Ret = True
                ' ShipNo is read by ordinal 0, so it must stay the first column of the SELECT; the
                ' remaining fields are read by name.
                KShipHelp.ShipNo = Val(HelpDT.Rows(0).Item(0))
                KShipHelp.InvNo = Trim(HelpDT.Rows(0).Item("InvNo"))
                KShipHelp.invDt = Trim(HelpDT.Rows(0).Item("InvDt"))
                KShipHelp.entryDt = Trim(HelpDT.Rows(0).Item("EntryDT"))
                KShipHelp.company = Trim(HelpDT.Rows(0).Item("company"))
                KShipHelp.CompanyId = Val(HelpDT.Rows(0).Item("companyId"))
                KShipHelp.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                KShipHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                KShipHelp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
            End If
        Catch e As System.Exception
            MsgBox(e.ToString)
        End Try
    End Function


End Class
