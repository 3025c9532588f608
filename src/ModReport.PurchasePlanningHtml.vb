''' <summary>
''' Builds a purchase-planning HTML page for one IPO by appending markup to one string, aTag, in a
''' fixed order: an optional order header from a direct SQL query, then a fabric table and a trims
''' table from two service calls. Each table has ten base columns, and a "PPS" tag adds seven Actual
''' and quantity columns to every data row. The service proxy, dsTemp, xmlData and drEach are reused
''' from step to step, so each step must finish with them before the next one reloads them. The
''' finished string is written to Report.html under the common application data folder and shown in
''' a browser control on a new frmReports window.
''' </summary>
Module ModReport
    ''' <summary>
    ''' Builds the purchase-planning HTML report, writes it to Report.html and opens it in a new
    ''' frmReports window. A "PPS" ReportTag adds the Actual date and quantity columns to both
    ''' tables.
    ''' </summary>
    Public Sub Win_PurchasePlanning(ByVal lngIpono As Long, ByVal ReportTag As String)
        ' Holds the whole HTML page as it grows. It starts as Nothing, and VB string concatenation
        ' treats Nothing as an empty string, so the first append needs no set-up.
        Dim aTag As String
        Dim lngLoopCnt As Long
        Dim strHtmlReportFileName As String
        Dim xmlData As System.Xml.XmlDocument
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim intCnt As Long, strWhere As String, strQuery As String
        ' This instance is replaced at the header query. The later fabric and trims calls use
        ' whichever instance is current at that point.
        Dim oclsService As New WovenServ.WovenService
        Dim strFinSQL As String
        ' Reused in turn for the header, fabric and trims result sets. Each step reassigns it
        ' before reading, so no rows carry over from one step to the next.
        Dim dsTemp As New DataSet
        ' Holds the XML text returned by each service call in turn, ahead of converting it to a
        ' DataSet.
        Dim strData As String
        Dim adp As Object
        Dim Fs As System.IO.FileStream
        Dim SW As System.IO.StreamWriter
        Dim lngNewRecId As Long
        Dim objFrm As frmReports
        Dim strStyle As String
        Dim l As Long
        Dim DsMst As DataSet
        Dim ds As DataSet
        Dim dr As DataRow

        ' Holds the current row for the header block and for both row loops. It is set to Nothing
        ' after each use.
        Dim drEach As DataRow
        ' Set to the first trims row and cleared before the trims loop starts.
        Dim drMst As DataRow
        ' Declared in advance because the Catch clause names this variable without an As clause
        ' and so reuses it.
        Dim és As Exception
        ' Every step, including the file write and the window, sits in this one Try. A failure in
        ' the header query therefore also skips the fabric and trims tables.
        Try
            ' A zero IPO number skips the post call and the header query completely.
            If Not lngIpono = 0 Then
                strFinSQL = ""
                dsTemp = New DataSet
                strData = ""
                ' The return value is discarded. The call is made before any report data is read.
                strData = oclsService.PostAcutalPoPlaced(Val(lngIpono))
                ' Clears the discarded result so the header query starts with an empty string.
                strData = ""

                dsTemp = New DataSet
                strFinSQL = ""
                ' lngIpono is matched against OM.IPONO here. Style 103 turns
                ' the dates into dd/mm/yyyy text, which the date checks further down compare as
                ' strings.
                strFinSQL = " Select Top 1 OD.OrderId,Company,Buyer, OD.OrderNo,OD.Style,OD.ArtNo, " & _
                    " OM.IPONO,Convert(Varchar(10),OM.IPODt,103) as IpoDt," & _
                    "S.Season,Convert(Varchar(10),OD.OrderDt,103) as OrderDt,  Convert(VarChar(10),OD.ShipDt,103) as ShipDt,G.Garment,OM.TotalQty as Qty " & _
                    " From " & _
                    "tblOrderDtl OD, tblOrderHdr OM,tblCompanyMst C,  tblBuyerMst B, " & _
                    " tblSeasonMst S,tblGarmentMst  G " & _
                    " Where OM.CompanyId=C.CompanyId and OM.BuyerId=B.BuyerId and S.SeasonId=OD.SeasonId " & _
                    " and G.GarmentId=Od.GarmentId and OM.Ipono = OD.Ipono and OM.Ipono=" & Val(lngIpono)
                ' The query text is trimmed and sent as-is. The XML node that comes back is turned
                ' into text through OuterXml.
                oclsService = New WovenServ.WovenService
                strData = oclsService.ExecuteQuery(Trim(strFinSQL)).OuterXml
                ' Only the first table of the result is read. Top 1 in the query means its first
                ' row is the single order header used below.
                dsTemp = modCommon.GetDataSet(strData, "")
                ' The check is on the table count only. The header block then reads row 0
                ' directly.
                If dsTemp.Tables.Count > 0 Then
                    drEach = dsTemp.Tables(0).Rows(0)
                    ' Example: Style "ST10" and ArtNo "A5" give "ST10 / A5". A blank ArtNo gives
                    ' just "ST10".
                    strStyle = Trim(dsTemp.Tables(0).Rows(0)("Style")) & IIf(Len(Trim(dsTemp.Tables(0).Rows(0)("ArtNo"))) > 0, " / " & dsTemp.Tables(0).Rows(0)("ArtNo"), "")
                    ' Html and Body are opened only here. When lngIpono is 0 or no header table
                    ' comes back, aTag starts at the fabric section instead.
                    aTag = aTag & "<Html><Body>"
                    aTag = aTag & "<center><Font  face=verdana Color=black size=4 align = Center><u><b>Purchase Planning</b></u></font></center><BR>"
                    ' Below, cells are added in pairs of label and value, with two pairs per
                    ' visual row, and each row ends with </TR> after its fourth cell.
                    aTag = aTag & "<Table width=700 Border = 1 cellspacing=0 bordercolordark=white bordercolorlight=gray>"
                    aTag = aTag & "<TD><Font size=2> Company</TD><TD><Font size=2>" & Trim(drEach("Company")) & "</font></TD>"
                    ' The IPO number and its date text go into one cell, joined with a spaced
                    ' hyphen.
                    aTag = aTag & "<TD><Font size=2> IPO No/Date</font></TD><TD><Font size=2>" & Trim(drEach("Ipono")) & " - " & Trim(drEach("IpoDt")) & "</font></TD></TR>"
                    aTag = aTag & "<TD><Font size=2> Buyer</font></TD><TD><Font size=2>" & Trim(drEach("Buyer")) & "</font></TD>"
                    aTag = aTag & "<TD><Font size=2> Season</font></TD><TD><Font size=2>" & Trim(drEach("Season")) & "</font></TD></TR>"
                    aTag = aTag & "<TD><Font size=2> Order No.</font></TD><TD><Font size=2>" & Trim(drEach("Orderno")) & "</font></TD>"
                    aTag = aTag & "<TD><Font size=2> Order Date</font></TD><TD><Font size=2>" & Trim(drEach("OrderDt")) & "</font></TD></TR>"
                    aTag = aTag & "<TD><Font size=2> Style/Art</font></TD><TD><Font size=2>" & Trim(strStyle) & "</font></TD>"
                    ' Qty is the alias for OM.TotalQty in the query, so this shows the order
                    ' header total and not a detail quantity.
                    aTag = aTag & "<TD><Font size=2> Quantity</font></TD><TD><Font size=2>" & Trim(drEach("Qty")) & "</font></TD></TR>"
                    aTag = aTag & "<TD><Font size=2> Garment Desc.</font></TD><TD><Font size=2>" & Trim(drEach("Garment")) & "</font></TD>"
                    aTag = aTag & "<TD><Font size=2> Ship Date</font></TD><TD><Font size=2>" & Trim(drEach("Shipdt")) & "</font></TD></TR>"
                    aTag = aTag & "</Table>"
                    drEach = Nothing
                End If
                'Fabric
            End If
            ' This runs whatever the value of lngIpono, so the fabric and trims tables are fetched
            ' even when the header block was skipped.
            strData = oclsService.PurPlanFabRptRetrive(lngIpono, "Edit").OuterXml
            ' A fresh document for the fabric XML. The same object is loaded again later with the
            ' trims XML.
            xmlData = New System.Xml.XmlDocument

            xmlData.LoadXml(strData)
            ' The fabric rows are read from the first table that modCommon.cnvtToDs returns for
            ' this XML.
            dsTemp = modCommon.cnvtToDs(xmlData)
            If dsTemp.Tables.Count > 0 Then
                dr = dsTemp.Tables(0).Rows(0)
                aTag = aTag & "<BR>"
                aTag = aTag & "<center><font face ='Courier New' size=2><b>Fabric Planning</b></font></center>"
                ' The fabric and trims tables are both 950 wide, wider than the 700-wide header
                ' table, to fit the extra columns.
                aTag = aTag & "<table border=1 CellSpacing  = 0 width =950 bordercolordark=white bordercolorlight=gray>"
                aTag = aTag & "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' The first header row groups columns: 7 unlabelled columns, then 3 under Po Plan.
                ' Together they match the 10 base columns of each data row.
                aTag = aTag & "<TD Width=80 align = Center Colspan = 7><Font   face=verdana Color=black size=0.1cm></TD>"
                aTag = aTag & "<TD Width=80 align = Center Colspan = 3><Font   face=verdana Color=black size=0.1cm align = center><B><Center>Po Plan</Center></B></TD>"
                ' Here the tag is trimmed before comparing, so " PPS" with spaces still adds the
                ' Actual group header.
                If Trim(ReportTag) = "PPS" Then
                    aTag = aTag & "<TD Width=80 align = Center Colspan = 3><Font   face=verdana Color=black size=0.1cm ><B><Center>Actual</Center></B></TD>"
                End If

                aTag = aTag & "</TR>"

                ' The second header row gives one title per base data cell, in the same
                ' left-to-right order as the cells written in the loop.
                aTag = aTag & "<TR bordercolordark=White  bordercolorlight=Gray>"
                aTag = aTag & " <TD Align = Center Width = 150><Font size = 2 >Design / Color </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 150 ><Font size = 2 >CntCns  </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 150><Font size = 2 >Width  </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 150><Font size = 2 >Reference </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 150><Font size = 2 >Estimate Qty </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >Request Received Dt  </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >Request Delivery Dt     </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >Po Date  </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >First Pcs Date  </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >Bulk Date  </Font></TD>"
                ' This comparison does not trim the tag, unlike the group header and the data
                ' cells. A tag with surrounding spaces therefore adds the data cells but not these
                ' titles.
                If ReportTag = "PPS" Then
                    aTag = aTag & " <TD Align = Center Width = 75><B><Font size = 2 >Actual Po Date  </Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><B><Font size = 2 >Actual First Pcs Date  </Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><B><Font size = 2 >Actual Bulk Date  </Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><B><Font size = 2 >Supplier Required Po Date</Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><B><Font size = 2 >Po Qty  </Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><B><Font size = 2 >Received  </Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><B><Font size = 2 >Bal Received  </Font></TD>"


                End If
                aTag = aTag & "</TR>"
                dr = Nothing
                ' One HTML row is written for each fabric row. lngLoopCnt is reused by the trims
                ' loop later.
                For lngLoopCnt = 0 To dsTemp.Tables(0).Rows.Count - 1
                    drEach = dsTemp.Tables(0).Rows(lngLoopCnt)
                    aTag = aTag & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    ' Text columns are cut to 20 characters to keep the fixed-width layout.
                    aTag = aTag & "<TD><Font size = 2 >" & Left(Trim(drEach("Color")), 20) & " &nbsp;</Font></TD>"
                    aTag = aTag & "<TD><Font size = 2 >" & Left(Trim(drEach("Counts")), 20) & " &nbsp;</Font></TD>"
                    aTag = aTag & "<TD><Font size = 2 >" & Left(Trim(drEach("Width")), 20) & " &nbsp;</Font></TD>"
                    aTag = aTag & "<TD><Font size = 2 >" & Left(Trim(drEach("Reference")), 20) & " &nbsp;</Font></TD>"
                    ' Val gives 0 for non-numeric text. "#0.00" always shows two decimals, e.g.
                    ' 12.5 becomes "12.50" and 0 becomes "0.00".
                    aTag = aTag & "<TD Align  =  Right><Font size = 2 >" & Format(Val(drEach("Estimate")), "#0.00") & " &nbsp;</Font></TD>"

                    ' "01/01/1900" is treated as "no date" and shown as an empty cell. The
                    ' trailing &nbsp; keeps every cell non-empty, so its border is still drawn.
                    aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >" & IIf(Trim(drEach("PoDeptRcdDt")) = "01/01/1900", "", Trim(drEach("PoDeptRcdDt"))) & " &nbsp;</Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >" & IIf(Trim(drEach("SpecReqDt")) = "01/01/1900", "", Trim(drEach("SpecReqDt"))) & " &nbsp;</Font></TD>"

                    ' The three plan dates fill the Po Plan group in order: PlanPoDt under Po
                    ' Date, PlanFstRecDt under First Pcs Date, and PlanSndRecDt under Bulk Date.
                    aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("PlanPoDt")) = "01/01/1900", "", Trim(drEach("PlanPoDt"))) & " &nbsp;</Font></TD>"
                    aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("PlanFstRecDt")) = "01/01/1900", "", Trim(drEach("PlanFstRecDt"))) & " &nbsp;</Font></TD>"
                    aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("PlanSndRecDt")) = "01/01/1900", "", Trim(drEach("PlanSndRecDt"))) & " &nbsp;</Font></TD>"
                    If Trim(ReportTag) = "PPS" Then
                        ' In the fabric table, each actual date is checked against its own value,
                        ' not against the planned date.
                        aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("ActPoDt")) = "01/01/1900", "", Trim(drEach("ActPoDt"))) & " &nbsp;</Font></TD>"
                        aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("ActFstRecDt")) = "01/01/1900", "", Trim(drEach("ActFstRecDt"))) & " &nbsp;</Font></TD>"
                        aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("ActSndRecDt")) = "01/01/1900", "", Trim(drEach("ActSndRecDt"))) & " &nbsp;</Font></TD>"
                        ' ActReqDelDt goes under the Supplier Required Po Date title, the fourth
                        ' PPS column.
                        aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("ActReqDelDt")) = "01/01/1900", "", Trim(drEach("ActReqDelDt"))) & " &nbsp;</Font></TD>"
                        ' Ordered, Received and BalReceived fill the Po Qty, Received and Bal
                        ' Received columns. They use the same Val and "#0.00" formatting as
                        ' Estimate, so a blank value shows as "0.00".
                        aTag = aTag & "<TD Align  =  Right><Font size = 2 >" & Format(Val(drEach("Ordered")), "#0.00") & " &nbsp;</Font></TD>"
                        aTag = aTag & "<TD Align  =  Right><Font size = 2 >" & Format(Val(drEach("Received")), "#0.00") & " &nbsp;</Font></TD>"
                        aTag = aTag & "<TD Align  =  Right><Font size = 2 >" & Format(Val(drEach("BalReceived")), "#0.00") & " &nbsp;</Font></TD>"

                    End If

                    aTag = aTag & "</TR>"
                    drEach = Nothing
                Next
                ' The fabric table is closed only when it was opened. With no fabric table,
                ' nothing at all is added for this section.
                aTag = aTag & "</Table>"
            End If
            strData = Nothing
            dsTemp = New DataSet
            ' The trims call uses the same IPO number and "Edit" argument as the fabric call, and
            ' it runs whether or not a fabric table was built.
            strData = oclsService.PurPlanTrimRptRetrive(lngIpono, "Edit").OuterXml
            ' xmlData is reused here. LoadXml replaces the fabric XML, so the trims data must be
            ' loaded after the fabric table is fully built.
            xmlData.LoadXml(strData)
            ' The trims rows come from the first table of this conversion. The fabric DataSet is
            ' no longer referenced after this line.
            dsTemp = modCommon.cnvtToDs(xmlData)
            If dsTemp.Tables.Count > 0 Then
                drMst = dsTemp.Tables(0).Rows(0)
                aTag = aTag & "<BR>"
                aTag = aTag & "<center><font face ='Courier New' size=2><b>Trims Planning</b></font></center>"
                ' The trims table uses the same border and width settings as the fabric table, so
                ' the two line up on the page.
                aTag = aTag & "<table border=1 CellSpacing  = 0 width =950 bordercolordark=white bordercolorlight=gray>"
                aTag = aTag & "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' As in the fabric table, a seven-column blank group sits above the first seven
                ' titles, and Po Plan spans the three plan date columns.
                aTag = aTag & "<TD Width=80 align = Center Colspan = 7><Font   face=verdana Color=black size=0.1cm></TD>"

                aTag = aTag & "<align = Center><TD Width=80 align = Center Colspan = 3><Font   face=verdana Color=black size=0.1cm align = center><B><Center>Po Plan</Center></B></TD></Center>"
                If Trim(ReportTag) = "PPS" Then
                    aTag = aTag & "<TD Width=80 align = Center Colspan = 3><Font   face=verdana Color=black size=0.1cm align = center><B><Center>Actual</Center></B></TD>"

                End If

                aTag = aTag & "</TR>"

                aTag = aTag & "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' The trims titles follow the same order as the fabric titles, but the first five
                ' columns take different widths, 155 and 100 instead of 150.
                aTag = aTag & " <TD Align = Center Width = 155><Font size = 2 >ItemType / Desc </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 155><Font size = 2 >ItStyle  </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 100><Font size = 2 >ItColor  </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 100><Font size = 2 >ItSize </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 100><Font size = 2 >Estimated </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >Request Received Dt  </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >Request Delivery Dt     </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >Po Date  </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >First Pcs Date  </Font></TD>"
                aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >Bulk Date  </Font></TD>"
                If Trim(ReportTag) = "PPS" Then
                    aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >Actual Po Date  </Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >Actual First Pcs Date  </Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >Actual Bulk Date  </Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><B><Font size = 2 >Supplier Required Po Date</Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><B><Font size = 2 >Po Qty  </Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><B><Font size = 2 >Received  </Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><B><Font size = 2 >Bal Received  </Font></TD>"


                End If
                aTag = aTag & "</TR>"
                drMst = Nothing
                ' One HTML row is written for each trims row. The cells mirror the fabric layout,
                ' with item fields in place of color, counts, width and reference.
                For lngLoopCnt = 0 To dsTemp.Tables(0).Rows.Count - 1
                    drEach = dsTemp.Tables(0).Rows(lngLoopCnt)
                    aTag = aTag & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    ' Trims text columns allow 25 characters, compared with 20 for fabric.
                    aTag = aTag & "<TD><Font size = 2 >" & Left(Trim(drEach("ItemType")), 25) & " &nbsp;</Font></TD>"
                    aTag = aTag & "<TD><Font size = 2 >" & Left(Trim(drEach("ItStyle")), 25) & " &nbsp;</Font></TD>"
                    aTag = aTag & "<TD><Font size = 2 >" & Left(Trim(drEach("ItColor")), 25) & " &nbsp;</Font></TD>"
                    aTag = aTag & "<TD><Font size = 2 >" & Left(Trim(drEach("ItSize")), 25) & " &nbsp;</Font></TD>"
                    ' Val gives 0 for a non-numeric estimate, and "#0.00" keeps two decimals, so 3
                    ' becomes "3.00".
                    aTag = aTag & "<TD Align = Right><Font size = 2 >" & Format(Val(drEach("Estimate")), "#0.00") & " &nbsp;</Font></TD>"

                    ' Dates of "01/01/1900" are blanked the same way as in the fabric table.
                    aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >" & IIf(Trim(drEach("PoDeptRcdDt")) = "01/01/1900", "", Trim(drEach("PoDeptRcdDt"))) & " &nbsp;</Font></TD>"
                    aTag = aTag & " <TD Align = Center Width = 75><Font size = 2 >" & IIf(Trim(drEach("SpecReqDt")) = "01/01/1900", "", Trim(drEach("SpecReqDt"))) & " &nbsp;</Font></TD>"

                    aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("PlanPoDt")) = "01/01/1900", "", Trim(drEach("PlanPoDt"))) & " &nbsp;</Font></TD>"
                    aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("PlanFstRecDt")) = "01/01/1900", "", Trim(drEach("PlanFstRecDt"))) & " &nbsp;</Font></TD>"
                    aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("PlanSndRecDt")) = "01/01/1900", "", Trim(drEach("PlanSndRecDt"))) & " &nbsp;</Font></TD>"
                    If Trim(ReportTag) = "PPS" Then
                        ' In the trims table, each actual date is checked against its own value,
                        ' not against the planned date.
                        aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("ActPoDt")) = "01/01/1900", "", Trim(drEach("ActPoDt"))) & " &nbsp;</Font></TD>"
                        aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("ActFstRecDt")) = "01/01/1900", "", Trim(drEach("ActFstRecDt"))) & " &nbsp;</Font></TD>"
                        aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("ActSndRecDt")) = "01/01/1900", "", Trim(drEach("ActSndRecDt"))) & " &nbsp;</Font></TD>"
                        aTag = aTag & "<TD><Font size = 2 >" & IIf(Trim(drEach("ActReqDelDt")) = "01/01/1900", "", Trim(drEach("ActReqDelDt"))) & " &nbsp;</Font></TD>"
                        ' The three quantity cells use the same Val and two-decimal formatting as
                        ' the fabric quantities.
                        aTag = aTag & "<TD Align = Right><Font size = 2 >" & Format(Val(drEach("Ordered")), "#0.00") & " &nbsp;</Font></TD>"
                        aTag = aTag & "<TD Align =  Right><Font size = 2 >" & Format(Val(drEach("Received")), "#0.00") & " &nbsp;</Font></TD>"
                        aTag = aTag & "<TD Align  = Right><Font size = 2 >" & Format(Val(drEach("BalReceived")), "#0.00") & " &nbsp;</Font></TD>"

                    End If

                    aTag = aTag & "</TR>"
                    drEach = Nothing
                Next
                aTag = aTag & "</TABLE>"
            End If
            ' These closing tags are added on every run, whether or not the header, fabric or
            ' trims sections produced any markup.
            aTag = aTag & "</Body></Center></Html>"

            ' Dir returns an empty string when the file is missing, so Kill runs only for an
            ' existing file. Every run reuses this single file name, so each report overwrites the
            ' one before it.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")
            ' FileMode.Create makes a new empty file. The earlier Kill already removed any old
            ' copy.
            Fs = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            ' StreamWriter writes UTF-8 by default.
            SW = New System.IO.StreamWriter(Fs)
            ' The whole page is written in one call from the built string.
            SW.Write(aTag)
            ' The writer must be closed before Navigate2 so the whole report is flushed to disk
            ' before the browser reads it.
            SW.Close()
            ' Closing SW also closes Fs, and closing an already closed FileStream has no effect.
            Fs.Close()
            ' Each call creates a fresh form, so nothing is shared between report windows.
            objFrm = New frmReports
            ' A new, non-modal window is opened on every call, so earlier report windows stay
            ' open.
            objFrm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            ' Show returns at once, so the sub ends while the report window stays open.
            objFrm.Show()
        Catch és
            ' Any exception is shown in a message box and the sub ends without rethrowing. A
            ' failure before the file is written leaves the previous Report.html in place.
            MsgBox(és.ToString, MsgBoxStyle.OkOnly, "Gr Stock Reports")
        End Try
    End Sub
End Module
