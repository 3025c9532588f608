Partial Public Class clsGblSearch

    ''' <summary>
    ''' Shows the multi-select production-process lookup and returns the chosen rows as parallel
    ''' arrays. The column arrays and HelpQry are filled before the form is built and populated.
    ''' HelpDT is read after the dialog closes. Ret is set to True only when HelpDT has at least one
    ''' row, so callers should test Ret before touching the arrays.
    ''' </summary>
    Public Function ProdProcessHelpMulti(Optional ByVal StrDefText As String = "", Optional ByVal strProcessID As String = "", Optional ByVal StrSerCond As String = "") As ProdProcessTypeMulti

        Dim frmHelp1 As frmHelpmulti
        Dim strCond As String
        Dim ErrorFound As Boolean
        Dim rowcntr As Integer
        Dim i As Integer
        strCond = ""


        ' ReDim with an upper bound of 2 gives three slots, indexes 0 to 2, one for each column
        ' named below. The three arrays are indexed together and follow the order of the SELECT
        ' list.
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)


        StrColName(0) = "ProdName"
        StrColName(1) = "ProdProcessID"
        StrColName(2) = "ProdPurchase"


        StrColCap(0) = "Production Name"
        StrColCap(1) = "Process Id"
        StrColCap(2) = "ProdPurchase"

        ' Only the process name gets a display width. ProdProcessID and ProdPurchase have width 0,
        ' but they are still queried and copied into the result.
        StrColWidth(0) = 520
        StrColWidth(1) = 0
        StrColWidth(2) = 0

        ' At this point ErrorFound only means that an exclusion list was passed. With strProcessID
        ' "3,7" the condition becomes " And ProdProcessId Not in (3,7)". The text is inserted as
        ' it stands, so it must be a comma-separated list that SQL accepts inside the parentheses.
        ErrorFound = Not Trim(strProcessID) = ""
        If ErrorFound Then
            strCond = strCond & " And ProdProcessId Not in (" & Trim(strProcessID) & ")"
        End If
        ' StrSerCond is appended after the exclusion, so it must begin with its own " And ..." to
        ' follow the "Where 1=1" clause.
        strCond = strCond & StrSerCond

        ' "Where 1=1" lets every optional fragment start with " And", whether or not another
        ' fragment comes before it.
        HelpQry = " Select ProdName,ProdProcessId, ProdPurchase From  tblProdProcessMst  " & _
                  "Where 1=1 " & strCond & " Order by ProdProcessID "

        frmHelp1 = New frmHelpmulti

        ' ErrorFound is reused here to hold the PopulateControls result, and the dialog is shown
        ' only when that result is True. HelpDT is read afterwards in either case.
        ErrorFound = frmHelp1.PopulateControls(0, "Production  Process Help", 1, Trim(StrDefText))
        If ErrorFound Then frmHelp1.ShowDialog()

        Try
            ' An empty HelpDT leaves the arrays unallocated and Ret unset.
            ErrorFound = HelpDT.Rows.Count = 0
            If Not ErrorFound Then

                ' rowcntr is the last index, so each array gets exactly HelpDT.Rows.Count
                ' elements. With 4 rows it is 3, and the arrays hold indexes 0 to 3.
                rowcntr = HelpDT.Rows.Count - 1
                ReDim ProdProcessHelpMulti.ProdProcessId(rowcntr)
                ReDim ProdProcessHelpMulti.ProdName(rowcntr)
                ReDim ProdProcessHelpMulti.ProdPurchase(rowcntr)

                For i = 0 To rowcntr
                    ProdProcessHelpMulti.ProdName(i) = Trim(HelpDT.Rows(i).Item("ProdName"))
                    ' Val turns the id into a number by reading only its leading numeric part.
                    ProdProcessHelpMulti.ProdProcessId(i) = Val(HelpDT.Rows(i).Item("ProdProcessId"))
                    ProdProcessHelpMulti.ProdPurchase(i) = Trim(HelpDT.Rows(i).Item("ProdPurchase"))
                Next
                ' Ret is set after the loop, so a failure on any row returns without Ret being
                ' True.
                ProdProcessHelpMulti.Ret = True
            End If

        Catch ex As Exception
            ' The full exception text is shown, and the function leaves with whatever fields were
            ' already filled.
            MsgBox(ex.ToString)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Multi-select IPO lookup over QryBookedOrders. The query starts from a fixed column list.
    ''' Optional filters are then added in a fixed order: buyer/user restriction, not cancelled, not
    ''' closed, the caller's StrCond, and finally ordering by newest IPO first.
    ''' </summary>
    Public Function IPOHelpMulti(Optional ByVal StrDeftext As String = "", _
        Optional ByVal StrCond As String = "", _
        Optional ByVal blnChkBuyerLog As Boolean = False, _
                Optional ByVal blnWithCancel As Boolean = False, _
                Optional ByVal blnWithClose As Boolean = False) As IPONOMulti
        Dim i As Integer
        Dim rowcntr As Integer
        Dim frmHelp1 As frmHelpmulti

        ' The names at indexes 0 to 28 follow the SELECT list one for one and are the keys the
        ' grid uses for its columns.
        ReDim StrColName(29)
        ReDim StrColCap(29)
        ReDim StrColWidth(29)

        StrColName(0) = "Ipono"
        StrColName(1) = "Orderid"
        StrColName(2) = "Orderno"
        StrColName(3) = "Style"
        StrColName(4) = "ShipDt"
        StrColName(5) = "ArtNo"
        StrColName(6) = "Garment"
        StrColName(7) = "Season"
        StrColName(8) = "Qty"
        StrColName(9) = "Buyer"
        StrColName(10) = "Company"
        StrColName(11) = "GarmentID"
        StrColName(12) = "SeasonID"
        StrColName(13) = "CompanyID"
        StrColName(14) = "BuyerID"
        StrColName(15) = "Country"
        StrColName(16) = "CountryID"
        StrColName(17) = "OrderDT"
        StrColName(18) = "WdQty"
        StrColName(19) = "FabSpec"
        StrColName(20) = "TrimSpec"
        StrColName(21) = "GarmentType"
        StrColName(22) = "FabLockDt"
        StrColName(23) = "TrimLockDt"
        StrColName(24) = "IpoDt"
        StrColName(25) = "PropSpec"
        StrColName(26) = "Exchange"
        StrColName(27) = "Curr"
        StrColName(28) = "CostNo"

        StrColCap(0) = "IpoNo"
        StrColCap(1) = "Orderid"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "Style"
        StrColCap(4) = "ShipDt"
        StrColCap(5) = "Article. No"
        StrColCap(6) = "Garment"
        StrColCap(7) = "Season"
        StrColCap(8) = "Qty"
        StrColCap(9) = "Buyer"
        StrColCap(10) = "Company"
        StrColCap(11) = "GarmentID"
        StrColCap(12) = "SeasonID"
        StrColCap(13) = "CompanyID"
        StrColCap(14) = "BuyerID"
        StrColCap(15) = "Country"
        StrColCap(16) = "CountryID"
        StrColCap(17) = "OrderDt"
        StrColCap(18) = "WoQty"
        StrColCap(19) = "FabSpec"
        StrColCap(20) = "TrimSpec"
        StrColCap(21) = "GarmentType"
        StrColCap(22) = "FabLockDt"
        StrColCap(23) = "TrimLockDt"
        StrColCap(24) = "IpoDt"
        StrColCap(25) = "PropSpec"
        StrColCap(26) = "Exchange"
        StrColCap(27) = "Curr"
        StrColCap(28) = "CostNo"

        ' Display widths go to IpoNo, Orderno and the six columns from Style to Qty, and may go to
        ' Buyer and Company. Every other column has width 0 but is still read back into the
        ' result.
        StrColWidth(0) = 60
        StrColWidth(1) = 0
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 80

        ' The Buyer column gets width 0 when the caller's condition already mentions a buyer id,
        ' tested without regard to case. For example, StrCond " And BuyerId=12" lowercases to text
        ' containing "buyerid", so the width is 0; otherwise it is 100. Company below works the
        ' same way with "companyid".
        If InStr(LCase(StrCond), "buyerid") > 0 Then
            StrColWidth(9) = 0
        Else
            StrColWidth(9) = 100
        End If
        If InStr(LCase(StrCond), "companyid") > 0 Then
            StrColWidth(10) = 0
        Else
            StrColWidth(10) = 100
        End If
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 0
        StrColWidth(27) = 0
        StrColWidth(28) = 0

        ' ShipDt, FabLockDt, TrimLockDt and IpoDt are converted to text with SQL Server style 103
        ' (dd/mm/yyyy) and keep their names through "as". OrderDt comes back in its stored type.
        HelpQry = " Select Ipono,Orderid,Orderno,Style,Convert(varchar(10),ShipDt,103)as ShipDt,ArtNo,Garment, " & _
                  " Season,Qty, Buyer, Company,GarmentId,SeasonID, " & _
                  " CompanyId,BuyerId,Country,CountryID,  " & _
                  " OrderDt,Wdqty, " & _
                  " FabSpec,TrimSpec, GarmentType, " & _
                  " Convert(varchar(10),FabLockDt,103)as FabLockDt, Convert(varchar(10),TrimLockDt,103)as TrimLockDt, Convert(varchar(10),IpoDt,103) as IpoDt, " & _
                  " PropSpec,Exchange,Curr,CostNo " & _
                  " From QryBookedOrders O " & _
                  " Where 1 = 1 "
        ' strBuyerIds is appended without added parentheses, so it must already be a bracketed
        ' list such as "(4,9)". The UserId filter is added only when the login also has
        ' blnBuyerlog set.
        If blnChkBuyerLog Then
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog Then HelpQry = HelpQry & " And UserId =" & Val(gblUserDet.intUserId)
        End If
        If blnWithCancel Then HelpQry = HelpQry & " And Cancelled ='N'"
        If blnWithClose Then HelpQry = HelpQry & " And Closed ='N'"
        ' StrCond is appended just before Order by, so it must start with " And" and must not
        ' carry its own ordering.
        If Len(StrCond) > 0 Then HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Ipono Desc"

        frmHelp1 = New frmHelpmulti

        ' The log label is visible only for buyer-restricted lookups. Its text is changed only
        ' when the user filter also applies; otherwise it keeps whatever text the form gives it.
        If blnChkBuyerLog Then
            frmHelp1.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then
                frmHelp1.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            frmHelp1.lblLog.Visible = False
        End If

        If frmHelp1.PopulateControls(0, "IPO Selection", 1, Trim(StrDeftext)) Then frmHelp1.ShowDialog()
        Try

            ' Every array is sized from the same row count, so index i in each array describes the
            ' same selected row.
            If Not HelpDT.Rows.Count = 0 Then
                rowcntr = HelpDT.Rows.Count - 1
                ReDim IPOHelpMulti.Orderid(rowcntr)
                ReDim IPOHelpMulti.Ipono(rowcntr)
                ReDim IPOHelpMulti.OrderNo(rowcntr)
                ReDim IPOHelpMulti.Style(rowcntr)
                ReDim IPOHelpMulti.Article(rowcntr)
                ReDim IPOHelpMulti.Garment(rowcntr)
                ReDim IPOHelpMulti.Season(rowcntr)
                ReDim IPOHelpMulti.Qty(rowcntr)
                ReDim IPOHelpMulti.Buyer(rowcntr)
                ReDim IPOHelpMulti.Company(rowcntr)
                ReDim IPOHelpMulti.GarmentId(rowcntr)
                ReDim IPOHelpMulti.SeasonID(rowcntr)
                ReDim IPOHelpMulti.CompanyID(rowcntr)
                ReDim IPOHelpMulti.BuyerID(rowcntr)
                ReDim IPOHelpMulti.country(rowcntr)
                ReDim IPOHelpMulti.CountryID(rowcntr)
                ReDim IPOHelpMulti.OrderDt(rowcntr)
                ReDim IPOHelpMulti.WoQty(rowcntr)
                ReDim IPOHelpMulti.FabSpec(rowcntr)
                ReDim IPOHelpMulti.TrimSpec(rowcntr)
                ReDim IPOHelpMulti.GarmentType(rowcntr)
                ReDim IPOHelpMulti.FLockDt(rowcntr)
                ReDim IPOHelpMulti.TLockDt(rowcntr)
                ReDim IPOHelpMulti.IPODt(rowcntr)
                ReDim IPOHelpMulti.ShipDt(rowcntr)
                ReDim IPOHelpMulti.PropSpec(rowcntr)
                ReDim IPOHelpMulti.ExRate(rowcntr)
                ReDim IPOHelpMulti.Curr(rowcntr)
                ReDim IPOHelpMulti.CostNo(rowcntr)
                ' Columns are read by name, and several names differ from the field names:
                ' "Artno", "Wdqty", "FabLockDt" and "TrimLockDt" feed Article, WoQty, FLockDt and
                ' TLockDt. Renaming either side breaks the mapping. DataTable column lookup
                ' ignores case, so "exchange" finds Exchange.
                For i = 0 To rowcntr

                    IPOHelpMulti.Orderid(i) = HelpDT.Rows(i).Item("Orderid")
                    IPOHelpMulti.Ipono(i) = HelpDT.Rows(i).Item("Ipono")
                    IPOHelpMulti.OrderNo(i) = HelpDT.Rows(i).Item("Orderno")
                    IPOHelpMulti.Style(i) = HelpDT.Rows(i).Item("Style")
                    IPOHelpMulti.Article(i) = HelpDT.Rows(i).Item("Artno")
                    IPOHelpMulti.Garment(i) = HelpDT.Rows(i).Item("Garment")
                    IPOHelpMulti.Season(i) = HelpDT.Rows(i).Item("Season")
                    IPOHelpMulti.Qty(i) = HelpDT.Rows(i).Item("Qty")
                    IPOHelpMulti.Buyer(i) = HelpDT.Rows(i).Item("Buyer")
                    IPOHelpMulti.Company(i) = HelpDT.Rows(i).Item("Company")
                    IPOHelpMulti.GarmentId(i) = HelpDT.Rows(i).Item("GarmentID")
                    IPOHelpMulti.SeasonID(i) = HelpDT.Rows(i).Item("SeasonID")
                    IPOHelpMulti.CompanyID(i) = HelpDT.Rows(i).Item("CompanyID")
                    IPOHelpMulti.BuyerID(i) = HelpDT.Rows(i).Item("BuyerID")
                    IPOHelpMulti.country(i) = HelpDT.Rows(i).Item("Country")
                    IPOHelpMulti.CountryID(i) = HelpDT.Rows(i).Item("CountryID")
                    IPOHelpMulti.OrderDt(i) = HelpDT.Rows(i).Item("OrderDt")
                    IPOHelpMulti.WoQty(i) = HelpDT.Rows(i).Item("Wdqty")
                    IPOHelpMulti.FabSpec(i) = HelpDT.Rows(i).Item("FabSpec")
                    IPOHelpMulti.TrimSpec(i) = HelpDT.Rows(i).Item("TrimSpec")
                    IPOHelpMulti.GarmentType(i) = HelpDT.Rows(i).Item("GarmentType")
                    IPOHelpMulti.FLockDt(i) = HelpDT.Rows(i).Item("FabLockDt")
                    IPOHelpMulti.TLockDt(i) = HelpDT.Rows(i).Item("TrimLockDt")
                    IPOHelpMulti.IPODt(i) = HelpDT.Rows(i).Item("IpoDt")
                    IPOHelpMulti.ShipDt(i) = HelpDT.Rows(i).Item("ShipDt")
                    IPOHelpMulti.PropSpec(i) = HelpDT.Rows(i).Item("PropSpec")
                    ' Val and Trim are applied only to ExRate, Curr and CostNo. The other fields
                    ' take the raw item value as returned by the query.
                    IPOHelpMulti.ExRate(i) = Val(HelpDT.Rows(i).Item("exchange"))
                    IPOHelpMulti.Curr(i) = Trim(HelpDT.Rows(i).Item("Curr"))
                    IPOHelpMulti.CostNo(i) = Val(HelpDT.Rows(i).Item("Costno"))


                Next
                ' Ret becomes True only after every row has been copied.
                IPOHelpMulti.Ret = True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Multi-select status lookup that returns TrackName and TrackId arrays. The query takes one of
    ''' two join shapes, depending on whether a type or template group is given. StrDeftext is
    ''' passed to the form as its starting text.
    ''' </summary>
    Public Function TrackHelpMulti(Optional ByVal StrDeftext As String = "", _
    Optional ByVal StrCond As String = "", _
    Optional ByVal blnChkBuyerLog As Boolean = False, _
    Optional ByVal blnWithCancel As Boolean = False, _
    Optional ByVal blnWithClose As Boolean = False, _
    Optional ByVal lngColIndex As Integer = 1, _
    Optional ByVal StrType As String = "", Optional ByVal StrGroup As String = "") As TrackMulti

        Dim frmHelp1 As frmHelpmulti
        Dim i As Integer
        Dim rowcntr As Integer

        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)

        ' Only indexes 0 and 1 are named here, for the two columns the query returns.
        StrColName(0) = "TrackName"
        StrColName(1) = "TrackID"

        StrColCap(0) = "Status Name"
        StrColCap(1) = "Track ID"
        StrColWidth(0) = 400
        StrColWidth(1) = 0

        ' When either filter is given, tblTrackAssign is joined so that its TemplateGroup and Type
        ' can be tested. Otherwise the query leaves that table out.
        If Len(StrType) > 0 Or Len(StrGroup) > 0 Then
            ' Distinct is needed because the joins across headers, details and user rows repeat
            ' the same track once for each matching row.
            HelpQry = "Select  Distinct M.TrackName,M.TrackId " & _
            " from  tblCPHdr H,tblCPDtl D,tblTrackAssign as A,TblTrackMst M,tblCPUserDtl U,tblUserMst UM " & _
            " Where D.TANo = H.TANO " & _
            "And M.TrackId = D.TrackId and A.TrackId=M.TrackId  and U.TaNo = D.TaNo and U.TaNo = H.TaNo and  Um.UserId  = U.UserId "
            If Len(StrGroup) > 0 Then
                ' Single quotes are doubled before the value is embedded. For example, a group
                ' named O'Neil becomes 'O''Neil', which keeps the string literal closed.
                HelpQry = HelpQry & " and A.TemplateGroup='" & Replace(StrGroup, "'", "''") & "'"
            End If
            If Len(StrType) > 0 Then
                HelpQry = HelpQry & " and A.Type='" & Replace(StrType, "'", "''") & "'"
            End If

        Else
            HelpQry = "Select  Distinct M.TrackName,M.TrackId " & _
            " from  tblCPHdr H,tblCPDtl D,TblTrackMst M,tblCPUserDtl U,tblUserMst UM " & _
            " Where D.TANo = H.TANO " & _
            "And M.TrackId = D.TrackId  and U.TaNo = D.TaNo and U.TaNo = H.TaNo and  Um.UserId  = U.UserId "
        End If
        ' The TrackId ordering applies to both query shapes.
        HelpQry = HelpQry & " Order by M.TrackId "

        frmHelp1 = New frmHelpmulti
        If frmHelp1.PopulateControls(0, "Task List", 1, Trim(StrDeftext)) Then frmHelp1.ShowDialog()

        Try
            If Not HelpDT.Rows.Count = 0 Then

                rowcntr = HelpDT.Rows.Count - 1
                ' Both arrays are sized to the row count, and Ret is set only after every row is
                ' copied.
                ReDim TrackHelpMulti.TrackName(rowcntr)
                ReDim TrackHelpMulti.TrackId(rowcntr)
                For i = 0 To rowcntr
                    TrackHelpMulti.TrackName(i) = HelpDT.Rows(i).Item("TrackName")
                    TrackHelpMulti.TrackId(i) = HelpDT.Rows(i).Item("TrackId")
                Next
                TrackHelpMulti.Ret = True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        End Try
    End Function
    '******************************************************************
    'For IPONO Help which brings all IPONO  details in A Single IPONO FOR Reprints


    Public Function IPOStyleHelp(Optional ByVal StrDeftext As String = "", _
    Optional ByVal StrCond As String = "", _
    Optional ByVal blnChkBuyerLog As Boolean = False, _
            Optional ByVal blnWithCancel As Boolean = False, _
            Optional ByVal blnWithClose As Boolean = False) As IPONO


        ' Single-select IPO lookup that collapses booked-order rows into one line per IPO, style
        ' and article. The 18 names at indexes 0 to 17 follow the aggregated SELECT list.
        ReDim StrColName(28)
        ReDim StrColCap(28)
        ReDim StrColWidth(28)

        StrColName(0) = "IPONO"
        StrColName(1) = "Style"
        StrColName(2) = "ArtNo"
        StrColName(3) = "OrderID"
        StrColName(4) = "OrderNo"
        StrColName(5) = "company"
        StrColName(6) = "companyID"
        StrColName(7) = "Buyer"
        StrColName(8) = "BuyerID"
        StrColName(9) = "Garment"
        StrColName(10) = "GarmentId"
        StrColName(11) = "country"
        StrColName(12) = "CountryID"
        StrColName(13) = "Season"
        StrColName(14) = "SeasonId"
        StrColName(15) = "Curr"
        StrColName(16) = "Exchange"
        StrColName(17) = "Qty"

        StrColCap(0) = "IPONO"
        StrColCap(1) = "Style"
        StrColCap(2) = "Article. No"
        StrColCap(3) = "OrderID"
        StrColCap(4) = "OrderNo"
        StrColCap(5) = "Company"
        StrColCap(6) = "CompanyID"
        StrColCap(7) = "Buyer"
        StrColCap(8) = "BuyerID"
        StrColCap(9) = "Garment"
        StrColCap(10) = "GarmentID"
        StrColCap(11) = "Country"
        StrColCap(12) = "CountryID"
        StrColCap(13) = "Season"
        StrColCap(14) = "SeasonID"
        StrColCap(15) = "curr"
        StrColCap(16) = "Ex.Rate"
        StrColCap(17) = "Qty"

        StrColWidth(0) = 60
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        ' Rows are grouped so that each combination of IPO, style, article, company, buyer,
        ' country, garment, currency and rate appears once. OrderID is the group's largest order
        ' id and Qty its total; for example, two rows with quantities 100 and 250 give one row
        ' with Qty 350. OrderNo, Season and SeasonID are constants ('', '', 0).
        HelpQry = " Select distinct IPONO,Style,artNo,Max(OrderID) as OrderID,'' as OrderNo," & _
            " Company,CompanyID,Buyer,BuyerID,Garment,GarmentID,Country,CountryID,'' As Season,0 as SeasonID, " & _
            " curr, Exchange,Sum(Qty) as Qty " & _
        " from QrybookedORders  Where 1 = 1 "


        ' These are the same filters as in IPOHelpMulti. They sit before Group by, so they filter
        ' individual order rows before the totals are taken, and StrCond cannot refer to the
        ' aggregated columns.
        If blnChkBuyerLog Then
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog Then HelpQry = HelpQry & " And UserId =" & Val(gblUserDet.intUserId)
        End If
        If blnWithCancel Then HelpQry = HelpQry & " And Cancelled ='N'"
        If blnWithClose Then HelpQry = HelpQry & " And Closed ='N'"
        If Len(StrCond) > 0 Then HelpQry = HelpQry & StrCond

        HelpQry = HelpQry & " Group by IPONO,Style,Company,CompanyID,Buyer,BuyerID,ArtNo,Country,CountryID,Garment,GarmentID,Curr,Exchange "
        HelpQry = HelpQry & " Order by Ipono Desc"


        ' This uses the single-select frmHelp with a fifth PopulateControls argument of True,
        ' unlike the multi-select methods above.
        Dim frmHelp1 As frmHelp
        frmHelp1 = New frmHelp
        If blnChkBuyerLog Then
            frmHelp1.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then
                frmHelp1.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            frmHelp1.lblLog.Visible = False
        End If

        If frmHelp1.PopulateControls(0, "IPO Selection", 1, Trim(StrDeftext), True) Then frmHelp1.ShowDialog()
        Try

            ' Only the first row of HelpDT is read.
            If Not HelpDT.Rows.Count = 0 Then
                IPOStyleHelp.Orderid = HelpDT.Rows(0).Item("Orderid")
                IPOStyleHelp.Ipono = HelpDT.Rows(0).Item("Ipono")
                IPOStyleHelp.OrderNo = HelpDT.Rows(0).Item("Orderno")
                IPOStyleHelp.Style = HelpDT.Rows(0).Item("Style")
                IPOStyleHelp.Article = HelpDT.Rows(0).Item("Artno")
                IPOStyleHelp.Garment = HelpDT.Rows(0).Item("Garment")
                IPOStyleHelp.Season = HelpDT.Rows(0).Item("Season")
                IPOStyleHelp.Buyer = HelpDT.Rows(0).Item("Buyer")
                IPOStyleHelp.Company = HelpDT.Rows(0).Item("Company")
                IPOStyleHelp.GarmentID = HelpDT.Rows(0).Item("GarmentID")
                IPOStyleHelp.SeasonID = HelpDT.Rows(0).Item("SeasonID")
                IPOStyleHelp.CompanyID = HelpDT.Rows(0).Item("CompanyID")
                IPOStyleHelp.BuyerID = HelpDT.Rows(0).Item("BuyerID")
                IPOStyleHelp.country = HelpDT.Rows(0).Item("Country")
                IPOStyleHelp.CountryID = HelpDT.Rows(0).Item("CountryID")
                IPOStyleHelp.ExRate = Val(HelpDT.Rows(0).Item("exchange"))
                IPOStyleHelp.Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                ' Val turns the summed quantity and the exchange rate into numbers; Curr is
                ' trimmed.
                IPOStyleHelp.Qty = Val(HelpDT.Rows(0).Item("Qty"))
                IPOStyleHelp.Ret = True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        End Try

    End Function


End Class
