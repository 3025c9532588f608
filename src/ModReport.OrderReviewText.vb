' Prints a plain-text check list for one order and then displays it. Three SQL strings are built
' and each is sent through the web service's ExecuteQuery. The returned XML is turned into a
' DataSet by GetDataSet, and its first table feeds a single DosPrint object. Page geometry is set
' first, then the order header is drawn as a boxed block. The Fabric and Trims tables follow, each
' with an Amount total. EndPage must run before DisplayReport, and any exception ends the run with
' a message box instead of a report.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.DataTable
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Xml

Partial Module ModReport


    Public Sub Dos_OrderReview(ByVal lngOrderId As Long)
        Dim oRs As New DataSet
        Dim strSql As String
        Dim soWeb As New Target.WovenServ.WovenService
        Dim xmlDom As New Xml.XmlDocument
        Dim objDosPrint As New DosPrint
        Dim iCount As Integer
        Dim strLine As String
        Try
            ' Val turns the id into a number, so an id of 0 returns before any query is sent or
            ' anything is printed.
            If Val(lngOrderId) = 0 Then Exit Sub
            ' These margins and the 70-column page width hold for the whole report. PrintHeader
            ' later reads PageWidth back to centre each section title.
            objDosPrint.LeftMargin = 2
            objDosPrint.TopMargin = 1
            objDosPrint.BottomMargin = 1
            objDosPrint.PageHeight = 72
            objDosPrint.AllowPageNo = True
            objDosPrint.PageWidth = 70
            ' Style 103 renders OrderDt, ShipDt and IPODt as dd/mm/yyyy text, and the ParseExact
            ' calls below depend on that format. Every join is an inner join, so an order missing
            ' a company, buyer, season, garment or country row returns no row at all.
            strSql = " Select OD.OrderId as OrderId,Company,Buyer, OD.OrderNo as OrderNo, OD.Style as Style,OD.ArtNo as ArtNo, " & _
                     " convert(Varchar(10),OM.IPONO) + '/' + convert(varchar(10),OM.IPODt,103) as IpoNoDt, S.Season as Season,convert(varchar(10),OD.OrderDt,103) as OrderDt, Convert(varchar(10),OD.ShipDt,103) as ShipDt,G.Garment as Garment,OD.Qty as Qty,Co.Country" & _
                     " From tblOrderDtl OD, tblOrderHdr OM,tblCompanyMst C, " & _
                     " tblBuyerMst B,  tblSeasonMst S,tblGarmentMst  G,tblcountryMst Co " & _
                     " Where OM.CompanyId=C.CompanyId and OM.BuyerId=B.BuyerId and S.SeasonId=OD.SeasonId " & _
                     " and G.GarmentId=Od.GarmentId and OM.Ipono = OD.Ipono and Co.CountryId  = OD.CountryId " & _
                     " and OrderId=" & Val(lngOrderId)
            Dim strXml As String
            Dim oRow As DataRow
            strXml = Nothing
            strXml = soWeb.ExecuteQuery(Trim(strSql)).OuterXml
            oRs = GetDataSet(strXml)
            ' With no matching row, Rows(0) throws. The Catch block then shows the error, and
            ' DisplayReport is never reached.
            oRow = oRs.Tables(0).Rows(0)
            objDosPrint.PageWidth = 70
            objDosPrint.PrintHeader("Check List ", objDosPrint.PageWidth, DosPrint.Align.Centre, " ")
            objDosPrint.NewLine(1)
            objDosPrint.NewLine(1)
            objDosPrint.NewLine(1)
            objDosPrint.PrintString(Space(5) & New String("=", 96), 0, DosPrint.Align.Left, " ")
            objDosPrint.NewLine(1)
            ' Each box line is built as: 5 spaces, "|", 1 space, a 10-character label, the value
            ' cut and padded to 30, 10 spaces, a 13-character label, the second value cut and
            ' padded to 30, and "|". That totals 101 characters, matching the 5 spaces plus 96 "="
            ' of the ruled lines. For example, a 4-character company gets 26 padding spaces.
            strLine = Space(5) & "|" & Space(1) & "Company : " & Left(Trim(oRow.Item("Company")), 30)

            ' Padding is measured on the same trimmed, truncated value that was printed, so the
            ' padding can never go below zero.
            strLine = strLine & Space(30 - Len(Left(Trim(oRow.Item("Company")), 30)))
            strLine = strLine & Space(10) & "Buyer      : " & Left(Trim(oRow.Item("Buyer")), 30)

            strLine = strLine & Space(30 - Len(Left(Trim(oRow.Item("Buyer")), 30))) & "|"
            objDosPrint.PrintString(strLine, 0, DosPrint.Align.Left, " ")
            objDosPrint.NewLine(1)

            strLine = Space(5) & "|" & Space(1) & "IpoNo   : " & Left(Trim(oRow.Item("IpoNoDt")), 30)

            strLine = strLine & Space(30 - Len(Left(Trim(oRow.Item("IpoNoDt")), 30)))
            strLine = strLine & Space(10) & "Order No   : " & Left(Trim(oRow.Item("OrderNo")), 30)

            strLine = strLine & Space(30 - Len(Left(Trim(oRow.Item("OrderNo")), 30))) & "|"
            objDosPrint.PrintString(strLine, 0, DosPrint.Align.Left, " ")
            objDosPrint.NewLine(1)

            strLine = Space(5) & "|" & Space(1) & "Style   : " & Left(Trim(oRow.Item("Style")), 30)

            strLine = strLine & Space(30 - Len(Left(Trim(oRow.Item("Style")), 30)))
            strLine = strLine & Space(10) & "Art No     : " & Left(Trim(oRow.Item("ArtNo")), 30)

            strLine = strLine & Space(30 - Len(Left(Trim(oRow.Item("ArtNo")), 30))) & "|"
            objDosPrint.PrintString(strLine, 0, DosPrint.Align.Left, " ")
            objDosPrint.NewLine(1)

            strLine = Space(5) & "|" & Space(1) & "Garment : " & Left(Trim(oRow.Item("Garment")), 30)

            strLine = strLine & Space(30 - Len(Left(Trim(oRow.Item("Garment")), 30)))
            strLine = strLine & Space(10) & "Season     : " & Left(Trim(oRow.Item("Season")), 30)

            strLine = strLine & Space(30 - Len(Left(Trim(oRow.Item("Season")), 30))) & "|"

            objDosPrint.PrintString(strLine, 0, DosPrint.Align.Left, " ")
            objDosPrint.NewLine(1)

            ' The dd/MM/yyyy text is parsed with the invariant culture and then reformatted as
            ' "short Date". The printed form therefore follows the machine's short-date pattern,
            ' not the SQL text.
            strLine = Space(5) & "|" & Space(1) & "Ord Dt  : " & Left(Trim(Format(Date.ParseExact(CStr(oRow.Item("OrderDt")), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), "short Date")), 30)

            strLine = strLine & Space(30 - Len(Left(Trim(Format(Date.ParseExact(CStr(oRow.Item("OrderDt")), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), "short Date")), 30)))
            strLine = strLine & Space(10) & "Ship Dt    : " & Left(Trim(Format(Date.ParseExact(CStr(oRow.Item("ShipDt")), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), "Short Date")), 30)

            strLine = strLine & Space(30 - Len(Left(Trim(Format(Date.ParseExact(CStr(oRow.Item("ShipDt")), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), "Short Date")), 30))) & "|"
            objDosPrint.PrintString(strLine, 0, DosPrint.Align.Left, " ")
            objDosPrint.NewLine(1)

            ' Qty is padded the same way as the text fields, so the number prints left-aligned
            ' inside its 30-character slot.
            strLine = Space(5) & "|" & Space(1) & "Ord Qty : " & Left(Trim(oRow.Item("Qty")), 30)

            strLine = strLine & Space(30 - Len(Left(Trim(oRow.Item("Qty")), 30)))
            strLine = strLine & Space(10) & "Country    : " & Left(Trim(oRow.Item("Country")), 30)

            strLine = strLine & Space(30 - Len(Left(Trim(oRow.Item("Country")), 30))) & "|"
            objDosPrint.PrintString(strLine, 0, DosPrint.Align.Left, " ")
            objDosPrint.NewLine(1)

            ' The closing rule has the same 101-character width as the box lines, so the box stays
            ' closed.
            strLine = Space(5) & New String("=", 96)
            objDosPrint.PrintString(strLine, 0, DosPrint.Align.Left, " ")
            objDosPrint.NewLine(1)
            oRow = Nothing

            '''' Fabric Details
            strSql = "Select  F.color+'/'+ S.Color as Color,E.ItemType as ItemType,C.Content  as Content, w.ItemType as Weaven," & _
                        "F.Width as Width,isnull(S.Estimate,0) as Estimated," & _
                        "isnull(S.Ordered,0) as Ordered," & _
                        "isnull(S.Received,0) - isnull(s.Ret,0) as Recd, isnull(S.QcPass,0) as QcPass, isnull(S.Unit,'') as Unit," & _
                        "Cast(isnull(D.Rate,0) as Decimal(10,3)) as Rate," & _
                        "Cast((isnull(S.Received,0) - isnull(s.Ret,0)) * isnull(D.Rate,0) as Decimal(10,3)) as Amount" & _
                        " From tblFabricMst F,tblContentMst C, tblTypeMst E, tblTypeMst W, tblFabSpec S" & _
                        " Left Outer Join tblFabPurDtl D  On (S.SpNo = D.SpNo And D.FabId = S.FabId ) " & _
                        " Where(F.FabId = S.FabId And C.ContentId = F.ContentId)  And F.TypeId = E.TypeId" & _
                        " and F.weavenid = W.TypeId" & _
                        " and s.OrderId = " & Val(lngOrderId) & ""

            ' The fabric query computes Recd as received minus returned, and Amount as Recd times
            ' Rate, cast to Decimal(10,3). For example, 100 received, 10 returned at rate 2.5
            ' gives Recd 90 and Amount 225.000. Because of the left outer join, a spec with no
            ' purchase detail gets rate 0 and amount 0 rather than being dropped.
            soWeb = New Target.WovenServ.WovenService
            oRs = New DataSet
            strXml = Nothing
            strXml = soWeb.ExecuteQuery(Trim(strSql)).OuterXml
            oRs = GetDataSet(strXml)

            ' The section is printed only when GetDataSet produced at least one table.
            If oRs.Tables.Count > 0 Then
                objDosPrint.Table = oRs.Tables(0)
                objDosPrint.PrintHeader("Fabric ", objDosPrint.PageWidth, DosPrint.Align.Centre, " ")

                ' The result columns are 0 Color, 1 ItemType, 2 Content, 3 Weaven, 4 Width, 5
                ' Estimated, 6 Ordered, 7 Recd, 8 QcPass, 9 Unit, 10 Rate and 11 Amount.
                ' Everything starts left-aligned, and then the numeric columns are set right,
                ' leaving Unit at 9 on the left.
                objDosPrint.AllColumnAlignment = DosPrint.Align.Left
                objDosPrint.ColumnAlignment(4) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(5) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(6) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(7) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(8) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(10) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(11) = DosPrint.Align.Right

                ' Columns 0 to 3 are the descriptive fabric fields: colour, item type, content and
                ' weave.
                objDosPrint.SupressDuplicateRows = New Integer() {0, 1, 2, 3}
                objDosPrint.PrintTable()
                ' Column 11 is Amount. The summary fields are assigned after PrintTable and just
                ' before InsertSummary writes the total.
                objDosPrint.SummaryFields = New Integer() {11}
                objDosPrint.InsertSummary(DosPrint.Align.Right)
                objDosPrint.NewLine(1)
            End If

            '''' TRIMS DETAILS
            strSql = "Select  E.ItemType +'/'+ T.ItemDesc as [Trim/ItemDesc] ,T.ItStyle as Style" & _
                    " ,ItColor +'/'+S.Color as [ItGrColor]" & _
                    " ,  s.ASize+'/'+T.ItSize as [ItGrSize]" & _
                    " ,isnull(S.Estimate,0) as Estimated ,isnull(S.Ordered,0) as Ordered," & _
                    "  isnull(S.Received,0) -isnull(S.RetQty,0) as Recd,isnull(S.QcPass,0) as QcPass, isnull(S.Unit,'') as Unit" & _
                    ",Cast(isnull(D.nRate,0) as Decimal(10,3)) as Rate, Cast((isnull(S.Received,0) -isnull(S.RetQty,0)) * isnull(D.NRate,0) as Decimal(10,3)) as Amount " & _
                    "  From  tbltrimMst T, tblContentMst C, tblTypeMst E,tblTrimSpec S" & _
                    "  Left Outer Join tblTrimPurDtl D  On (S.SpNo = D.SpNo And D.TrimId = S.TrimId)" & _
                    "  Where(T.TrimId = S.TrimId And C.ContentId = T.ContentId)  And T.TypeId = E.TypeId and s.OrderId = " & Val(lngOrderId) & ""
            ' The trims query mirrors the fabric one but subtracts RetQty and prices with nRate.
            ' It yields 0 Trim/ItemDesc, 1 Style, 2 ItGrColor, 3 ItGrSize, 4 Estimated, 5 Ordered,
            ' 6 Recd, 7 QcPass, 8 Unit, 9 Rate and 10 Amount.
            strXml = Nothing
            soWeb = New Target.WovenServ.WovenService
            oRs = New DataSet
            strXml = soWeb.ExecuteQuery(Trim(strSql)).OuterXml
            oRs = GetDataSet(strXml)
            If oRs.Tables.Count > 0 Then
                objDosPrint.Table = oRs.Tables(0)
                ' Widths and headers are set after the new table is assigned. The headers replace
                ' the SQL aliases in columns 0, 2 and 3.
                objDosPrint.ColumnWidth(0) = 15
                objDosPrint.ColumnWidth(1) = 20
                objDosPrint.ColumnHeader(0) = "Trim/Item Desc"
                objDosPrint.ColumnHeader(2) = "It/GrColor"
                objDosPrint.ColumnHeader(3) = "It/GrSize"
                objDosPrint.PrintHeader("Trims ", objDosPrint.PageWidth, DosPrint.Align.Centre, " ")

                ' Right alignment covers the quantity columns 4 to 7 plus Rate and Amount, while
                ' Unit at 8 stays left.
                objDosPrint.AllColumnAlignment = DosPrint.Align.Left
                objDosPrint.ColumnAlignment(4) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(5) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(6) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(7) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(9) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(10) = DosPrint.Align.Right

                objDosPrint.SupressDuplicateRows = New Integer() {0, 1, 2, 3}
                objDosPrint.PrintTable()
                ' Column 10 is Amount, so the Trims total is the sum of received-minus-returned
                ' quantity times rate.
                objDosPrint.SummaryFields = New Integer() {10}
                objDosPrint.InsertSummary(DosPrint.Align.Right)
            End If
            ' The page is closed before the report is displayed.
            objDosPrint.EndPage()
            objDosPrint.DisplayReport(1)
        Catch ex As Exception
            ' Any failure lands here: a service error, an empty header result, or a date that does
            ' not match dd/MM/yyyy. The message box is titled with the report name.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Order Review Report")
        End Try
    End Sub

End Module
