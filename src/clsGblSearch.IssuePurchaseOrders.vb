' Shows pick-list dialogs for fabric and trim purchase orders and for units, and turns the chosen
' row into a result record. Each function first fills the shared parallel arrays StrColName,
' StrColCap and StrColWidth and the query text HelpQry, then opens a frmHelp through
' PopulateControls and ShowDialog, and last reads row 0 of HelpDT into a FabIssType or TrimPOType
' with Ret set to True. That order matters, because PopulateControls is given no query or column
' list as arguments. When HelpDT has no rows, the record comes back with Ret at its Boolean
' default of False. Callers narrow the lists with StrCond, extra SQL pasted straight into the
' WHERE clause.
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Lists fabric purchase orders joined to booked orders, with the receiving unit taken from
    ''' tblGenMst through P.ToUnit. DefText is not used. StrCond is inserted between ANDed
    ''' conditions, so it must start with " and", and any OR inside it needs its own parentheses or
    ''' it will split the whole WHERE clause.
    ''' </summary>
    Function FabIssPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As FabIssType
        ' The three arrays are parallel: index n of names, captions and widths describes one
        ' column. Adding a column means raising all three bounds and filling the same index in
        ' each. New Object(12) holds indexes 0 through 12, which is 13 slots.
        StrColName = New Object(12) {}
        StrColCap = New Object(12) {}
        StrColWidth = New Object(12) {}
        StrColName(0) = "PONo"
        StrColName(1) = "PoDt"
        StrColName(2) = "IPONO"
        StrColName(3) = "OrderID"
        StrColName(4) = "OrderNo"
        StrColName(5) = "Style"
        StrColName(6) = "ArtNo"
        StrColName(7) = "Company"
        StrColName(8) = "CompanyID"
        StrColName(9) = "Buyer"
        StrColName(10) = "BuyerID"
        StrColName(11) = "Unit"
        StrColName(12) = "UnitID"

        StrColCap(0) = "PO No"
        StrColCap(1) = "Po Dt"
        StrColCap(2) = "IpoNO"
        StrColCap(3) = "OrderId"
        StrColCap(4) = "OrderNo"
        StrColCap(5) = "Style"
        StrColCap(6) = "ArtNo"
        StrColCap(7) = "Company"
        StrColCap(8) = "CompanyID"
        StrColCap(9) = "Buyer"
        StrColCap(10) = "BuyerID"
        StrColCap(11) = "Unit"
        StrColCap(12) = "UnitID"

        ' Zero widths go to the ID columns (OrderID, CompanyID, BuyerID, UnitID). These are still
        ' selected and copied into the result below.
        StrColWidth(0) = 70
        StrColWidth(1) = 70
        StrColWidth(2) = 70
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 50
        StrColWidth(6) = 60
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        StrColWidth(11) = 100
        StrColWidth(12) = 0

        ' StrCond is ByVal, so this append changes only the local copy used in the query. With the
        ' default True, only POs whose PoClose is 'N' are listed. Passing False lists closed ones
        ' too.
        If blnPoClose = True Then
            StrCond = StrCond & " and P.PoClose='N'"


        End If

        ' Distinct collapses the repeats caused by joining detail rows. A PO with three
        ' tblfabPurDtl lines gives three identical rows here, because no detail column is
        ' selected, and Distinct returns one. Style 103 turns PoDt into day/month/year text, so it
        ' is read back as a string with Trim. Rows come newest PO number first.
        HelpQry = " Select Distinct P.PoNO,Convert(Varchar(10),P.PoDt,103) as PoDt,Q.IPONO,Q.OrderID,Q.OrderNo,Q.Style,Q.ArtNo, " & _
               " Q.Company,Q.CompanyId,Q.Buyer,Q.BuyerId,G.AccName as Unit,G.AccID as UnitID " & _
               " from tblFabpurHdr P,QryBookedOrders Q,tblGenMst G,tblfabPurDtl D,tblFabricMst F  " & _
               " where G.AccID=P.ToUnit And P.PoNo=D.PoNo " & StrCond & " And P.OrderID=Q.OrderID And F.FabID=D.FabID  " & _
               " Order by P.PONo Desc "

        ' On the no-row path nothing is assigned, so the caller receives Ret as False and every
        ' other field at its default.
        Dim RetType As FabIssType

        Dim frmH As New frmHelp
        Dim Response As Boolean

        ' The dialog opens only when PopulateControls returns True.
        Response = frmH.PopulateControls(0, "Grey PoNo Help")
        If Response = True Then frmH.ShowDialog()

        Try
            ' HelpDT is checked whether or not the dialog was shown, and only its first row is
            ' read.
            Response = If(HelpDT.Rows.Count = 0, False, True)
            If Response = True Then
                ' Ret is set before the fields are copied. If a later read throws, the message box
                ' shows the error and Ret is set back to False.
                RetType.Ret = True

                ' Val gives 0 for text with no leading number. A DBNull cell passed to Trim cannot
                ' convert to String and throws, which lands in the Catch.
                RetType.PONO = Val(HelpDT.Rows(0).Item("PoNo"))
                RetType.PoDT = Trim(HelpDT.Rows(0).Item("PoDt"))
                RetType.IPONO = Val(HelpDT.Rows(0).Item("IPoNo"))
                RetType.OrderID = Val(HelpDT.Rows(0).Item("OrderID"))
                RetType.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNO"))
                RetType.Style = Trim(HelpDT.Rows(0).Item("Style"))
                RetType.ArtNo = Trim(HelpDT.Rows(0).Item("ArtNo"))
                RetType.Company = Trim(HelpDT.Rows(0).Item("Company"))
                RetType.CompanyId = Val(HelpDT.Rows(0).Item("companyID"))
                RetType.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                RetType.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                RetType.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                RetType.unitId = Val(HelpDT.Rows(0).Item("UnitID"))


            End If
        Catch ex As Exception
            RetType.Ret = False
            MsgBox(ex.ToString)
        End Try


        ' Assigning to the function name sets the return value. Because it sits after the Try,
        ' both the success and the exception paths return RetType.
        FabIssPOHelp = RetType
    End Function
    ''' <summary>
    ''' Follows the same flow as FabIssPOHelp but also returns PurNo, ProcessPoNo and the vendor. It
    ''' takes the unit from kPurchaseunit and reaches order data through tblFabSPec, not through the
    ''' header's OrderID.
    ''' </summary>
    Function GreyIssPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As FabIssType
        StrColName = New Object(17) {}
        StrColCap = New Object(17) {}
        StrColWidth = New Object(17) {}
        StrColName(0) = "PurNo"
        StrColName(1) = "PONo"
        StrColName(2) = "PoDt"
        StrColName(3) = "IPONO"
        StrColName(4) = "OrderID"
        StrColName(5) = "OrderNo"
        StrColName(6) = "Style"
        StrColName(7) = "ArtNo"
        StrColName(8) = "Company"
        StrColName(9) = "CompanyID"
        StrColName(10) = "Buyer"
        StrColName(11) = "BuyerID"
        StrColName(12) = "Unit"
        StrColName(13) = "UnitID"
        StrColName(14) = "ProcessPoNo"
        StrColName(15) = "Vendor"
        StrColName(16) = "VendorID"


        StrColCap(0) = "PurNo"
        StrColCap(1) = "PO No"
        StrColCap(2) = "Po Dt"
        StrColCap(3) = "IpoNO"
        StrColCap(4) = "OrderId"
        StrColCap(5) = "OrderNo"
        StrColCap(6) = "Style"
        StrColCap(7) = "ArtNo"
        StrColCap(8) = "Company"
        StrColCap(9) = "CompanyID"
        StrColCap(10) = "Buyer"
        StrColCap(11) = "BuyerID"
        StrColCap(12) = "Unit"
        StrColCap(13) = "UnitID"
        StrColCap(14) = "ProcessPoNo"
        StrColCap(15) = "Vendor"
        StrColCap(16) = "VendorID"

        ' Here PONo has width 0 and PurNo is the first, widest column. The user picks by PurNo,
        ' while PONo is still returned.
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 70
        StrColWidth(3) = 70
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 50
        StrColWidth(7) = 60
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 100
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0


        If blnPoClose = True Then
            StrCond = StrCond & " and P.PoClose='N'"


        End If

        ' kPurchaseunit is matched on both TypeID and Type, so a unit joins only when the header's
        ' Type agrees as well as its ToUnit. Orders come through D.SPNo and tblFabSPec. A PO whose
        ' details point at specs of two different orders therefore yields two rows, one per order,
        ' even after Distinct.
        HelpQry = " Select Distinct P.PurNo,P.PoNO,Convert(Varchar(10),P.PoDt,103) as PoDt,Q.IPONO,Q.OrderID, " & _
                  " Q.OrderNo,Q.Style,Q.ArtNo, " & _
                  " Q.Company,Q.CompanyId,Q.Buyer, " & _
                  " Q.BuyerId,G.unitName as Unit,G.TypeID as UnitID,ProcessPoNo,V.AccName as Vendor,V.AccID as VendorID  " & _
                  " from  tblFabpurHdr P,QryBookedOrders Q,kPurchaseunit G,tblfabPurDtl D,tblFabricMst F,tblFabSPec S,tblGenmst V " & _
                  " where  G.typeID=P.ToUnit " & _
                  " And G.Type=P.Type " & _
                  " And F.FabID=D.FabID And s.OrderID=q.OrderID " & StrCond & " and D.SPNo=S.SPNo And V.AccID=P.VendorID " & _
                  " And P.PoNo=d.PoNo Order by P.PONo Desc"


        Dim RetType As FabIssType

        Dim frmH As New frmHelp
        Dim Response As Boolean

        Response = frmH.PopulateControls(0, "Grey PoNo Help")
        If Response = True Then frmH.ShowDialog()

        Try
            Response = If(HelpDT.Rows.Count = 0, False, True)
            If Response = True Then
                ' The Catch below does not reset Ret. A read that throws partway returns Ret True,
                ' with the fields read before the failure filled and the rest left at their
                ' defaults.
                RetType.Ret = True

                RetType.PurNo = Val(HelpDT.Rows(0).Item("Purno"))
                RetType.PONO = Val(HelpDT.Rows(0).Item("PoNo"))
                RetType.PoDT = Trim(HelpDT.Rows(0).Item("PoDt"))
                RetType.IPONO = Val(HelpDT.Rows(0).Item("IPoNo"))
                RetType.OrderID = Val(HelpDT.Rows(0).Item("OrderID"))
                RetType.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNO"))
                RetType.Style = Trim(HelpDT.Rows(0).Item("Style"))
                RetType.ArtNo = Trim(HelpDT.Rows(0).Item("ArtNo"))
                RetType.Company = Trim(HelpDT.Rows(0).Item("Company"))
                RetType.CompanyId = Val(HelpDT.Rows(0).Item("companyID"))
                RetType.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                RetType.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                RetType.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                RetType.unitId = Val(HelpDT.Rows(0).Item("UnitID"))
                RetType.ProcessPoNo = Val(HelpDT.Rows(0).Item("ProcessPoNo"))
                RetType.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                RetType.vendorID = Val(HelpDT.Rows(0).Item("VendorID"))


            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        GreyIssPOHelp = RetType
    End Function
    ''' <summary>
    ''' Lists trim purchase orders that carry a process PO, with the unit from tblCompanyMst and
    ''' order data through tblTrimSpec. It returns the same FabIssType as the fabric lookups, using
    ''' its ProcPurNo and ProcPoNo fields.
    ''' </summary>
    Function TrimGreyIssPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As FabIssType
        StrColName = New Object(15) {}
        StrColCap = New Object(15) {}
        StrColWidth = New Object(15) {}
        StrColName(0) = "PurNo"
        StrColName(1) = "PONo"
        StrColName(2) = "PoDt"
        StrColName(3) = "IPONO"
        StrColName(4) = "OrderID"
        StrColName(5) = "OrderNo"
        StrColName(6) = "Style"
        StrColName(7) = "ArtNo"
        StrColName(8) = "Company"
        StrColName(9) = "CompanyID"
        StrColName(10) = "Buyer"
        StrColName(11) = "BuyerID"
        StrColName(12) = "Unit"
        StrColName(13) = "UnitID"
        StrColName(14) = "ProcPurNo"
        StrColName(15) = "ProcPoNo"


        StrColCap(0) = "PurNo"
        StrColCap(1) = "PO No"
        StrColCap(2) = "Po Dt"
        StrColCap(3) = "IpoNO"
        StrColCap(4) = "OrderId"
        StrColCap(5) = "OrderNo"
        StrColCap(6) = "Style"
        StrColCap(7) = "ArtNo"
        StrColCap(8) = "Company"
        StrColCap(9) = "CompanyID"
        StrColCap(10) = "Buyer"
        StrColCap(11) = "BuyerID"
        StrColCap(12) = "Unit"
        StrColCap(13) = "UnitID"
        StrColCap(14) = "ProcessPurNo"
        StrColCap(15) = "ProcessPoNo"

        StrColWidth(0) = 70
        StrColWidth(1) = 70
        StrColWidth(2) = 70
        StrColWidth(3) = 70
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 50
        StrColWidth(7) = 60
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 100
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0


        If blnPoClose = True Then
            StrCond = StrCond & " and P.PoClose='N'"


        End If

        ' ProcPoNo <> 0 keeps only POs with a nonzero process PO number. PurNo must remain the
        ' first select column, because the result reads it by position.
        HelpQry = " Select Distinct P.PurNo,P.PoNO," & _
                  " Convert(Varchar(10),P.PoDt,103) as PoDt,Q.IPONO, " & _
                  " Q.OrderID,Q.OrderNo,Q.Style,Q.ArtNo,Q.Company, " & _
                  " Q.CompanyId,Q.Buyer,Q.BuyerId,G.Company as Unit, " & _
                  " G.CompanyID as UnitID,ProcPurNo,ProcPoNo " & _
                  " from tblTrimpurHdr P,QryBookedOrders Q,tblCompanyMst G,tblTrimPurDtl D,QryTrimMst F,tblTrimSpec S " & _
                  " where G.CompanyID=P.ToUnit  " & _
                  " And P.PoNo=d.PONo " & _
                  " And ProcPoNo <> 0 " & _
                  " And F.TrimID=D.TrimID And S.SpNo=D.spNo " & StrCond & " " & _
                  " And S.OrderID=Q.ORderID " & _
                  " Order by P.PONo Desc "

        Dim RetType As FabIssType

        Dim frmH As New frmHelp
        Dim Response As Boolean


        Response = frmH.PopulateControls(0, "Trim Process PoNo Help")
        If Response = True Then frmH.ShowDialog()

        Try
            Response = If(HelpDT.Rows.Count = 0, False, True)
            If Response = True Then
                RetType.Ret = True

                ' Item(0) is the first select column, P.PurNo. Reordering the select list would
                ' change what lands in PurNo.
                RetType.PurNo = Trim(HelpDT.Rows(0).Item(0))
                RetType.PONO = Val(HelpDT.Rows(0).Item("PoNo"))
                RetType.PoDT = Trim(HelpDT.Rows(0).Item("PoDt"))
                RetType.IPONO = Val(HelpDT.Rows(0).Item("IPoNo"))
                RetType.OrderID = Val(HelpDT.Rows(0).Item("OrderID"))
                RetType.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNO"))
                RetType.Style = Trim(HelpDT.Rows(0).Item("Style"))
                RetType.ArtNo = Trim(HelpDT.Rows(0).Item("ArtNo"))
                RetType.Company = Trim(HelpDT.Rows(0).Item("Company"))
                RetType.CompanyId = Val(HelpDT.Rows(0).Item("companyID"))
                RetType.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                RetType.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                RetType.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                RetType.unitId = Val(HelpDT.Rows(0).Item("UnitID"))
                ' ProcPurNo is kept as trimmed text, while ProcPoNo goes through Val and becomes 0
                ' when it has no leading number.
                RetType.ProcPurNo = Trim(HelpDT.Rows(0).Item("ProcPurNo"))
                RetType.ProcPoNo = Val(HelpDT.Rows(0).Item("ProcPoNo"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        TrimGreyIssPOHelp = RetType
    End Function
    ''' <summary>
    ''' Offers the tblGenMst accounts of AccType 'P' or 'F' as units. It takes no condition, ignores
    ''' DefText and fills only Unit and unitId in the result.
    ''' </summary>
    Function UnitIssue(ByVal DefText As String) As FabIssType
        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}
        StrColName(0) = "Unit"
        StrColName(1) = "UnitID"

        StrColCap(0) = "Unit"
        StrColCap(1) = "UnitID"

        StrColWidth(0) = 150
        StrColWidth(1) = 0


        ' No caller text is appended, so the OR needs no parentheses. ORDER BY uses the Unit
        ' alias, which SQL Server accepts.
        HelpQry = " Select AccName as Unit,AccId as UnitID from tblGenMst G Where G.AccType='P' or G.AccType='F' " & _
                  " Order by Unit "

        Dim RetType As FabIssType

        Dim frmH As New frmHelp
        Dim Response As Boolean


        Response = frmH.PopulateControls(0, "Unit Help")
        If Response = True Then frmH.ShowDialog()

        Try
            Response = If(HelpDT.Rows.Count = 0, False, True)
            If Response = True Then
                RetType.Ret = True

                RetType.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                RetType.unitId = Val(HelpDT.Rows(0).Item("UnitID"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        UnitIssue = RetType
    End Function

    ''' <summary>
    ''' Lists open trim purchase orders and returns a TrimPOType. It is the only function here that
    ''' passes DefText to the dialog, trimmed. It zeroes the widths of columns that StrCond already
    ''' constrains.
    ''' </summary>
    Function RecTrimsPOHelp(ByVal DefText As String, ByVal StrCond As String) As TrimPOType
        StrColName = New Object(9) {}
        StrColCap = New Object(9) {}
        StrColWidth = New Object(9) {}
        StrColName(0) = "PurNo"
        StrColName(1) = "PoDt"
        StrColName(2) = "DelDt"
        StrColName(3) = "VendorId"
        StrColName(4) = "Vendor"
        StrColName(5) = "PoType"
        StrColName(6) = "PONo"
        StrColName(7) = "Company"
        StrColName(8) = "companyID"
        StrColName(9) = "ToUnit"

        StrColCap(0) = "PO. No"
        StrColCap(1) = "Po Dt"
        StrColCap(2) = "Del Dt"
        StrColCap(3) = "Vendor Id"
        StrColCap(4) = "Vendor"
        StrColCap(5) = "PoType"
        StrColCap(6) = "PONo"
        StrColCap(7) = "Company"
        StrColCap(8) = "CompanyID"
        StrColCap(9) = "ToUnit"

        ' PurNo is the first and visible column. VendorId, PONo, companyID and ToUnit get width 0
        ' but are still read back.
        StrColWidth(0) = 70
        StrColWidth(1) = 70
        StrColWidth(2) = 70
        StrColWidth(3) = 0

        ' The check is a case-insensitive substring search. A StrCond of " And G.AccID=15"
        ' contains "accid", so the Vendor column gets width 0. Any other text containing those
        ' letters would do the same.
        If InStr(LCase(StrCond), "accid") > 0 Then
            StrColWidth(4) = 0
        Else
            StrColWidth(4) = 100
        End If


        StrColWidth(5) = 50
        StrColWidth(6) = 0

        ' Likewise, any "tounit" in StrCond, in any letter case, sets the Company width to 0.
        If InStr(LCase(StrCond), "tounit") > 0 Then
            StrColWidth(7) = 0
        Else
            StrColWidth(7) = 100
        End If


        StrColWidth(8) = 0
        StrColWidth(9) = 0

        ' PoClose='N' is fixed in this query, so closed trim POs never appear and there is no flag
        ' to include them. ToUnit is an alias of C.CompanyID, joined through H.companyID, not a
        ' header ToUnit column. StrCond follows ANDed conditions and needs a leading " And".
        HelpQry = " Select Distinct PurNo,convert(char(10),H.PODt,103) as PODt, " & _
                   "Convert(char(10),H.DelDt,103) as DelDt,G.AccId as VendorID,G.AccName as Vendor,PoType,H.PONO,C.Company,C.CompanyId,C.CompanyID as ToUnit " & _
                   " from tblGenMSt G ,tblTrimPurHdr H,tblTrimPurDtl D,tblcompanymst C " & _
                    " Where G.AccID=H.VendorID And D.PONO=H.PONO And PoClose='N' And  C.CompanyID=H.companyID " & StrCond & " " & _
                   " Order by H.PONO desc "


        Dim RetType As TrimPOType

        Dim frmH As New frmHelp
        Dim Response As Boolean


        Response = frmH.PopulateControls(0, "Trim PoNo Help", 0, Trim(DefText))
        If Response = True Then frmH.ShowDialog()

        Try
            Response = If(HelpDT.Rows.Count = 0, False, True)
            If Response = True Then
                RetType.Ret = True

                ' PurNo is read by position as the first select column, so it must stay first.
                RetType.PurNo = Trim(HelpDT.Rows(0).Item(0))
                RetType.PONO = Val(HelpDT.Rows(0).Item("PoNo"))
                RetType.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                RetType.DelDt = Trim(HelpDT.Rows(0).Item("DelDt"))
                RetType.vendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                RetType.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                RetType.PoType = Trim(HelpDT.Rows(0).Item("POType"))
                RetType.Company = Trim(HelpDT.Rows(0).Item("company"))
                ' CompanyId is read from the ToUnit alias, which holds the same C.CompanyID value
                ' as the CompanyID column in that row.
                RetType.CompanyId = Val(HelpDT.Rows(0).Item("ToUnit"))

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        RecTrimsPOHelp = RetType
    End Function

End Class
