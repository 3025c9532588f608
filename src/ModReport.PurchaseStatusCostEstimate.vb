' Builds two reports for a single order id: a plain-text purchase status listing printed through a
' DosPrint object, and an HTML cost estimation shown in a report form. Both send SQL text to the
' WovenService ExecuteQuery call, take the OuterXml text of the reply and pass it to GetDataSet,
' then read the first table of the result. The purchase status routine prints an order header
' block, then fabric and trim purchase tables, on one DosPrint object before displaying it. The
' cost routine accumulates markup in one string, writes it to Report.html under the common
' application data path and opens that file in the form's web control.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module ModReport
	
	
	''' <summary>
	''' Prints the purchase status for one order: a framed header block, fabric purchase lines with
	''' an Amount summary, then trim purchase lines with their own summary. An id with no matching
	''' order row fails on Rows(0), and the Catch shows that error instead of a report.
	''' </summary>
	Public Sub Dos_PurchaseStatuts_OrderWise(ByVal lngOrderId As Long)
		
        Dim objWSvc As New Target.WovenServ.WovenService()
        Dim strSql As String
        Dim rsMain As New DataSet
        Dim strXmlString As String
		Dim objPrint As New DosPrint
        Dim strRepText, strLine, strIPONO, strRefNo, strFabName, strTrimName As String
        Dim dr As DataRow

        ' Page layout is set once on the shared DosPrint object before the id check, so every
        ' section printed below goes through the same margins, page height and width.
        objPrint.LeftMargin = 2
        objPrint.TopMargin = 1
        objPrint.BottomMargin = 1
        objPrint.PageHeight = 72
        objPrint.AllowPageNo = True
        objPrint.PageWidth = 70

        ' A zero id leaves without querying or printing anything.
        If Val(lngOrderId) = 0 Then Exit Sub

		' The header query uses comma joins with equality tests, so an order lacking a matching
		' company, buyer, season, garment or country row returns no row. Dates come back as text
		' in SQL Server style 103 (dd/mm/yyyy), which the date lines below rely on.
		Try
            'Initialise Strings
            strSql = " Select OD.OrderId,Company,Buyer, OD.OrderNo,OD.Style,OD.ArtNo, " & _
                " Convert(VarChar(20),OM.IPONO) +'/'+ Convert(Varchar(10),OM.IPODt,103) as IpoNoDt, " & _
                " Co.Country as Country,S.Season,Convert(Varchar(10),OD.OrderDt,103) as OrderDt, " & _
                " Convert(VarChar(10),OD.ShipDt,103) as ShipDt,G.Garment,OD.Qty " & _
                " From tblOrderDtl OD, tblOrderHdr OM,tblCompanyMst C, " & _
                " tblBuyerMst B, " & _
                " tblSeasonMst S,tblGarmentMst  G,tblcountryMst Co " & _
                " Where OM.CompanyId=C.CompanyId and OM.BuyerId=B.BuyerId and S.SeasonId=OD.SeasonId " & _
                " and G.GarmentId=Od.GarmentId and Co.CountryId=OD.CountryId and OM.Ipono = OD.Ipono and OrderId=" & Val(lngOrderId)

            objWSvc = New WovenServ.WovenService
            ' Only the OuterXml text of the reply is kept, and GetDataSet's result becomes the
            ' DataSet read below.
            strXmlString = objWSvc.ExecuteQuery(Trim(strSql)).OuterXml

            rsMain = GetDataSet(strXmlString)

            ' strIPONO holds Style and ArtNo, not the IPO number: style ST10 with ArtNo A5 gives
            ' "ST10 / A5", and a blank ArtNo gives just "ST10".
            strIPONO = Trim(rsMain.Tables(0).Rows(0).Item("Style")) & (IIf(Len(Trim(rsMain.Tables(0).Rows(0).Item("ArtNo"))) > 0, " / " & rsMain.Tables(0).Rows(0).Item("ArtNo"), ""))

            dr = rsMain.Tables(0).Rows(0)
            ' The title text after the IpoNo label is therefore the style/art text built above.
            objPrint.PrintHeader("PurChase Status for IpoNo  " & Trim(strIPONO), objPrint.PageWidth, DosPrint.Align.Centre, " ")

            objPrint.NewLine()
            objPrint.NewLine()
            objPrint.NewLine()
            ' Five spaces plus 96 '=' match the width of each framed line below: "|" 1, space 1,
            ' label 10, value 30, gap 10, second label 13, value 30 and "|" 1 add up to 96.
            objPrint.PrintString(Space(5) & New String("=", 96), , DosPrint.Align.Left, " ")
            objPrint.NewLine()

            ' Each value is cut to 30 characters and then padded to exactly 30, so both columns
            ' and the closing bar line up; a 4-character company name gets 26 padding spaces.
            strLine = Space(5) & "|" & Space(1) & "Company : " & Left(Trim(dr("Company")), 30)
            ' Because Left caps the length at 30, the Space argument never goes negative.
            strLine = strLine & Space(30 - Len(Left(Trim(dr("Company")), 30)))
            strLine = strLine & Space(10) & "Buyer      : " & Left(Trim(dr("Buyer")), 30)
            strLine = strLine & Space(30 - Len(Left(Trim(dr("Buyer")), 30))) & "|"

            objPrint.PrintString(strLine, , DosPrint.Align.Left, " ")
            objPrint.NewLine()

            ' IpoNoDt is already joined in SQL as number, '/', and the IPO date in style 103.
            strLine = Space(5) & "|" & Space(1) & "IpoNo   : " & Left(Trim(dr("IpoNoDt")), 30)
            strLine = strLine & Space(30 - Len(Left(Trim(dr("IpoNoDt")), 30)))
            strLine = strLine & Space(10) & "Order No   : " & Left(Trim(dr("OrderNo")), 30)
            strLine = strLine & Space(30 - Len(Left(Trim(dr("OrderNo")), 30))) & "|"

            objPrint.PrintString(strLine, , DosPrint.Align.Left, " ")
            objPrint.NewLine()

            strLine = Space(5) & "|" & Space(1) & "Style   : " & Left(Trim(dr("Style")), 30)
            strLine = strLine & Space(30 - Len(Left(Trim(dr("Style")), 30)))
            strLine = strLine & Space(10) & "Art No     : " & Left(Trim(dr("ArtNo")), 30)
            strLine = strLine & Space(30 - Len(Left(Trim(dr("ArtNo")), 30))) & "|"

            objPrint.PrintString(strLine, , DosPrint.Align.Left, " ")
            objPrint.NewLine()

            strLine = Space(5) & "|" & Space(1) & "Garment : " & Left(Trim(dr("Garment")), 30)
            strLine = strLine & Space(30 - Len(Left(Trim(dr("Garment")), 30)))
            strLine = strLine & Space(10) & "Season     : " & Left(Trim(dr("Season")), 30)
            strLine = strLine & Space(30 - Len(Left(Trim(dr("Season")), 30))) & "|"

            objPrint.PrintString(strLine, , DosPrint.Align.Left, " ")
            objPrint.NewLine()

            ' The style 103 text is parsed exactly as dd/MM/yyyy with the invariant culture and
            ' then re-formatted as a short date; text in any other shape throws and ends in the
            ' Catch.
            strLine = Space(5) & "|" & Space(1) & "Ord Dt  : " & Left(Trim(Format(Date.ParseExact(CStr(dr("OrderDt")), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), "short Date")), 30)
            ' The same parse and format is repeated only to measure the printed length for
            ' padding.
            strLine = strLine & Space(30 - Len(Left(Trim(Format(Date.ParseExact(CStr(dr("OrderDt")), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), "short Date")), 30)))
            strLine = strLine & Space(10) & "Ship Dt    : " & Left(Trim(Format(Date.ParseExact(CStr(dr("ShipDt")), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), "Short Date")), 30)
            strLine = strLine & Space(30 - Len(Left(Trim(Format(Date.ParseExact(CStr(dr("ShipDt")), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), "Short Date")), 30))) & "|"

            objPrint.PrintString(strLine, , DosPrint.Align.Left, " ")
            objPrint.NewLine()


            ' Qty is numeric; under Option Strict Off, Trim turns it into text before it is cut
            ' and padded.
            strLine = Space(5) & "|" & Space(1) & "Ord Qty : " & Left(Trim(dr("Qty")), 30)
            strLine = strLine & Space(30 - Len(Left(Trim(dr("Qty")), 30)))
            strLine = strLine & Space(10) & "Country    : " & Left(Trim(dr("Country")), 30)
            strLine = strLine & Space(30 - Len(Left(Trim(dr("Country")), 30))) & "|"

            objPrint.PrintString(strLine, , DosPrint.Align.Left, " ")
            objPrint.NewLine()

            ' Closing rule for the header frame, the same width as the opening one.
            strLine = Space(5) & New String("=", 96)

            objPrint.PrintString(strLine, , DosPrint.Align.Left, " ")
            objPrint.NewLine()
            dr = Nothing

            '----- Fabric Details
            strSql = " SELECT P.PoNo as PoNo, " & _
            " Convert(Varchar(10),PoDt,103) as PoDate, " & _
            " Convert(VarChar(10),DelDt,103) as DelDate, " & _
            " G.AccName as Supplier, " & _
            " M.ItemCode,   " & _
            " M.ItemType, " & _
            " M.Content, " & _
            " M.Reference, " & _
            " M.Color + '/' as  Color_Pattern, " & _
            " M.Width, " & _
            " M.Counts, " & _
            " Cast(D.NQty+ D.RetQty as Decimal(10,2)) as Ord, " & _
            " D.Received as Recd, " & _
            " Cast((D.NQty + D.RetQty) - D.Received as Decimal(10,2)) as Bal , " & _
            " Cast(D.QcPass as Decimal(10,2)) as Qc, " & _
            " Cast(D.Rate  as Decimal(10,2)) as PRate, " & _
            " cast(D.NQty  * D.Rate as Decimal(10,2)) as Amount " & _
            " From tblFabPurHdr  P, tblGenMst G, tblFabPurDtl D, FabricMst  M  Where  P.PoNo = D.PoNo " & _
            " And P.Vendorid = G.AccId And M.FABID = D.FabId And  P.OrderId = " & Val(lngOrderId) & _
            " Order by P.PoNo, D.PoSlno "

            ' A fresh DataSet and service object are used for the fabric query.
            rsMain = New DataSet
            objWSvc = New Target.WovenServ.WovenService
            strXmlString = ""

            strXmlString = objWSvc.ExecuteQuery(Trim(strSql)).OuterXml
            rsMain = GetDataSet(strXmlString)

            ' If the reply yields no table, the whole fabric section, including its title, is
            ' skipped.
            If rsMain.Tables.Count > 0 Then

                ' Column indexes follow the SELECT list: 0 PoNo, 1 PoDate, 2 DelDate, 3 Supplier,
                ' and so on up to 11 Ord, 12 Recd, 13 Bal, 14 Qc, 15 PRate, 16 Amount. Adding or
                ' moving a column in the query shifts every index set here.
                objPrint.Table = rsMain.Tables(0)
                objPrint.AllColumnAlignment = DosPrint.Align.Left
                ' Columns 11 to 16 are the numeric quantity, rate and amount fields, so they are
                ' right-aligned.
                objPrint.ColumnAlignment(11) = DosPrint.Align.Right
                objPrint.ColumnAlignment(12) = DosPrint.Align.Right
                objPrint.ColumnAlignment(13) = DosPrint.Align.Right
                objPrint.ColumnAlignment(14) = DosPrint.Align.Right
                objPrint.ColumnAlignment(15) = DosPrint.Align.Right
                objPrint.ColumnAlignment(16) = DosPrint.Align.Right
                ' Column 3 is Supplier.
                objPrint.ColumnWidth(3) = 20
                objPrint.PrintHeader("Fabric ", objPrint.PageWidth, DosPrint.Align.Centre, " ")
                ' Columns 0 to 3 hold purchase-order level values that repeat on every line of the
                ' same PO; the rows are ordered by PoNo, so repeats come together.
                objPrint.SupressDuplicateRows = New Integer() {0, 1, 2, 3}
                objPrint.PrintTable()
                ' Column 16 is Amount, computed as NQty times Rate. Ord adds RetQty and Bal is Ord
                ' less Received: NQty 100, RetQty 5, Received 80 and Rate 2.50 give Ord 105, Bal
                ' 25 and Amount 250.00.
                objPrint.SummaryFields = New Integer() {16}
                objPrint.InsertSummary(DosPrint.Align.Right)
            End If
            '----- end of Fabric Detail
            strFabName = ""

            '----- Trim Details
            strSql = " SELECT P.PoNo as PoNo, " & _
             " Convert(Varchar(10),PoDt,103) as PoDate, " & _
             " Convert(VarChar(10),DelDt,103) as DelDate, " & _
             " G.AccName as Supplier, " & _
             " M.ItemCode, " & _
             " M.ItemDesc as Item , " & _
             " IsNull(Content,'') as Content, " & _
             "  M.ItColor + '/'  + D.Color as Color, " & _
             " M.ItSize + '/'  + D.ASize as Sizes, M.ItStyle," & _
             "Cast(D.NQty+ D.RetQty as Decimal(10,2)) as Ord, " & _
             " Cast(D.Received  as Decimal(10,2)) as Recd, " & _
             " Cast((D.NQty + D.RetQty) - D.Received as Decimal(10,2)) as Bal , " & _
             "  Cast(D.QcPass as Decimal(10,2)) Qc, " & _
             "  Cast(D.NRate as Decimal(10,2)) as PRate,  " & _
             " Cast(D.NQty  * D.NRate as Decimal(10,2)) as Amount" & _
             " From  tblTrimPurHdr  P, tblGenMst G, tblTrimPurDtl D, QryTrimMst  M " & _
             " Where  P.PoNo = D.PoNo And P.Vendorid = G.AccId And M.TrimId = D.TrimId  And " & _
             " P.OrderId = " & Val(lngOrderId) & " Order by P.PoNo, D.PoSlno"

            ' The trim query reuses strXmlString and rsMain from the fabric section, overwriting
            ' their values.
            objWSvc = New Target.WovenServ.WovenService
            strXmlString = objWSvc.ExecuteQuery(Trim(strSql)).OuterXml
            rsMain = GetDataSet(strXmlString)
            ' As with fabric, a reply with no table skips the trim section.
            If rsMain.Tables.Count > 0 Then

                ' AllColumnAlignment is set again because the trim columns sit at different
                ' indexes: 0 to 3 are the PO fields, 4 ItemCode through 9 ItStyle are text, and 10
                ' Ord through 15 Amount are numeric.
                objPrint.Table = rsMain.Tables(0)
                objPrint.AllColumnAlignment = DosPrint.Align.Left
                ' Column 3 is again Supplier.
                objPrint.ColumnWidth(3) = 20
                ' Columns 10 to 15 are the numeric trim fields; trim has one column fewer before
                ' them than fabric, so the indexes are one lower.
                objPrint.ColumnAlignment(10) = DosPrint.Align.Right
                objPrint.ColumnAlignment(11) = DosPrint.Align.Right
                objPrint.ColumnAlignment(12) = DosPrint.Align.Right
                objPrint.ColumnAlignment(13) = DosPrint.Align.Right
                objPrint.ColumnAlignment(14) = DosPrint.Align.Right
                objPrint.ColumnAlignment(15) = DosPrint.Align.Right
                ' A blank line separates the trim section from the fabric summary.
                objPrint.NewLine()
                objPrint.PrintHeader("Trims ", objPrint.PageWidth, DosPrint.Align.Centre, " ")
                objPrint.SupressDuplicateRows = New Integer() {0, 1, 2, 3}
                objPrint.PrintTable()
                ' Column 15 is Amount, here NQty times NRate.
                objPrint.SummaryFields = New Integer() {15}
                objPrint.InsertSummary(DosPrint.Align.Right)
            End If
            '----- end of Trim Detail
            objPrint.EndPage()
            ' The report is displayed only when no exception was raised above.
            objPrint.DisplayReport()


        Catch ex As Exception
            ' Any failure, including a missing header row or an unparsable date, is reported with
            ' the full exception text, and no report is displayed.
            MsgBox(ex.ToString, , "Purchase Status for IpoNo")
        End Try


	End Sub
    ''' <summary>
    ''' Produces an HTML cost estimate for one order: an order details table followed by total
    ''' fabric, trim, process and other costs, written to Report.html and shown in a new frmReports
    ''' window.
    ''' </summary>
    Public Sub Win_CostEstimation(ByVal lngOrderId As Long)
        Dim objWSvc As New Target.WovenServ.WovenService()
        Dim objXML As New Xml.XmlDocument
        Dim rsMain As New DataSet
        Dim strSql, strRepText, strXmlString As String
        Dim fsFile As IO.FileStream
        Dim swFile As IO.StreamWriter
        Dim frmBrd As frmReports
        Dim dr As DataRow

        Try

            ' The markup grows in strRepText; it is written to disk only after both queries have
            ' run.
            strRepText = "<Html><Body>"

            strRepText = strRepText & "<center><Font Face='Courier New' size=4><b>Cost Estimation Report</b></font></center><BR>"

            ' A zero id leaves before anything is written or shown.
            If Val(lngOrderId) = 0 Then Exit Sub

            'Initialise Strings
            strXmlString = Nothing
            ' Same comma-join header query as the purchase status report but without the country
            ' master, with IPO number and date as separate columns.
            strSql = " Select OD.OrderId as OrderId,Company,Buyer, OD.OrderNo as OrderNo, OD.Style as Style,OD.ArtNo as ArtNo, " & _
                " OM.IPONO as IpoNo,convert(varchar(10),OM.IPODt,103) as IpoDate, S.Season as Season,convert(varchar(10),OD.OrderDt,103) as OrderDt, Convert(varchar(10),OD.ShipDt,103) as ShipDt,G.Garment as Garment,OD.Qty as Qty" & _
                " From tblOrderDtl OD, tblOrderHdr OM,tblCompanyMst C, " & _
                " tblBuyerMst B, " & _
                " tblSeasonMst S,tblGarmentMst  G " & _
                " Where OM.CompanyId=C.CompanyId and OM.BuyerId=B.BuyerId and S.SeasonId=OD.SeasonId " & _
                " and G.GarmentId=Od.GarmentId and OM.Ipono = OD.Ipono and OrderId=" & Val(lngOrderId)

            strXmlString = objWSvc.ExecuteQuery(Trim(strSql)).OuterXml

            rsMain = GetDataSet(strXmlString)

            ' Rows(0) is read without checking the row count, so an order with no header row fails
            ' and ends in the Catch.
            If rsMain.Tables.Count <> 0 Then

                dr = rsMain.Tables(0).Rows(0)
                ' Two label/value pairs are placed on each table row.
                strRepText = strRepText & "<Table width=700 border=1 cellSpacing =0 bordercolordark=white bordercolorlight=gray>"

                strRepText = strRepText & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Company</TD><TD><Font size=2>" & Trim(dr("Company")) & "</font></TD>"
                strRepText = strRepText & "<TD><Font size=2> IPO No/Date </font></TD><TD><Font size=2>" & Trim(dr("IpoNo")) & " - " & Trim(dr("IpoDate")) & "</font></TD></TR>"
                strRepText = strRepText & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Buyer</font></TD><TD><Font size=2>" & Trim(dr("Buyer")) & "</font></TD>"
                strRepText = strRepText & "<TD><Font size=2> Season</font></TD><TD><Font size=2>" & Trim(dr("season")) & "</font></TD></TR>"
                strRepText = strRepText & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Order No.</font></TD><TD><Font size=2>" & Trim(dr("Orderno")) & "</font></TD>"
                strRepText = strRepText & "<TD><Font size=2> Order Date</font></TD><TD><Font size=2>" & Trim(dr("OrderDt")) & "</font></TD></TR>"
                ' ArtNo follows Style after a separator. Style ST10 with ArtNo A5 shows "ST10 - A5", and
                ' with a blank ArtNo shows "ST10".
                strRepText = strRepText & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Style/Art</font></TD><TD><Font size=2>" & Trim(dr("Style")) & (IIf(Trim(dr("ArtNo")) = "", "", " - " & Trim(dr("ArtNo"))) & "</font></TD>")
                strRepText = strRepText & "<TD><Font size=2> Quantity</font></TD><TD><Font size=2>" & Trim(dr("Qty")) & "</font></TD></TR>"
                strRepText = strRepText & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Garment Desc.</font></TD><TD><Font size=2>" & Trim(dr("Garment")) & "</font></TD>"
                strRepText = strRepText & "<TD><Font size=2> Ship Date</font></TD><TD><Font size=2>" & Trim(dr("Shipdt")) & "</font></TD></TR>"

                strRepText = strRepText & "</Table>"

                dr = Nothing

                '-----Cost Estimation
                strSql = "select isNull(sum(FabricCost * isnull(O.Qty,0)),'') as FabricCost," & _
                "isNull(Sum(TrimCost * isnull(O.Qty,0)),'') as TrimCost, " & _
                " isNull(sum(processCost * isnull(O.Qty,0)),'') as ProcessCost," & _
                "isNull(sum(othExp * isnull(O.Qty,0)),'') as OtherExp, " & _
                " isNull(sum(FabricCost * isnull(O.Qty,0)" & _
                " )+ sum(TrimCost * isnull(O.Qty,0)) + " & _
                " sum(ProcessCost * isnull(O.Qty,0))" & _
                " + sum(OthExp * isnull(O.Qty,0)),'') as TotalCost " & _
                " from tblCostHdr C,tblOrderDtl O " & _
                " where O.CostNo = C.CostNo and O.CostNo > 0 and o.OrderId = " & Val(lngOrderId) & ""

                ' The query above multiplies each per-unit cost in tblCostHdr by the order
                ' quantity and sums the results, counting only order lines with a CostNo greater
                ' than zero.
                strXmlString = Nothing
                objWSvc = New Target.WovenServ.WovenService
                strXmlString = objWSvc.ExecuteQuery(Trim(strSql)).OuterXml


                rsMain = GetDataSet(strXmlString)


                If rsMain.Tables.Count <> 0 Then

                    ' The aggregate query has no GROUP BY, so it returns a single row here.
                    dr = rsMain.Tables(0).Rows(0)
                    strRepText = strRepText & "<BR><Center><Table width=200 border=1 CellSpacing = 0 bordercolordark=White  bordercolorlight=Gray>"
                    strRepText = strRepText & "<TR bordercolordark=White  bordercolorlight=Gray><TH WIDTH = 100%><Font size=2><b>Cost Estimation</b></Th></TR>"
                    strRepText = strRepText & "</Table>"

                    strRepText = strRepText & "<Table width=200 border=1 CellSpacing  = 0 bordercolordark=white bordercolorlight=gray>"
                    ' Val turns the value into a number and "#0.00" keeps two decimals with at
                    ' least one integer digit: a per-unit fabric cost of 12.5 on a quantity of 400
                    ' sums to 5000 and shows as 5000.00.
                    strRepText = strRepText & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2><b>Fabric Cost</b></TD>" & _
                        "<TD align=Right><Font size = 1>" & Format(Val(dr("FabricCost")), "#0.00") & " </font></TD></TR>"
                    strRepText = strRepText & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2><b>Trim Cost</b></TD>" & _
                           "<TD align=Right><Font size = 1>" & Format(Val(dr("TrimCost")), "#0.00") & "</font></TD></TR>"
                    strRepText = strRepText & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2><b>Process Cost</b></TD>" & _
                           "<TD align=Right><Font size = 1>" & Format(Val(dr("ProcessCost")), "#0.00") & "</font></TD></TR>"
                    strRepText = strRepText & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2><b>Other Cost</b></TD>" & _
                           "<TD align=Right><Font size = 1>" & Format(Val(dr("OtherExp")), "#0.00") & "</font></TD></TR>"
                    ' TotalCost is summed in SQL from the four cost sums, not added up from the
                    ' figures shown above it.
                    strRepText = strRepText & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2><b>Total Cost</b></TD>" & _
                           "<TD align=Right><Font size=2><B>" & Format(Val(dr("TotalCost")), "#0.00") & "</font></TD></TR>"

                    strRepText = strRepText & "</Table></Center>"

                    ' The closing body and html tags are appended at this point only.
                    strRepText = strRepText & "</Body></Html>"
                    dr = Nothing

                End If
            End If

            'Write the report to a temporary file and display it
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")
            ' The same fixed file path is used on every call, so each run replaces the previous
            ' Report.html.
            fsFile = New IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            swFile = New IO.StreamWriter(fsFile)
            swFile.Write(strRepText)
            ' Closing the writer flushes the markup to the file before the form navigates to it.
            swFile.Close()
            fsFile.Close()
            frmBrd = New frmReports
            ' The form loads the file from disk, not from the string in memory.
            frmBrd.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frmBrd.Show()

        Catch ex As Exception
            ' Errors from the queries, the file write or the form are shown with the full
            ' exception text.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Cost Estimation")

        End Try

    End Sub

End Module
