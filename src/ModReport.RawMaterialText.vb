' Builds a plain-text raw material status report for one order and shows it through a DosPrint
' page object. Three SQL queries run in turn through the WovenService web service: the order
' header, the fabric lines, then the trim lines. Each XML result is turned into a DataSet by
' GetDataSet. A section prints only when its result has a table. All sections write to the same
' DosPrint object, so its margins and page width carry from one section to the next, and the page
' is closed and displayed only after all three.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Web.Mail
Imports System.Web
Partial Module ModReport
''' <summary>
''' The string parameters are passed through Val, which reads only the leading numeric part, so
''' "12abc" gives 12 and text with no leading digits gives 0. The three queries use these numbers as
''' filters.
''' </summary>
Public Sub Dos_RawMaterial(ByVal strCompany As String, ByVal StrBuyer As String, _
    ByVal StrIpO As Long, ByVal strOrder As String, ByVal Strstyle As String, ByVal lngOrderId As Long, ByVal StrGarment As String)
        Dim strSQL As String
        Dim strSQL1 As String
        Dim objDosPrint As New DosPrint
        ' The header query joins the order detail to its master tables and filters by company,
        ' order, buyer and IPO number. Style 103 formats dates as dd/mm/yyyy, and IpoNoDate joins
        ' the number and date with a "/".
        strSQL = " select Distinct(O.OrderNo) as OrderNo ," & _
                 "C.Company as Company,B.Buyer as Buyer,O.Style as Style ,G.Garment as Garment, " & _
                 "convert(varchar(18),O.Ipono)+'/'+Convert(varchar(10),IpoDt,103) as IpoNoDate, " & _
                 " S.Season as Season,convert(varchar(10),O.OrderDt,103) as OrderDt,O.Qty as Qty," & _
                 "convert(varchar(10),ShipDt,103) as ShipDT, " & _
                 " O.ArtNo as ArtNo,Co.Country as Country from tblOrderHdr H,tblOrderDtl O, " & _
                 "tblFabSpec F,tblSeasonMst S, " & _
                 " tblCompanyMst  C, tblBuyerMst B,tblGarmentMst G,tblCountryMst Co" & _
                 " where O.CompanyId = " & Val(strCompany) & _
                 " and O.OrderId = F.OrderId and o.OrderId = " & Val(strOrder) & _
                 " and O.CompanyId  = C.CompanyId  and B.BuyerId  = " & Val(StrBuyer) & _
                 " and B.BuyerId  = O.BuyerId  and H.IpoNo = O.IpoNo and O.IpoNo = " & Val(StrIpO) & " and S.SeasonId  = O.SeasonId and Co.CountryId  = o.countryId and G.GarmentId = O.GarmentId "
        ' The fabric lines for the order, in SpNo order. Quantities are cast to Decimal(10,2) so
        ' every figure has two decimals. CurStock is the fabric master's OpStock plus StockQty.
        ' Reference joins the fabric reference and the spec's Pos with a "/".
        strSQL1 = "Select T.ItemType as FabricType,C.Content    as Content,W.itemtype as Weaven,F.Reference + '/' + convert(varchar(50),S.Pos) as Reference, Co.Counts as CntCns,F.Width as Width,convert(varchar(50),F.Color)+'/'+ convert(varchar(50),S.Color) as Color,Cast(S.Estimate as  Decimal(10,2)) as Estimated,Cast(S.Ordered as Decimal(10,2)) as Ordered,Cast(S.Received as Decimal(10,2)) as Received, " & _
        " Cast(S.QcPass as Decimal(10,2)) as QcPass, Cast(S.Ret as Decimal(10,2)) as Ret, Cast(S.Issued as Decimal(10,2)) as Issued, Cast(S.Rejected as Decimal(10,2)) as Rejected,  " & _
        " Cast(S.BomRecd as Decimal(10,2))  as ProdRecd,Cast(S.BomIssued as Decimal(10,2)) as ProdIssue,Cast(S.BomRet as Decimal(10,2)) as ProdReturn,(F.OpStock + F.StockQty) AS CurStock,F.Unit as Units, " & _
        " F.ItemCode as ItemCode, F.UserCode as UsedCode, isnull(S.UsedBy,'') as UsedBy from tblTypeMst T,tblFabricMst F, tblTypeMst W,tblFabSpec S, tblCountMst Co, tblContentMst C  where F.CountId = Co.CountId And C.ContentId = F.ContentId  and F.TypeId = T.TypeId and W.TypeId = F.WeavenId and F.FabId  = S.FabId  and orderId = " & Val(strOrder) & " Order by S.SpNo"

        Dim strTrimSQL As String
        ' The trim lines are built the same way as the fabrics. Type and description, content and
        ' style, sizes, and colours are each joined with "/". CurrStock is OpStock plus StockQty
        ' from tblTrimMst.
        strTrimSQL = "select T.ItemType +'/' + M.ItemDesc as TrimType,convert(varchar(50),C.Content)+'/'+convert(varchar(50),M.ItStyle) as Content, " & _
                     "Convert(varchar(50),ASize)+'/'+Convert(varchar(50),ItSize) as ItSize, " & _
                     "convert(Varchar(50),Color)+'/'+convert(varchar(50),M.ITColor) as ItColor," & _
                     "Cast(S.Estimate as Decimal(10,2)) as Estimate, " & _
                     " Cast(S.Ordered as Decimal(10,2)) as Ordered, Cast(S.Received as Decimal(10,2)) as Received, " & _
                     "Cast(S.QcPass as Decimal(10,2)) as QCPass, Cast(S.RetQty as Decimal(10,2)) as RetQty, " & _
                     "Cast(S.Reject as Decimal(10,2)) as Reject, Cast(S.Issued  as Decimal(10,2)) as Issued, " & _
                     "Cast(S.BomRecd as Decimal(10,2)) as ProdRecd,Cast(S.BomIssued as Decimal(10,2)) as ProdIssue,Cast(S.BomRet as Decimal(10,2)) as ProdReturn," & _
                     "(M.OpStock + M.StockQty) AS CurrStock,isnull(S.Unit,'') as Units,isnull(S.UsedBy,'') as UsedBy " & _
                     "from tblTrimSpec S,tblTrimMst M,tblTypeMst T,tblContentMst C " & _
                     " where S.TrimId = M.TrimId and M.TypeId = T.TypeId and C.ContentId = M.ContentId " & _
                     "and OrderId = " & Val(strOrder) & "" & _
                     " Order by S.SpNo"
        Try
            With objDosPrint
                ' Margins and the 72-line page height are set once, before anything prints, and
                ' hold for all three sections.
                .LeftMargin = 2
                .TopMargin = 1
                .BottomMargin = 1
                .PageHeight = 72
                .AllowPageNo = True
            End With
            'Header Code
            Dim strRes As String = Nothing
            Dim ServManager As New WovenServ.WovenService
            Dim ds As New DataSet
            ' ExecuteQuery returns an XML node, and its OuterXml string is what GetDataSet parses.
            strRes = ServManager.ExecuteQuery(Trim(strSQL)).OuterXml

            ds = GetDataSet(strRes, "")
            ' GetDataSet makes no table for an empty result, so an order with no header row skips
            ' the header box, and the fabric and trim sections still print.
            If ds.Tables.Count > 0 Then
                Dim dr As DataRow
                ' Only the first row is used, even if the DISTINCT query returns more than one.
                dr = ds.Tables(0).Rows(0)

                ' The width of 70 is used only to centre the title. The fabric section changes it
                ' to 100 before printing.
                objDosPrint.PageWidth = 70

                objDosPrint.PrintHeader("Raw Material Status ", objDosPrint.PageWidth, DosPrint.Align.Centre, " ")
                objDosPrint.NewLine(1)
                objDosPrint.NewLine(1)
                objDosPrint.NewLine(1)
                ' The rule is 5 spaces plus 96 "=" characters, 101 columns in all. This matches
                ' the box rows below: 5 + "|" + 1 + a 10-character label + 30 + 10 + a
                ' 13-character label + 30 + "|" = 101.
                objDosPrint.PrintString(Space(5) & New String("="c, 96), 0, DosPrint.Align.Left, " ")

                objDosPrint.NewLine(1)
                Dim strdata As String
                ' Each value is trimmed and cut to 30 characters, then padded with Space(30 -
                ' length). For example, a 4-character company name gets 26 spaces, so the
                ' right-hand label and the closing "|" always land in the same columns.
                strdata = Space(5) & "|" & Space(1) & "Company : " & Left(Trim((dr("Company"))), 30)
                strdata = strdata & Space(30 - Len(Left(Trim((dr("Company"))), 30)))
                strdata = strdata & Space(10) & "Buyer      : " & Left(Trim((dr("Buyer"))), 30)
                strdata = strdata & Space(30 - Len(Left(Trim((dr("Buyer"))), 30))) & "|"
                objDosPrint.PrintString(strdata, 0, DosPrint.Align.Left, " ")
                objDosPrint.NewLine(1)
                strdata = Space(5) & "|" & Space(1) & "IpoNo   : " & Left(Trim((dr("IpoNoDate"))), 30)
                strdata = strdata & Space(30 - Len(Left(Trim((dr("IpoNoDate"))), 30)))
                strdata = strdata & Space(10) & "Order No   : " & Left(Trim((dr("OrderNo"))), 30)
                strdata = strdata & Space(30 - Len(Left(Trim((dr("OrderNo"))), 30))) & "|"
                objDosPrint.PrintString(strdata, 0, DosPrint.Align.Left, " ")
                objDosPrint.NewLine(1)
                strdata = Space(5) & "|" & Space(1) & "Style   : " & Left(Trim((dr("Style"))), 30)
                strdata = strdata & Space(30 - Len(Left(Trim((dr("Style"))), 30)))
                strdata = strdata & Space(10) & "Art No     : " & Left(Trim((dr("ArtNo"))), 30)
                strdata = strdata & Space(30 - Len(Left(Trim((dr("ArtNo"))), 30))) & "|"
                objDosPrint.PrintString(strdata, 0, DosPrint.Align.Left, " ")
                objDosPrint.NewLine(1)
                strdata = Space(5) & "|" & Space(1) & "Garment : " & Left(Trim((dr("Garment"))), 30)
                strdata = strdata & Space(30 - Len(Left(Trim((dr("Garment"))), 30)))
                strdata = strdata & Space(10) & "Season     : " & Left(Trim((dr("Season"))), 30)
                strdata = strdata & Space(30 - Len(Left(Trim((dr("Season"))), 30))) & "|"
                objDosPrint.PrintString(strdata, 0, DosPrint.Align.Left, " ")
                objDosPrint.NewLine(1)
                ' OrderDt and ShipDt arrive as dd/mm/yyyy strings from the query, not as date
                ' values.
                strdata = Space(5) & "|" & Space(1) & "Ord Dt  : " & Left(Trim(Format((dr("OrderDt")), "short Date")), 30)
                strdata = strdata & Space(30 - Len(Left(Trim(Format((dr("OrderDt")), "short Date")), 30)))
                strdata = strdata & Space(10) & "Ship Dt    : " & Left(Trim(Format((dr("ShipDt")), "Short Date")), 30)
                strdata = strdata & Space(30 - Len(Left(Trim(Format((dr("ShipDt")), "Short Date")), 30))) & "|"
                objDosPrint.PrintString(strdata, 0, DosPrint.Align.Left, " ")
                objDosPrint.NewLine(1)
                strdata = Space(5) & "|" & Space(1) & "Ord Qty : " & Left(Trim((dr("Qty"))), 30)
                strdata = strdata & Space(30 - Len(Left(Trim((dr("Qty"))), 30)))
                strdata = strdata & Space(10) & "Country    : " & Left(Trim((dr("Country"))), 30)
                strdata = strdata & Space(30 - Len(Left(Trim((dr("Country"))), 30))) & "|"
                objDosPrint.PrintString(strdata, 0, DosPrint.Align.Left, " ")
                objDosPrint.NewLine(1)
                strdata = Space(5) & New String("="c, 96)
                objDosPrint.PrintString(strdata, 0, DosPrint.Align.Left, " ")
                objDosPrint.NewLine(1)
                dr = Nothing
            End If
            strRes = Nothing
            ' A fresh service and DataSet are used for each query, so the Tables.Count check below
            ' looks only at this query's result.
            ServManager = New WovenServ.WovenService
            ds = New DataSet
            strRes = ServManager.ExecuteQuery(Trim(strSQL1)).OuterXml
            ds = GetDataSet(strRes, "")
            If ds.Tables.Count > 0 Then
                objDosPrint.PageWidth = 100
                ' All columns are set to left first, and then the numeric columns are
                ' right-aligned one by one below.
                objDosPrint.AllColumnAlignment = DosPrint.Align.Left
                objDosPrint.PrintHeader("Fabric Status ", objDosPrint.PageWidth, DosPrint.Align.Centre, " ")
                ' These columns are dropped before the table goes to DosPrint, so they are not
                ' printed. They come after Units, so the indices used below are unchanged: 0
                ' FabricType through 18 Units.
                ds.Tables(0).Columns.Remove("ItemCode")
                ds.Tables(0).Columns.Remove("UsedCode")
                ds.Tables(0).Columns.Remove("UsedBy")
                objDosPrint.Table = ds.Tables(0)
                ' Column 1 is Content and column 4 is CntCns, each given 25 characters.
                objDosPrint.ColumnWidth(1) = 25
                objDosPrint.ColumnWidth(4) = 25
                ' Columns 7 to 17 run from Estimated to CurStock. Units, at 18, stays
                ' left-aligned.
                objDosPrint.ColumnAlignment(7) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(8) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(9) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(10) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(11) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(12) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(13) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(14) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(15) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(16) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(17) = DosPrint.Align.Right
                objDosPrint.PrintTable(Nothing, -1)

            End If
            strRes = Nothing
            ServManager = New WovenServ.WovenService
            ds = New DataSet
            strRes = ServManager.ExecuteQuery(Trim(strTrimSQL)).OuterXml
            ds = GetDataSet(strRes, "")
            If ds.Tables.Count > 0 Then
                objDosPrint.AllColumnAlignment = DosPrint.Align.Left
                ' PageWidth is not reset here, so the trim title is centred on the width of 100
                ' set for the fabric section. If the fabric query returns no table, the width
                ' stays at the header's 70, or at the initial value if the header also printed
                ' nothing.
                objDosPrint.PrintHeader("Trims Status", objDosPrint.PageWidth, DosPrint.Align.Centre, " ")
                ' Only UsedBy is removed, leaving columns 0 TrimType through 15 Units.
                ds.Tables(0).Columns.Remove("UsedBy")
                objDosPrint.Table = ds.Tables(0)
                ' Column 0 is TrimType and column 1 is Content.
                objDosPrint.ColumnWidth(0) = 15
                objDosPrint.ColumnWidth(1) = 25
                ' Columns 4 to 14 run from Estimate to CurrStock. Units, at 15, stays
                ' left-aligned.
                objDosPrint.ColumnAlignment(4) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(5) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(6) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(7) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(8) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(9) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(10) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(11) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(12) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(13) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(14) = DosPrint.Align.Right
                objDosPrint.PrintTable(Nothing, -1)
            End If

            ' The page is closed after the last section and before the report is displayed.
            objDosPrint.EndPage()
            objDosPrint.DisplayReport(1)
        Catch ex As Exception
            ' Any error in the service calls, the XML parsing, or a column lookup ends the routine
            ' here with a message box. The report is not displayed unless the error came from
            ' DisplayReport itself.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Dos Raw Material")
        End Try
    End Sub
End Module
