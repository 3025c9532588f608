' Builds a raw-material status report for one order as an HTML page and shows it in a report
' window. Three SQL queries go through the WovenService web service: one for the order header, one
' for the fabric specification lines and one for the trim lines. Each XML reply is turned into a
' DataSet by modCommon.GetDataSet. The header fills a label/value table, and each fabric and trim
' row becomes one table row with its quantities shown to two decimals. The whole page is built in
' one string, written once to Report.html under the common application data folder, and then
' loaded into a new frmReports browser control. Any exception is shown in a message box, and the
' Finally block closes the writer and stream.
Option Strict Off
Option Explicit On

Partial Module ModReport

    ''' <summary>
    ''' The company, buyer, IPO and order arguments pass through Val before they are placed in the
    ''' SQL, so only their leading numeric part reaches the query. For example, "12" gives 12, "12A"
    ''' gives 12, and an empty or non-numeric string gives 0. The order is selected by strOrder in
    ''' all three queries.
    ''' </summary>
    Public Sub Win_RawMaterial(ByVal strCompany As String, ByVal StrBuyer As String, ByVal StrIpO As Long, ByVal strOrder As String, ByVal Strstyle As String, ByVal lngOrderId As Long, ByVal StrGarment As String)
        Dim strHTML As String
        Dim xmldoc As New System.Xml.XmlDocument
        Dim Ds As DataSet
        Dim StrQuery As String
        Dim i As Integer
        Dim lngSupplierId, lngFabCode As Long
        Dim sFilter As String
        Dim wovenServ As Target.WovenServ.WovenService
        Ds = New DataSet
        Dim strquery1 As String

        Dim Row, Dr As DataRow
        Dim strMySQL As String

        ' Header query. The inner joins filter by company, order, buyer and IPO number together,
        ' so a mismatch in any one of them returns no rows. The join to tblFabSpec on OrderId
        ' means an order with no fabric specification lines yields no header at all. That join
        ' repeats the order row once per fabric line, and Distinct collapses the copies that have
        ' identical columns. Convert style 103 renders dates as day/month/year, and IpoNoDate
        ' joins the IPO number and its date with a slash.
        StrQuery = " select Distinct(O.OrderNo) as OrderNo ,C.Company as Company," & _
                "B.Buyer as Buyer,O.Style as Style ,G.Garment as Garment, " & _
                "convert(varchar(18),O.Ipono)+'/'+Convert(varchar(10),IpoDt,103) as IpoNoDate, " & _
                " S.Season as Season,convert(varchar(10),O.OrderDt,103) as OrderDt,O.Qty as Qty," & _
                "convert(varchar(10),ShipDt,103) as ShipDT, " & _
                " O.ArtNo as ArtNo,Co.Country as Country " & _
                "from tblOrderHdr H,tblOrderDtl O, tblFabSpec F," & _
                "tblSeasonMst S, " & _
                " tblCompanyMst  C, " & _
                "tblBuyerMst B,tblGarmentMst G,tblCountryMst Co " & _
                "where O.CompanyId = " & Val(strCompany) & _
                " and O.OrderId = F.OrderId and o.OrderId = " & Val(strOrder) & _
                " and O.CompanyId  = C.CompanyId  and B.BuyerId  = " & Val(StrBuyer) & _
                " and B.BuyerId  = O.BuyerId  and H.IpoNo = O.IpoNo and O.IpoNo = " & Val(StrIpO) & _
                " and S.SeasonId  = O.SeasonId and Co.CountryId  = o.countryId and G.GarmentId = O.GarmentId "

        ' Fabric query. tblTypeMst is joined twice under two aliases: T for the fabric type and W
        ' for the weave, each keyed on a different column of tblFabricMst. Quantities are cast to
        ' decimal(10,2), and the Bom columns use isnull so a missing value reads as 0. CurStock is
        ' opening stock plus stock quantity from the fabric master row, for example 120 + 35 =
        ' 155, rather than a figure from the spec line.
        strMySQL = "Select T.ItemType as FabricType,C.Content    as Content," & _
                   "W.itemtype as Weaven,F.Reference + '/' + convert(varchar(50),S.Pos) as Reference, Co.Counts as CntCns,F.Width as Width," & _
                   "convert(varchar(50),F.Color)+'/'+ convert(varchar(50),S.Color) as Color," & _
                   "Cast(S.Estimate as  Decimal(10,2)) as Estimated,Cast(S.Ordered as Decimal(10,2)) as Ordered," & _
                   "Cast(S.Received as Decimal(10,2)) as Received,  " & _
                   "Cast(S.QcPass as Decimal(10,2)) as QcPass, Cast(S.Ret as Decimal(10,2)) as Ret, " & _
                   "Cast(S.Issued as Decimal(10,2)) as Issued,S.UnitRetQty, " & _
                   "Cast(S.Rejected as Decimal(10,2)) as Rejected,  " & _
                   " isnull(Cast(S.BomRecd as Decimal(10,2)),0)  as ProdRecd," & _
                   "isnull(Cast(S.BomIssued as Decimal(10,2)),0) as ProdIssue," & _
                   "isnull(Cast(S.BomRet as Decimal(10,2)),0) as ProdReturn," & _
                   "(F.OpStock + F.StockQty) AS CurStock,F.Unit as Units,  " & _
                   "F.ItemCode as ItemCode, F.UserCode as UsedCode, isnull(S.UsedBy,'') as UsedBy" & _
                   " from tblTypeMst T,tblFabricMst F, tblTypeMst W," & _
                   "tblFabSpec S, tblCountMst Co, tblContentMst C " & _
                   " where F.CountId = Co.CountId And C.ContentId = F.ContentId " & _
                   " and F.TypeId = T.TypeId and W.TypeId = F.WeavenId and F.FabId " & _
                   " = S.FabId  and orderId = " & Val(strOrder) & " Order by SpNo"

        ' Trim query. It follows the fabric query but uses tblTrimSpec joined to tblTrimMst. It
        ' builds slash-joined text columns: type/description, content/style, size/item size and
        ' color/item color. Units and UsedBy use isnull to become empty strings, and rows come
        ' back in SpNo order.
        strquery1 = "select T.ItemType +'/' + M.ItemDesc as TrimType,convert(varchar(50),C.Content)+'/'+convert(varchar(50),M.ItStyle) as Content, " & _
                        "Convert(varchar(50),ASize)+'/'+Convert(varchar(50),ItSize) as ItSize, " & _
                        "convert(Varchar(50),Color)+'/'+convert(varchar(50),M.ITColor) as ItColor," & _
                        "Cast(S.Estimate as Decimal(10,2)) as Estimate, " & _
                        " Cast(S.Ordered as Decimal(10,2)) as Ordered, " & _
                        "Cast(S.Received as Decimal(10,2)) as Received, " & _
                        "Cast(S.QcPass as Decimal(10,2)) as QCPass, Cast(S.RetQty as Decimal(10,2)) as RetQty, " & _
                        "Cast(S.Reject as Decimal(10,2)) as Reject, " & _
                        "Cast(S.Issued  as Decimal(10,2)) as Issued,S.UnitRetQty," & _
                        "isnull(Cast(S.BomRecd as Decimal(10,2)),0) as ProdRecd," & _
                        "isnull(Cast(S.BomIssued as Decimal(10,2)),0) as ProdIssue," & _
                        "isnull(Cast(S.BomRet  as Decimal(10,2)),0) as ProdReturn," & _
                        "(M.OpStock + M.StockQty) AS CurStock,isnull(S.Unit,'') as Units,isnull(S.UsedBy,'') as UsedBy" & _
                        " from tblTrimSpec S,tblTrimMst M,tblTypeMst T,tblContentMst C " & _
                        " where S.TrimId = M.TrimId and M.TypeId = T.TypeId and C.ContentId = M.ContentId" & _
                        " and OrderId = " & Val(strOrder) & " Order by SpNo"

        ' These are declared outside the Try so that Finally can close them whichever step fails.
        ' Nothing means the object has not been opened yet, and Finally skips it in that case.
        Dim objFile As IO.FileStream = Nothing
        Dim Results As IO.StreamWriter = Nothing
        Try
            Dim strResult As String = Nothing
            ' A fresh WovenService proxy is created before each of the three queries.
            wovenServ = New Target.WovenServ.WovenService()

            Ds = New DataSet
            ' The OuterXml text of the ExecuteQuery reply is the input GetDataSet converts. Trim
            ' strips the leading space the header query string starts with.
            strResult = wovenServ.ExecuteQuery(Trim((StrQuery))).OuterXml
            Ds = modCommon.GetDataSet(strResult, "")

            ' FileMode.Create creates the file or truncates an existing one, so each run replaces
            ' the previous report. The file is opened before any HTML is written, so if a later
            ' step throws, Report.html is left empty.
            objFile = New IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            Results = New IO.StreamWriter(objFile)

            strHTML = "<HTML> <Boby>"
            strHTML = strHTML & "<center><Font face ='Courier New' size=4><b>Raw Material Status </b></font></center><BR>"
            ' If the DataSet has no tables, the header block is skipped, but the page title above
            ' is still written.
            If Not (Ds.Tables.Count = 0) Then
                ' Rows(0) is read without checking the row count. A table with no rows throws
                ' here, and control goes to the Catch.
                Row = Ds.Tables(0).Rows(0)
                strHTML = strHTML & "<Table Border = 1 cellspacing=0 width=700 bordercolordark=white bordercolorlight=gray>"
                strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' HtmlEncode keeps names containing <, > or & from breaking the markup. The
                ' trailing &nbsp; stops a cell from being empty, so its border still draws when
                ' the value is blank.
                strHTML = strHTML & "<TD><Font size=2> Company</TD>" & _
                                    "<TD><Font size=2>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("Company"))) & "&nbsp;</font></TD>" & _
                                  "<TD><Font size=2> IPO No/Date</font></TD>" & _
                                 "<TD><Font size=2>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("IpoNoDate"))) & "&nbsp;</font></TD>" & _
                                 "</TR>"
                strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strHTML = strHTML & "<TD><Font size=2> Buyer</font></TD>" & _
                                    "<TD><Font size=2>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("Buyer"))) & "&nbsp;</font></TD>" & _
                                 "<TD><Font size=2> Season</font></TD>" & _
                                 "<TD><Font size=2>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("Season"))) & "&nbsp;</font></TD>" & _
                                 "</TR>"

                strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strHTML = strHTML & "<TD><Font size=2> Order No.</font></TD>" & _
                                     "<TD><Font size=2>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("OrderNo"))) & "&nbsp;</font></TD>" & _
                                     "<TD><Font size=2>Order Date</font></TD>" & _
                                     "<TD><Font  size=2>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("OrderDt"))) & "&nbsp;</font></TD>" & _
                                     "</TR>"
                strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' Qty goes through Val instead of HtmlEncode. The result is a number, for example
                ' 2500, so it cannot carry markup characters.
                strHTML = strHTML & "<TD><Font size=2> Style/Art</font></TD>" & _
                                     "<TD><Font size=2>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("Style"))) & "&nbsp;</font></TD>" & _
                                     "<TD><Font size=2> Quantity</font></TD>" & _
                                     "<TD><Font size=2>" & Val(Row.Item("Qty")) & "&nbsp;</font></TD>" & _
                                     "</TR>"
                strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strHTML = strHTML & "<TD><Font size=2> Garment Desc.</font></TD>" & _
                                  "<TD><Font size=2>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("Garment"))) & "&nbsp;</font></TD>" & _
                                  "<TD><Font size=2> Ship Date</font></TD>" & _
                                   "<TD><Font size=2>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("ShipDT"))) & "&nbsp;</font></TD>"


                ' The header table has five rows, each with two label/value pairs.
                strHTML = strHTML & "</Table>"
                Row = Nothing
            End If

            strResult = Nothing
            ' Each section repeats the same steps: new proxy, query, then GetDataSet. The DataSet
            ' from the previous section is dropped.
            wovenServ = New Target.WovenServ.WovenService()

            Ds = New DataSet
            strResult = wovenServ.ExecuteQuery(Trim((strMySQL))).OuterXml
            Ds = modCommon.GetDataSet(strResult, "")


            ' This is the same guard as for the header. With no table, the whole fabric section is
            ' left out, including its title.
            If Not (Ds.Tables.Count = 0) Then

                ' As with the header, reading Rows(0) needs at least one fabric row, or this line
                ' throws.
                Dr = Ds.Tables(0).Rows(0)


                strHTML = strHTML & "<BR>"
                strHTML = strHTML & "<center><font face ='Courier New' size=4><b>Fabric Status</b></font></center>"
                ' The heading row has twenty cells. Each data row below must keep the same count
                ' and order, or values appear under the wrong headings.
                strHTML = strHTML & "<BR><table Border = 1 cellspacing=0 width = 1200 bordercolordark=white bordercolorlight=gray>"
                strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strHTML = strHTML & "<td  width=200><Font size = 2>Fabric Type</Font></td>"
                strHTML = strHTML & "<td width=200><Font size = 2>Content</Font> </td>"
                strHTML = strHTML & "<td width=150><Font size = 2>Weaven</Font> </td>"
                strHTML = strHTML & "<td width=200><Font size = 2>Reference/Position</Font></td>"
                strHTML = strHTML & "<td width=450><Font size = 2>Count Consumption</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Width</Font> </td>"
                strHTML = strHTML & "<td width=300><Font size = 2 >Color/Pattern</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Estimated</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Ordered</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Received</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Qc Pass</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Returned</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Rejected</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Issued</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>UnitRetQty</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Prod Recd</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Prod Issued</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Prod Return</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>CurStock</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Unit</Font> </td>"
                strHTML = strHTML & "</tr>"

                ' One HTML row is written per fabric spec line, in the SpNo order the query
                ' returns.
                For i = 0 To Ds.Tables(0).Rows.Count - 1
                    Row = Ds.Tables(0).Rows(i)
                    strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    ' Text fields are trimmed and HTML-encoded. Quantity fields go through Val and
                    ' Format "#0.00" and are right-aligned, so 12.5 shows as 12.50 and 0 as 0.00.
                    ' CurStock uses Val without Format, so 155 shows as 155 with no decimals. Each
                    ' Row.Item name must match an alias in strMySQL, because DataRow.Item throws
                    ' on an unknown column name.
                    strHTML = strHTML & "<td><font size=1>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("FabricType"))) & "&nbsp;</font></Td>" & _
                            "<td><font size=1>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("Content"))) & "&nbsp;</font></Td>" & _
                            "<td><font size=1>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("Weaven"))) & "&nbsp;</font></Td>" & _
                            "<td><font size=1>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("Reference"))) & "&nbsp;</font></Td>" & _
                            "<td><font size=1>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("CntCns"))) & "&nbsp;</font></td>" & _
                            "<td><font size=1>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("Width"))) & "&nbsp;</font></td>" & _
                            "<td><font size=1>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("Color"))) & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("Estimated")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("Ordered")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("Received")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("QcPass")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("Ret")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("Rejected")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("Issued")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("UnitRetQty")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("ProdRecd")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("ProdIssue")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("ProdReturn")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Val(Row.Item("CurStock")) & "&nbsp;</font></td>" & _
                            "<td><font size=1>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("Units"))) & "&nbsp;</font></td>"
                    strHTML = strHTML & "</tr>"
                    Row = Nothing
                Next
                ' This closes the fabric table. The trim section follows it in the same string.
                strHTML = strHTML & " </Table> "
                Dr = Nothing
            End If

            strResult = Nothing
            wovenServ = New Target.WovenServ.WovenService()

            Ds = New DataSet
            strResult = wovenServ.ExecuteQuery(Trim((strquery1))).OuterXml
            Ds = modCommon.GetDataSet(strResult, "")

            ' If no table comes back, the trim section and its title are omitted. An existing
            ' table with no rows throws at Rows(0) below.
            If Not (Ds.Tables.Count = 0) Then

                Dr = Ds.Tables(0).Rows(0)
                strHTML = strHTML & "<BR>"
                strHTML = strHTML & "<center><font face ='Courier New' size=4><b>Trim Status</b></font></center>"
                ' The trim heading has seventeen cells, three fewer than the fabric one. It has no
                ' Count Consumption, Width or separate Content column.
                strHTML = strHTML & "<BR><table Border = 1 cellspacing=0 width = 1200 bordercolordark=white bordercolorlight=gray>"
                strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strHTML = strHTML & "<td width=200><Font size = 2>Trim Desc</Font></td>"
                strHTML = strHTML & "<td width=200><Font size = 2>Content/Style</Font> </td>"
                strHTML = strHTML & "<td width=150><Font size = 2>IT/GR Size</Font> </td>"
                strHTML = strHTML & "<td width=200><Font size = 2>IT/GR Color</Font></td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Estimated</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Ordered</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Received</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Qc Pass</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Returned</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Rejected</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Issued</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>UnitRetQty</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Prod Recd</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Prod Issued</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Prod Return</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>CurStock</Font> </td>"
                strHTML = strHTML & "<td width=100><Font size = 2>Unit</Font> </td>"
                strHTML = strHTML & "</tr>"

                ' Rows use the same formatting rules as the fabric rows. Several column names
                ' differ, such as Estimate, RetQty and Reject, and must match the aliases in
                ' strquery1.
                For i = 0 To Ds.Tables(0).Rows.Count - 1
                    Row = Ds.Tables(0).Rows(i)
                    strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    ' There are seventeen cells, matching the trim header in the same order. The
                    ' extra &nbsp; after Content only adds spacing.
                    strHTML = strHTML & "<td><font size=1>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("TrimType"))) & "&nbsp;</font></Td>" & _
                            "<td><font size=1>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("Content"))) & "&nbsp;&nbsp;</font></Td>" & _
                            "<td><font size=1>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("ItSize"))) & "&nbsp;</font></Td>" & _
                            "<td><font size=1>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("ItColor"))) & "&nbsp;</font></Td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("Estimate")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("Ordered")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("Received")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("QcPass")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("RetQty")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("Reject")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("Issued")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("UnitRetQty")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("ProdRecd")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("ProdIssue")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Format(Val(Row.Item("ProdReturn")), "#0.00") & "&nbsp;</font></td>" & _
                            "<td align = right><font size=1>" & Val(Row.Item("CurStock")) & "&nbsp;</font></td>" & _
                            "<td><font size=1>" & System.Net.WebUtility.HtmlEncode(Trim(Row.Item("Units"))) & "&nbsp;</font></td>"
                    strHTML = strHTML & "</tr>"
                    Row = Nothing
                Next
                strHTML = strHTML & " </Table> "
                Dr = Nothing
            End If

            ' Up to this point the whole page exists only in strHTML. Nothing has reached the file
            ' yet.
            strHTML = strHTML & "</Body></Html>"
            ' The page is written to the stream in a single call.
            Results.Write(strHTML)
            ' Closing the writer flushes its buffer to disk. This must happen before Navigate2
            ' loads the file, or the browser could read a partial page.
            Results.Close()
            objFile.Close()

            ' Each call opens its own report window, but every window loads the same file path.
            Dim sForm As New frmReports
            ' The browser control loads the file just written from the common application data
            ' folder.
            sForm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            sForm.Show()

        Catch ex As Exception

            ' Any failure here, such as the query, the dataset conversion, a missing column, an
            ' empty table or file access, shows its message with a critical icon. The exception is
            ' not rethrown, so the caller returns normally.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Raw Material Report")
        Finally
            ' On the normal path these objects are already closed. Closing a StreamWriter or
            ' FileStream again has no further effect, so this only matters when the Try exits
            ' early.
            If Results IsNot Nothing Then Results.Close()
            If objFile IsNot Nothing Then objFile.Close()
        End Try

    End Sub
End Module
