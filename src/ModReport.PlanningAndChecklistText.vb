' Produces two fixed-width text reports for one garment order, a purchase planning sheet and a
' check list, both laid out and shown through a DosPrint object. Each report starts with a boxed
' block of order details read from a single data row, then prints fabric and trims sections as
' tables. Data comes from WovenService calls that return XML, whose OuterXml is passed to
' GetDataSet to get a DataSet. Both methods follow the same sequence: set margins and page size,
' print headers and rows, assign a Table and its numbered entries, call PrintTable, then EndPage
' and DisplayReport(1).
Imports Target.BMS.ClsReports
Imports System.Drawing.Printing
Imports Target.BMS
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Web
Imports System.Web.UI
Partial Module ModReport

    ''' <summary>
    ''' Prints the purchase planning sheet for lngOrderId. When ReportTag is "PP" after trimming,
    ''' the actual-date columns are dropped from both tables, so only planned data appears; any
    ''' other tag keeps them.
    ''' </summary>
    Public Sub Dos_PurchasePlanning(ByVal lngOrderId As Long, ByVal ReportTag As String)

        Dim objDos As DosPrint
        Dim dsDos As DataSet
        Dim strXml As String
        Dim strQry As String
        Dim lLoop As Integer
        Dim strstr1 As String
        Dim StrFab As String
        Dim StrTrim As String

        Dim objCust As New WovenServ.WovenService()
        dsDos = New DataSet()
        objDos = New DOSPRINT
        Dim s1 As String = ""

        dsDos = New DataSet()
        Dim strPost As String = ""
        ' The service call runs before any report data is fetched, and the string it returns is
        ' replaced by an empty string on the next line.
        strPost = objCust.PostAcutalPoPlaced(Val(lngOrderId))
        strPost = ""

        dsDos = New DataSet()
        ' These layout settings are made once per report; later sections change only PageWidth.
        objDos.LeftMargin = 2
        objDos.TopMargin = 1
        objDos.BottomMargin = 1
        objDos.PageHeight = 72
        objDos.AllowPageNo = True

        Dim strPur As String
        ' Val turns the order id into number text before it is concatenated into the SQL.
        strPur = "Select * from QryBookedOrders where OrderId = " & Val(lngOrderId) & ""
        strXml = objCust.ExecuteQuery(strPur).OuterXml
        dsDos = GetDataSet(strXml)
        Dim MatRoword As DataRow
        ' Only the first booked-order row is used. With no matching row, Rows(0) throws, and this
        ' method has no handler, so the exception reaches the caller.
        MatRoword = dsDos.Tables(0).Rows(0)
        'PurchaseOrder
        objDos.PageWidth = 70
        objDos.PrintHeader("Purchase Planning ", objDos.PageWidth, DosPrint.Align.Centre, " ")
        objDos.NewLine(1)

        objDos.NewLine(1)
        Dim intL As Integer
        Dim lPadR As String

        intL = Len(" Purchase Status For " & Trim(dsDos.Tables(0).Rows(0)("OrderNo")) & "/" & Trim(MatRoword("ArtNo")))

        Dim strText1 As String
        objDos.NewLine(1)

        ' The rule line is 5 spaces plus 96 '=' signs, 101 characters, which matches the width of
        ' each boxed detail row below.
        objDos.PrintString(Space(5) & New String("=", 96), 0, DosPrint.Align.Left, " ")
        objDos.NewLine(1)
        Dim strText As String

        ' Each value is cut to 30 characters with Left and padded back to 30 with Space(30 -
        ' length), so columns line up. Width: 5 + "|" + 1 + 10-character label + 30 + 10 +
        ' 13-character right label + 30 + "|" = 101. A 12-character company name gets 18 padding
        ' spaces.
        strText = Space(5) & "|" & Space(1) & "Company : " & Left(Trim(MatRoword("Company")), 30)
        strText = strText & Space(30 - Len(Left(Trim(MatRoword("Company")), 30))) + Space(10) + "Buyer      : " & Left(Trim(MatRoword("Buyer")), 30)
        strText = strText & Space(30 - Len(Left(Trim(MatRoword("Buyer")), 30))) & "|"
        objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
        objDos.NewLine(1)

        strText = Space(5) & "|" & Space(1) & "IpoNo   : " & Left(Trim(MatRoword("IpoNo")), 30)
        strText = strText & Space(30 - Len(Left(Trim(MatRoword("IpoNo")), 30))) + Space(10) + "Order No   : " & Left(Trim(MatRoword("OrderNo")), 30)
        strText = strText & Space(30 - Len(Left(Trim(MatRoword("OrderNo")), 30))) & "|"
        objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
        objDos.NewLine(1)

        strText = Space(5) & "|" & Space(1) & "Style   : " & Left(Trim(MatRoword("Style")), 30)
        strText = strText & Space(30 - Len(Left(Trim(MatRoword("Style")), 30))) + Space(10) + "Art No     : " & Left(Trim(MatRoword("ArtNo")), 30)
        strText = strText & Space(30 - Len(Left(Trim(MatRoword("ArtNo")), 30))) & "|"
        objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
        objDos.NewLine(1)

        strText = Space(5) & "|" & Space(1) & "Garment : " & Left(Trim(MatRoword("Garment")), 30)
        strText = strText & Space(30 - Len(Left(Trim(MatRoword("Garment")), 30))) + Space(10) + "Season     : " & Left(Trim(MatRoword("Season")), 30)
        strText = strText & Space(30 - Len(Left(Trim(MatRoword("Season")), 30))) & "|"
        objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
        objDos.NewLine(1)

        ' The dates are formatted directly from the column values as short dates in the current
        ' culture, and each formatted string is padded like the other fields.
        strText = Space(5) & "|" & Space(1) & "Ord Dt  : " & Left(Trim(Format(MatRoword("OrderDt"), "short Date")), 30)
        strText = strText & Space(30 - Len(Left(Trim(Format(MatRoword("OrderDt"), "short Date")), 30))) + Space(10) + "Ship Dt    : " & Left(Trim(Format(MatRoword("ShipDt"), "Short Date")), 30)
        strText = strText & Space(30 - Len(Left(Trim(Format(MatRoword("ShipDt"), "Short Date")), 30))) & "|"
        objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
        objDos.NewLine(1)

        strText = Space(5) & "|" & Space(1) & "Ord Qty : " & Left(Trim(MatRoword("Qty")), 30)
        strText = strText & Space(30 - Len(Left(Trim(MatRoword("Qty")), 30))) + Space(10) + "Country    : " & Left(Trim(MatRoword("Country")), 30)
        strText = strText & Space(30 - Len(Left(Trim(MatRoword("Country")), 30))) & "|"
        objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
        objDos.NewLine(1)

        strText = Space(5) & New String("=", 96)
        objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
        objDos.NewLine(1)

        'set null value to work space
        MatRoword = Nothing
        strstr1 = Nothing

        ' The fabric plan is fetched in "Edit" mode and replaces dsDos. The header data set is no
        ' longer needed at this point.
        strstr1 = objCust.PurPlanFabRetrive(Val(lngOrderId), "Edit").OuterXml()

        dsDos = GetDataSet(strstr1)
        Dim FabRag As DataRow

        ' With no table, a message is shown and the method exits before EndPage and DisplayReport,
        ' so the header already written is never displayed.
        If dsDos.Tables.Count <= 0 Then
            MsgBox("Records Not Found", MsgBoxStyle.Information, "Fabric Purchase")
            Exit Sub
        Else
            objDos.PageWidth = 70
            ' DataColumnCollection.Remove throws ArgumentException for a missing name, so the
            ' service result must contain every column named here. Only the columns left in the
            ' table reach the printer.
            dsDos.Tables(0).Columns.Remove("ItemId")
            dsDos.Tables(0).Columns.Remove("OrderId")
            dsDos.Tables(0).Columns.Remove("PlanDt")
            dsDos.Tables(0).Columns.Remove("FabId")

            dsDos.Tables(0).Columns.Remove("ItemId1")
            dsDos.Tables(0).Columns.Remove("RcdUser")
            dsDos.Tables(0).Columns.Remove("UserId")

            ' For "PP", the actual PO and receipt date columns are also removed, leaving only the
            ' planned fields.
            If Trim(ReportTag) = "PP" Then
                dsDos.Tables(0).Columns.Remove("ActPoDt")
                dsDos.Tables(0).Columns.Remove("ActFstRecDt")
                dsDos.Tables(0).Columns.Remove("ActSndRecDt")
            End If

            dsDos.Tables(0).Columns.Remove("PlanPoDays")
            dsDos.Tables(0).Columns.Remove("PlanFstRecDays")
            dsDos.Tables(0).Columns.Remove("PlanSndRecDays")
            objDos.Table = dsDos.Tables(0)
            ' Entries 0 to 3 are set after the Table is assigned and before PrintTable. The trims
            ' section repeats the same four values.
            objDos(0) = 20
            objDos(1) = 30
            objDos(2) = 10
            objDos(3) = 25
            objDos.AllColumnAlignment = DosPrint.Align.Left
            objDos.PrintHeader("Fabric Planning ", objDos.PageWidth, DosPrint.Align.Centre, " ")
            objDos.PrintTable()

            strstr1 = Nothing
            ' If the trims call returns no table, this section is skipped, but the fabric section
            ' is still ended and displayed.
            strstr1 = objCust.PurPlanTrimRetrive(Val(lngOrderId), "Edit").OuterXml()
            dsDos = GetDataSet(strstr1)
            If dsDos.Tables.Count > 0 Then

                objDos.PageWidth = 70
                objDos.PageWidth = 70
                ' The trims result uses a different removal list from fabric. It has no FabId or
                ' ItemId1, so removing those names here would throw.
                dsDos.Tables(0).Columns.Remove("OrderId")
                dsDos.Tables(0).Columns.Remove("PlanDt")
                dsDos.Tables(0).Columns.Remove("PlanPoDays")

                dsDos.Tables(0).Columns.Remove("RcdUser")
                dsDos.Tables(0).Columns.Remove("UserId")
                dsDos.Tables(0).Columns.Remove("PlanFstRecDays")
                dsDos.Tables(0).Columns.Remove("PlanSndRecDays")
                dsDos.Tables(0).Columns.Remove("ItemId")


                If Trim(ReportTag) = "PP" Then
                    dsDos.Tables(0).Columns.Remove("ActPoDt")
                    dsDos.Tables(0).Columns.Remove("ActFstRecDt")
                    dsDos.Tables(0).Columns.Remove("ActSndRecDt")
                End If

                objDos.Table = dsDos.Tables(0)
                objDos(0) = 20
                objDos(1) = 30
                objDos(2) = 10
                objDos(3) = 25
                objDos.PrintHeader("Trims Planning ", objDos.PageWidth, DosPrint.Align.Centre, " ")
                objDos.AllColumnAlignment = DosPrint.Align.Left
                objDos.PrintTable()
            End If

            ' EndPage closes the last page before DisplayReport(1) shows the text. Both calls are
            ' reached only when the fabric table exists.
            objDos.EndPage()
            objDos.DisplayReport(1)
        End If
    End Sub

    ''' <summary>
    ''' Prints the check list for one order from SQL run through ExecuteQuery. The order filter
    ''' comes from strOrder's numeric value, while the company, buyer and IPO filters come from
    ''' strCompany, StrBuyer and StrIpO.
    ''' </summary>
    Public Sub Dos_CheckList(ByVal strCompany As String, ByVal StrBuyer As String, ByVal StrIpO As Long, ByVal strOrder As String, ByVal Strstyle As String, ByVal lngOrderId As Long, ByVal StrGarment As String)

        Dim objDos As DosPrint
        Dim dsDos As DataSet
        Dim strSHeader As String
        Dim strHeader As String
        Dim strXml As String
        Dim strQry As String
        Dim lLoop As Integer
        Dim strText As String
        Dim strDHeader As String
        Dim strTHeader As String
        Dim strMat As String
        Dim strFab As String
        Dim strTrim As String

        Dim objCust As New System.Xml.XmlDocument
        dsDos = New DataSet()
        objDos = New DOSPRINT

        ' DISTINCT applies to the whole select list, not just OrderNo. It collapses the repeated
        ' rows produced by the join to tblFabSpec. Because of that inner join, an order with no
        ' fabric spec rows returns no header row. Dates use SQL style 103, which gives dd/mm/yyyy
        ' text.
        Dim strPlanChk As String = "select Distinct(O.OrderNo) as OrderNo " + _
            ",Co.Country as Country ,C.Company as Company,B.Buyer as Buyer,O.Style as Style " + _
            ",G.Garment as Garment, convert(varchar(18),O.Ipono)+'/'+Convert(varchar(10),IpoDt,103) as IpoNoDate,ArtNo " + _
            ", S.Season as Season,convert(varchar(10),O.OrderDt,103) as OrderDt,O.Qty as Qty" + _
            ",convert(varchar(10),ShipDt,103) as ShipDT " + _
            " from tblOrderHdr H,tblOrderDtl O, tblFabSpec F,tblSeasonMst S, " + _
            " tblCompanyMst  C, tblBuyerMst B,tblGarmentMst G,tblCountryMst Co " + _
            " where Co.CountryId  = O.CountryId and O.CompanyId =" & Val(strCompany) & _
            " and O.OrderId = F.OrderId and o.OrderId = " & Val(strOrder) & _
            "  and O.CompanyId  = C.CompanyId  and B.BuyerId  = " & Val(StrBuyer) & _
            " and B.BuyerId  = O.BuyerId  and H.IpoNo = O.IpoNo and O.IpoNo = " & Val(StrIpO) & _
            " and S.SeasonId  = O.SeasonId and G.GarmentId = O.GarmentId "
        ' Each fabric row joins its master, type, weave, count and content records. Color is built
        ' as "fabric color/spec color", and rows are ordered by SpNo. The select order fixes the
        ' column indexes used when the fabric table is printed.
        Dim strFabricChk As String = "Select T.ItemType as ItemType,C.Content as Content,W.itemtype as Weaven" + _
        ",F.Reference as Reference, Co.Cntcns as CntCns,F.Width as Width" + _
        ",convert(varchar(50),F.Color)+'/'+ convert(varchar(50),S.Color) as Color" + _
        ",S.Estimate as Estimated,S.Ordered as Ordered,S.Received as Received" + _
        ", S.QcPass as QcPass, S.Ret as Ret, S.Issued as Issued, S.Rejected as Rejected" + _
        ", F.Unit as Units, F.ItemCode as ItemCode, F.UserCode as UsedCode, isnull(S.UsedBy,'') as UsedBy" + _
                                 " from tblTypeMst T,tblFabricMst F, tblTypeMst W,tblFabSpec S, tblCountMst Co, tblContentMst C" + _
                                  " where F.CountId = Co.CountId And C.ContentId = F.ContentId  and F.TypeId = T.TypeId" + _
                                 " and W.TypeId = F.WeavenId and F.FabId  = S.FabId  and orderId = " & Val(strOrder) & " Order by SpNo"

        ' Trim columns pair master and spec values with "/" (content/style, size/size,
        ' color/color). isnull turns a missing Unit or UsedBy into an empty string.
        Dim strTrimChk As String = "select T.ItemType as ItemType" + _
        ",convert(varchar(50),C.Content)+'/'+convert(varchar(50),M.ItStyle) as Content" + _
        ", Convert(varchar(50),ASize)+'/'+Convert(varchar(50),ItSize) as ItSize" + _
        ", convert(Varchar(50),Color)+'/'+convert(varchar(50),M.ITColor) as ItColor" + _
        ",S.Estimate as Estimate, S.Ordered as Ordered, S.Received as Received" + _
        ", S.QcPass as QCPass, S.RetQty as RetQty, S.Reject as Reject, S.Issued as Issued" + _
        ", isnull(S.Unit,'') as Units,isnull(S.UsedBy,'') as UsedBy" + _
         " from tblTrimSpec S,tblTrimMst M,tblTypeMst T,tblContentMst C " + _
         " where S.TrimId = M.TrimId and M.TypeId = T.TypeId and C.ContentId = M.ContentId and OrderId = " & Val(strOrder) & " Order by SpNo"
        ' Every step, including an empty header result or a date that fails to parse, ends in the
        ' critical message box below. In that case DisplayReport is never reached.
        Try

            objDos.LeftMargin = 2
            objDos.TopMargin = 1
            objDos.BottomMargin = 1
            objDos.PageHeight = 72
            objDos.AllowPageNo = True

            strXml = Nothing
            Dim objCheckData As New WovenServ.WovenService
            dsDos = New DataSet()
            strXml = objCheckData.ExecuteQuery(Trim(strPlanChk)).OuterXml
            dsDos = GetDataSet(strXml)

            Dim MatRowChk As DataRow

            ' If the header query matches nothing, Rows(0) throws IndexOutOfRangeException, which
            ' the Catch reports.
            MatRowChk = dsDos.Tables(0).Rows(0)
            objDos.PageWidth = 70
            objDos.PrintHeader("Check List ", objDos.PageWidth, DosPrint.Align.Centre, " ")
            objDos.NewLine(1)

            objDos.NewLine(1)
            objDos.NewLine(1)

            objDos.PrintString(Space(5) & New String("=", 96), 0, DosPrint.Align.Left, " ")
            objDos.NewLine(1)

            strText = Space(5) & "|" & Space(1) & "Company : " & Left(Trim(MatRowChk("Company")), 30)
            strText = strText & Space(30 - Len(Left(Trim(MatRowChk("Company")), 30))) + Space(10) + "Buyer      : " & Left(Trim(MatRowChk("Buyer")), 30)
            strText = strText & Space(30 - Len(Left(Trim(MatRowChk("Buyer")), 30))) & "|"
            objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
            objDos.NewLine(1)

            ' IpoNoDate is at most 18 + 1 + 10 = 29 characters, so Left(…, 30) does not cut it.
            strText = Space(5) & "|" & Space(1) & "IpoNo   : " & Left(Trim(MatRowChk("IpoNoDate")), 30)
            strText = strText & Space(30 - Len(Left(Trim(MatRowChk("IpoNoDate")), 30))) + Space(10) + "Order No   : " & Left(Trim(MatRowChk("OrderNo")), 30)
            strText = strText & Space(30 - Len(Left(Trim(MatRowChk("OrderNo")), 30))) & "|"
            objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
            objDos.NewLine(1)

            strText = Space(5) & "|" & Space(1) & "Style   : " & Left(Trim(MatRowChk("Style")), 30)
            strText = strText & Space(30 - Len(Left(Trim(MatRowChk("Style")), 30))) + Space(10) + "Art No     : " & Left(Trim(MatRowChk("ArtNo")), 30)
            strText = strText & Space(30 - Len(Left(Trim(MatRowChk("ArtNo")), 30))) & "|"
            objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
            objDos.NewLine(1)

            strText = Space(5) & "|" & Space(1) & "Garment : " & Left(Trim(MatRowChk("Garment")), 30)
            strText = strText & Space(30 - Len(Left(Trim(MatRowChk("Garment")), 30))) + Space(10) + "Season     : " & Left(Trim(MatRowChk("Season")), 30)
            strText = strText & Space(30 - Len(Left(Trim(MatRowChk("Season")), 30))) & "|"
            objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
            objDos.NewLine(1)

            ' OrderDt arrives as dd/mm/yyyy text from style 103 and is parsed with the invariant
            ' culture. Day 05, month 04 is read as April 5, then printed in the current culture's
            ' short date form.
            strText = Space(5) & "|" & Space(1) & "Ord Dt  : " & Left(Trim(Format(Date.ParseExact(CStr(MatRowChk("OrderDt")), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture), "short Date")), 30)
            strText = strText & Space(30 - Len(Left(Trim(Format(Date.ParseExact(CStr(MatRowChk("OrderDt")), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture), "short Date")), 30))) + Space(10) + "Ship Dt    : " & Left(Trim(Format(Date.ParseExact(CStr(MatRowChk("ShipDt")), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture), "Short Date")), 30)
            strText = strText & Space(30 - Len(Left(Trim(Format(Date.ParseExact(CStr(MatRowChk("ShipDt")), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture), "Short Date")), 30))) & "|"
            objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
            objDos.NewLine(1)

            strText = Space(5) & "|" & Space(1) & "Ord Qty : " & Left(Trim(MatRowChk("Qty")), 30)
            strText = strText & Space(30 - Len(Left(Trim(MatRowChk("Qty")), 30))) + Space(10) + "Country    : " & Left(Trim(MatRowChk("Country")), 30)
            strText = strText & Space(30 - Len(Left(Trim(MatRowChk("Country")), 30))) & "|"
            objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
            objDos.NewLine(1)

            strText = Space(5) & New String("=", 96)
            objDos.PrintString(strText, 0, DosPrint.Align.Left, " ")
            objDos.NewLine(1)
            'set null value to Work Space
            MatRowChk = Nothing
            strXml = Nothing

            'Fabric Details

            Dim objFabric As New WovenServ.WovenService
            dsDos = New DataSet()
            strXml = objFabric.ExecuteQuery(Trim(strFabricChk)).OuterXml
            dsDos = GetDataSet(strXml)
            ' Both check-list tables are printed 100 wide, while the header block above used 70.
            objDos.PageWidth = 100
            objDos.AllColumnAlignment = DosPrint.Align.Left
            objDos.PrintHeader("Fabric ", objDos.PageWidth, DosPrint.Align.Centre, " ")
            objDos.Table = dsDos.Tables(0)
            ' Indexes 1 and 4 are Content and CntCns in the fabric select order.
            objDos(1) = 25
            objDos(4) = 25
            ' Indexes 0 to 2 are ItemType, Content and Weaven. No other value is assigned to this
            ' property before the trims table is printed.
            objDos.SupressDuplicateRows = New Integer() {0, 1, 2}
            objDos.PrintTable()


            'Trim Details

            strXml = Nothing
            Dim objTrims As New WovenServ.WovenService
            dsDos = New DataSet()
            strXml = objTrims.ExecuteQuery(Trim(strTrimChk)).OuterXml
            dsDos = GetDataSet(strXml)

            objDos.PageWidth = 100
            objDos.AllColumnAlignment = DosPrint.Align.Left
            objDos.PrintHeader("Trims ", objDos.PageWidth, DosPrint.Align.Centre, " ")
            objDos.Table = dsDos.Tables(0)
            ' Indexes 0 and 1 are ItemType and the combined Content/ItStyle column in the trims
            ' select order.
            objDos(0) = 15
            objDos(1) = 25
            objDos.PrintTable()

            ' The last page is closed and the report displayed only after both tables print
            ' without an exception.
            objDos.EndPage()

            objDos.DisplayReport(1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Check List Dos")
        End Try

    End Sub

End Module
