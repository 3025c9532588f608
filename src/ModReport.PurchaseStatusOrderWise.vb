' Builds an HTML purchase-status report for one order and shows it in a frmReports window.
' Win_PurchaseStatuts_OrderWise passes the order id to the RptpurchaseStatusIpono procedure
' through the WovenService, turns the returned XML into a DataSet, and names each data table from
' the table just before it. It then appends a section for each named table it finds (Header,
' Fabric, Trims and three job-work tables) to one growing string. The job-work sections come from
' functions such as PrintHtMlFabricJobWork, which return HTML fragments. The finished page is
' written to Report.html under the common application data path, and the form displays that file,
' so the write has to finish before navigation.
Option Strict Off
Option Explicit On

Imports System.Web.HttpUtility
Imports System.IO
Imports System.Xml
Imports XlBorderWeight = Microsoft.Office.Interop.Excel.XlBorderWeight
Imports XlBordersIndex = Microsoft.Office.Interop.Excel.XlBordersIndex
Imports XlLineStyle = Microsoft.Office.Interop.Excel.XlLineStyle
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.Compatibility
Partial Module ModReport
    ''' <summary>
    ''' Takes an order id and returns nothing. Every outcome other than the report window is a
    ''' message box: the service's Error table, an empty result, or an exception caught around the
    ''' rendering and file steps.
    ''' </summary>
    Public Sub Win_PurchaseStatuts_OrderWise(ByVal lngOrderId As Long)
        Dim WinService As New WovenServ.WovenService
        Dim Ds As New DataSet
        Dim objClassService As New WovenServ.WovenService
        Dim StrHtml As String
        Dim xmlstr As String
        Dim xmldoc As New XmlDocument
        '-----------------------------------------------------------
        Dim prmOrderId As New WovenServ.SqlParameter
        Dim prmarrClassParam() As WovenServ.SqlParameter
        Dim dRow As DataRow
        Dim i As Integer, j As Integer
        Dim str As String
        Dim fs As System.IO.FileStream
        Dim sw As StreamWriter
        Dim frm As frmReports
        Dim strError As String
        '----------------------------------------------------------------------
        Dim strOrderNo As String
        Dim dblTotalFabAmt As Double
        Dim dblTotalTrimAmt As Double
        Dim dblTotalGarmentAmt As Double
        Dim i1 As Long
        Dim lngCount As Long
        Dim lRow As DataRow
        Dim lngOrderIndex As Long

        prmOrderId.DbType = WovenServ.DbType.Int64
        prmOrderId.ParameterName = "@Orderid"
        ' Val turns the Long into a Double before it is stored as the value of the single @Orderid
        ' parameter, whose name has to match the procedure's parameter.
        prmOrderId.Value = Val(lngOrderId)

        prmarrClassParam = New WovenServ.SqlParameter() {prmOrderId}

        ' The OuterXml text of the service result is parsed again into xmldoc so that cnvtToDs can
        ' build the DataSet from it. These steps come before the Try, so an exception here is not
        ' handled by the Catch below.
        xmlstr = objClassService.FillDatasetFromProcedure("RptpurchaseStatusIpono", prmarrClassParam).OuterXml
        xmldoc.LoadXml(xmlstr)
        Ds = cnvtToDs(xmldoc)
        ' An Error table takes priority over everything else: the Message of its first row is
        ' shown and the report stops before the empty-result check.
        If Ds.Tables.Contains("Error") Then
            MsgBox(Ds.Tables("Error").Rows(0).Item("Message"))
            Exit Sub
        End If
        If Ds.Tables.Count = 0 Then
            MsgBox("Records not found")
            Exit Sub
        End If
        ' Result tables come in pairs. The table at each even index holds, in its first cell, the
        ' name of the table after it: with six tables, table 0 names table 1, table 2 names table
        ' 3 and table 4 names table 5. Tables(i + 1) is read for each even i, so the pairing
        ' expects an even table count. The section checks below find data only by these assigned
        ' names.
        For i = 0 To Ds.Tables.Count - 1 Step 2
            Ds.Tables(i + 1).TableName = Ds.Tables(i).Rows(0).Item(0)
        Next

        ' From here on, any exception, such as a missing column or Rows(0) on an empty table, is
        ' shown as full exception text in a message box.
        Try
            Dim strStyleFull As String
            If Ds.Tables.Contains("Header") Then
                ' Style is followed by " / " and the ArtNo only when the trimmed ArtNo is
                ' non-empty: Style "S1" with ArtNo "A9" gives "S1 / A9", and a blank ArtNo gives
                ' just "S1". The appended ArtNo is the untrimmed value, and IIf evaluates both
                ' branches before choosing.
                strStyleFull = Trim(Ds.Tables("Header").Rows(0).Item("Style")) & _
                                                                 IIf(Len(Trim(Ds.Tables("Header").Rows(0).Item("ArtNo"))) > 0, " / " & Ds.Tables("Header").Rows(0).Item("ArtNo"), "")
                ' Only the first Header row is read. The opening Html and Body tags and the page
                ' title are written only inside this branch, when a Header table exists.
                With Ds.Tables("Header").Rows(0)
                    StrHtml = StrHtml & "<Html><Body>"
                    ' Each database value goes through HtmlEncode, so characters such as < or & in
                    ' the data display as text instead of being read as markup.
                    StrHtml = StrHtml & "<center><Font face ='Courier New' size=3><b>Purchase Status For " & HtmlEncode(strStyleFull) & "</b></font></center><BR>"
                    StrHtml = StrHtml & "<Table width=700 Border = 1 cellspacing=0 bordercolordark=white bordercolorlight=gray>"
                    StrHtml = StrHtml & "<TR bordercolordark=white bordercolorlight=gray> <TD><Font size=2> Company</TD><TD><Font size=2>" & HtmlEncode(Trim(.Item("Company"))) & "</font></TD>"
                    StrHtml = StrHtml & "<TD><Font size=2> IPO No/Date</font></TD><TD><Font size=2>" & HtmlEncode(Trim(.Item("Ipono"))) & " - " & HtmlEncode(Trim(.Item("IpoDt"))) & "</font></TD></TR>"
                    StrHtml = StrHtml & "<TR bordercolordark=white bordercolorlight=gray><TD><Font size=2> Buyer</font></TD><TD><Font size=2>" & HtmlEncode(Trim(.Item("Buyer"))) & "</font></TD>"
                    StrHtml = StrHtml & "<TD><Font size=2> Season</font></TD><TD><Font size=2>" & HtmlEncode(Trim(.Item("Season"))) & "</font></TD></TR>"
                    StrHtml = StrHtml & "<TR bordercolordark=white bordercolorlight=gray><TD><Font size=2> Order No.</font></TD><TD><Font size=2>" & HtmlEncode(Trim(.Item("Orderno"))) & "</font></TD>"
                    StrHtml = StrHtml & "<TD><Font size=2> Order Date</font></TD><TD><Font size=2>" & HtmlEncode(Trim(.Item("OrderDt"))) & "</font></TD></TR>"
                    StrHtml = StrHtml & "<TR bordercolordark=white bordercolorlight=gray><TD><Font size=2> Style/Art</font></TD><TD><Font size=2>" & HtmlEncode(Trim(strStyleFull)) & "</font></TD>"
                    StrHtml = StrHtml & "<TD><Font size=2> Quantity</font></TD><TD><Font size=2>" & HtmlEncode(Trim(.Item("Qty"))) & "</font></TD></TR>"
                    StrHtml = StrHtml & "<TR bordercolordark=white bordercolorlight=gray><TD><Font size=2> Garment Desc.</font></TD><TD><Font size=2>" & HtmlEncode(Trim(.Item("Garment"))) & "</font></TD>"
                    StrHtml = StrHtml & "<TD><Font size=2> Ship Date</font></TD><TD><Font size=2>" & HtmlEncode(Trim(.Item("Shipdt"))) & "</font></TD></TR>"
                    StrHtml = StrHtml & "</Table>"
                End With
            End If
            '---------------------------------------Fabric---------------
            If Ds.Tables.Contains("Fabric") Then
                StrHtml = StrHtml & "<BR>"
                StrHtml = StrHtml & "<center><font face ='Courier New' size=4><b>Fabric Status</b></font></center>"
                StrHtml = StrHtml & "<BR><table Border = 1 cellspacing=0 width = 1300 bordercolordark=white bordercolorlight=gray>"
                StrHtml = StrHtml & "<TR bordercolordark=white bordercolorlight=gray>"
                StrHtml = StrHtml & "<Td><Font size=2> PoNo </Td>"
                StrHtml = StrHtml & "<Td ><Font Size=2>Po Dt</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Del Dt</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Supplier</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>It Code</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Fabric Type</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Content</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Reference</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Color/Design</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Fab Width</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>CntCns</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Ordered</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Received</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Bal To Rec</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Qc Pass</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Rate</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Amount</Td>"
                StrHtml = StrHtml & "</TR>"
                ' The running total restarts for each section. The fabric table has 17 columns,
                ' and the total row later spans the first 16 so that the sum sits under Amount.
                dblTotalFabAmt = 0
                strOrderNo = ""
                ' strOrderNo is seeded with the first row's PoNo. An empty Fabric table makes
                ' Rows(0) throw, and the Catch reports it.
                strOrderNo = Ds.Tables("Fabric").Rows(0).Item("PoNo")
                With Ds.Tables("Fabric")
                    For i1 = 0 To .Rows.Count - 1
                        StrHtml = StrHtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                        dRow = .Rows(i1)
                        ' Rows of one purchase order share a block: when a row's PoNo equals the
                        ' last printed PoNo, its four PO columns are left blank. And does not
                        ' short-circuit, so the comparison also runs for row 0, but i1 > 0 still
                        ' forces the first row to print in full. Only adjacent rows merge: PoNos
                        ' A, A, B, A print as full, blank, full, full.
                        If i1 > 0 And strOrderNo = dRow.Item("PoNO") Then
                            StrHtml = StrHtml & "<Td><Font size=2>  &nbsp;</Td>"
                            StrHtml = StrHtml & "<Td ><Font Size=2> &nbsp;</Td>"
                            StrHtml = StrHtml & "<Td><Font size=2> &nbsp;</Td>"
                            StrHtml = StrHtml & "<Td><Font size=2> &nbsp;</Td>"
                        Else
                            StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(Trim(dRow.Item("PoNo"))) & " &nbsp;</Td>"
                            StrHtml = StrHtml & "<Td ><Font Size=2>" & HtmlEncode(Trim(dRow.Item("PoDate"))) & " &nbsp;</Td>"
                            StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(Trim(dRow.Item("DelDate"))) & " &nbsp;</Td>"
                            StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(Trim(dRow.Item("Supplier"))) & " &nbsp;</Td>"
                            ' strOrderNo only needs updating when a new PO starts, because blanked
                            ' rows already match it.
                            strOrderNo = dRow.Item("PoNO")
                        End If
                        StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(Trim(dRow.Item("ItemCode"))) & "&nbsp;</Td>"
                        StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(Trim(dRow.Item("ItemType"))) & "&nbsp;</Td>"
                        StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(Trim(dRow.Item("Content"))) & " &nbsp;</Td>"
                        StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(Trim(dRow.Item("Reference"))) & " &nbsp;</Td>"
                        StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(Trim(dRow.Item("Color_Pattern"))) & " &nbsp;</Td>"
                        StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(Trim(dRow.Item("Width"))) & " &nbsp;</Td>"
                        StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(Trim(dRow.Item("Counts"))) & " &nbsp;</Td>"
                        ' Each quantity goes through Val and then Format with "#0.00", so 12.5
                        ' shows as 12.50, and text that Val cannot read as a number shows as 0.00.
                        StrHtml = StrHtml & "<Td align = Right><Font size=2>" & Format(Val(dRow.Item("Ord")), "#0.00") & "</Td>"
                        StrHtml = StrHtml & "<Td align = Right><Font size=2>" & Format(Val(dRow.Item("Recd")), "#0.00") & "</Td>"
                        StrHtml = StrHtml & "<Td align = Right><Font size=2>" & Format(Val(dRow.Item("Bal")), "#0.00") & "</Td>"
                        StrHtml = StrHtml & "<Td align = Right><Font size=2>" & Format(Val(dRow.Item("Qc")), "#0.00") & "</Td>"
                        StrHtml = StrHtml & "<Td align = Right><Font size=2>" & Format(Val(dRow.Item("PRate")), "#0.00") & "</Td>"
                        StrHtml = StrHtml & "<Td align = Right><Font size=2>" & Format(Val(dRow.Item("Amount")), "#0.00") & "</Td>"
                        ' The total adds the unrounded Val of each Amount and is formatted only at
                        ' the end. For example, amounts of 10.004 and 5.004 display as 10.00 and
                        ' 5.00, while the total shows 15.01.
                        dblTotalFabAmt = dblTotalFabAmt + Val(dRow.Item("Amount"))
                        dRow = Nothing
                        StrHtml = StrHtml & "</TR>"
                    Next
                    ' ColSpan 16 covers the sixteen columns before Amount, which leaves the total
                    ' in the seventeenth.
                    StrHtml = StrHtml & "<TR bordercolordark=White  bordercolorlight=Gray ><Td  ColSpan = 16 align = Right><Font size=2><B>Total </B>&nbsp;</Td>"
                    StrHtml = StrHtml & "<Td align = Right><Font size=2><B>" & Format(Val(dblTotalFabAmt), "#0.00") & "</B></Td></TR>"
                    StrHtml = StrHtml & "</Table>"
                End With
            End If
            '-------------------------------------------------Trims-------------------------------
            If Ds.Tables.Contains("Trims") Then
                StrHtml = StrHtml & "<BR>"
                StrHtml = StrHtml & "<center><font face ='Courier New' size=4><b>Trim Status</b></font></center>"
                StrHtml = StrHtml & "<BR><table Border = 1 cellspacing=0 width = 1300 bordercolordark=white bordercolorlight=gray>"
                StrHtml = StrHtml & "<TR bordercolordark=white bordercolorlight=gray>"
                StrHtml = StrHtml & "<Td><Font size=2>PoNo</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Po Dt</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Del Dt</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Supplier</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Item Code</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Item Desc</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Content</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>It/Gr Color</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>It/Gr Size</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Style</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Po_Raised</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Received</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Bal To Rec</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Qc Pass</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Rate</Td>"
                StrHtml = StrHtml & "<Td><Font size=2>Amount</Td>"
                StrHtml = StrHtml & "</TR>"
                ' The Trims table has 16 columns, so its total row spans 15. strOrderNo is seeded
                ' again from the first Trims row, which throws into the Catch if the table is
                ' empty.
                dblTotalTrimAmt = 0
                strOrderNo = Ds.Tables("Trims").Rows(0).Item("PoNo")
                With Ds.Tables("Trims")
                    For i1 = 0 To .Rows.Count - 1
                        StrHtml = StrHtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                        lRow = .Rows(i1)
                        ' Uses the same adjacent-row grouping by PoNo as the fabric section, so
                        ' rows with the same PoNo are merged only when they are next to each
                        ' other.
                        If i1 > 0 And strOrderNo = lRow.Item("PoNO") Then
                            StrHtml = StrHtml & "<Td><Font size=2>  &nbsp;</Td>"
                            StrHtml = StrHtml & "<Td ><Font Size=2> &nbsp;</Td>"
                            StrHtml = StrHtml & "<Td><Font size=2> &nbsp;</Td>"
                            StrHtml = StrHtml & "<Td><Font size=2> &nbsp;</Td>"
                        Else
                            StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(Trim(lRow.Item("PoNo"))) & " &nbsp;</Td>"
                            StrHtml = StrHtml & "<Td ><Font Size=2>" & HtmlEncode(Trim(lRow.Item("PoDate"))) & " &nbsp;</Td>"
                            StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(Trim(lRow.Item("DelDate"))) & " &nbsp;</Td>"
                            StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(Trim(lRow.Item("Supplier"))) & " &nbsp;</Td>"

                            strOrderNo = lRow.Item("PoNO")
                        End If
                        ' Unlike the fabric rows, these descriptive cells are encoded without
                        ' Trim, so surrounding spaces pass through into the HTML.
                        StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(lRow.Item("ItemCode")) & " &nbsp;</Td>"
                        StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(lRow.Item("Item")) & " &nbsp;</Td>"
                        StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(lRow.Item("Content")) & " &nbsp;</Td>"
                        StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(lRow.Item("Color")) & " &nbsp;</Td>"
                        StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(lRow.Item("Sizes")) & " &nbsp;</Td>"
                        StrHtml = StrHtml & "<Td><Font size=2>" & HtmlEncode(lRow.Item("ItStyle")) & " &nbsp;</Td>"
                        StrHtml = StrHtml & "<Td align = right><Font size=2>" & Format(Val(lRow.Item("Ord")), "#0.00") & "</Td>"
                        StrHtml = StrHtml & "<Td align = right><Font size=2>" & Format(Val(lRow.Item("Recd")), "#0.00") & "</Td>"
                        StrHtml = StrHtml & "<Td align = right><Font size=2>" & Format(Val(lRow.Item("Bal")), "#0.00") & "</Td>"
                        StrHtml = StrHtml & "<Td align = right><Font size=2>" & Format(Val(lRow.Item("Qc")), "#0.00") & "</Td>"
                        StrHtml = StrHtml & "<Td align = right><Font size=2>" & Format(Val(lRow.Item("PRate")), "#0.00") & "</Td>"
                        StrHtml = StrHtml & "<Td align = right><Font size=2>" & Format(Val(lRow.Item("Amount")), "#0.00") & "</Td>"
                        ' As in the fabric section, the sum adds unrounded amounts, so the
                        ' displayed total can differ from the sum of the displayed cells.
                        dblTotalTrimAmt = dblTotalTrimAmt + Val(lRow.Item("Amount"))
                        lRow = Nothing
                        StrHtml = StrHtml & "</TR>"
                    Next
                    StrHtml = StrHtml & "<TR bordercolordark=White  bordercolorlight=Gray > <Td  ColSpan = 15 align = Right><Font size=2><B>Total</B> &nbsp;</Td>"
                    StrHtml = StrHtml & "<Td align = Right><Font size=2><B>" & Format(Val(dblTotalTrimAmt), "#0.00") & "</B></Td></TR>"
                    StrHtml = StrHtml & "</Table>"
                End With
            End If
            ''----------------------------------------------Fabric Job Work---------------
            If Ds.Tables.Contains("FabricJobWork") Then
                ' Each job-work section is built by a separate function and appended as returned,
                ' and only when its named table exists.
                StrHtml = StrHtml & PrintHtMlFabricJobWork(Ds.Tables("FabricJobWork"))
            End If
            '-------------------------------------------------Trim Job Work----------------
            If Ds.Tables.Contains("TrimJobWork") Then
                StrHtml = StrHtml & PrintHtmlTrimJobWork(Ds.Tables("TrimJobWork"))
            End If


            '-------------------------------------------------Garment--------------------
            If Ds.Tables.Contains("GarmentJobWork") Then
                StrHtml = StrHtml & PrintHtmlGarmentJobWork(Ds.Tables("GarmentJobWork"))
            End If
            ' These closing tags are written whichever sections were present.
            StrHtml = StrHtml & "</TABLE>"

            StrHtml = StrHtml & "</Body></Center></Html>"
            ' Dir returns an empty string when the file is absent, so Len is zero and nothing is
            ' deleted. With Option Strict Off, a nonzero length counts as True.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If

            ' Every run of this report writes to the same fixed path, so the previous Report.html
            ' is always replaced.
            fs = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            sw = New StreamWriter(fs)
            sw.Write(StrHtml)
            ' Closing the writer flushes the buffered text into the file before the form loads it.
            ' The stream is then closed as well.
            sw.Close()
            fs.Close()

            frm = New frmReports
            ' The form receives the file path rather than the HTML string, so it shows whatever
            ' was written to disk above.
            frm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frm.Show()
        Catch ex As Exception
            ' ex.ToString includes the exception type, message and stack trace, and the caption
            ' names the report.
            MsgBox(ex.ToString, , "Purchase Status for IpoNo")
        End Try
    End Sub

    ''' <summary>
    ''' Renders the FabricJobWork table as an HTML section: a header row, one row per job line
    ''' grouped by JobNo, and an Amount total. The fragment is returned for the caller to append. It
    ''' expects at least one row: Rows(0) below throws on an empty table, and with no handler here
    ''' the exception reaches the caller's Catch.
    ''' </summary>
    Public Function PrintHtMlFabricJobWork(ByVal DtF As DataTable) As String
        Dim i As Integer
        Dim drowF As DataRow
        Dim strPo As String
        Dim intPo As Integer
        Dim dblTotalFabAmt As Double
        Dim retStr As String
        ' retStr starts as Nothing, which the & operator treats as an empty string.
        retStr = retStr & "<BR>"
        retStr = retStr & "<center><font face ='Courier New' size=4><b>Fabric Job Work</b></font></center>"
        retStr = retStr & "<BR><table Border = 1 cellspacing=0 width = 1300 bordercolordark=white bordercolorlight=gray>"
        retStr = retStr & "<Td><Font size=2> JobNo </Td>"
        retStr = retStr & "<Td ><Font Size=2>JobDate</Td>"
        retStr = retStr & "<Td><Font size=2>Job Del Dt</Td>"
        retStr = retStr & "<Td><Font size=2>Supplier</Td>"
        retStr = retStr & "<Td><Font size=2>Process</Td>"
        retStr = retStr & "<Td><Font size=2>Color Type</Td>"
        retStr = retStr & "<Td><Font size=2>Item Desc</Td>"
        retStr = retStr & "<Td><Font size=2>Unit</Td>"
        retStr = retStr & "<Td><Font size=2>Job Qty</Td>"
        retStr = retStr & "<Td><Font size=2>Dc Out Qty</Td>"
        retStr = retStr & "<Td><Font size=2>Dc In Qty</Td>"
        retStr = retStr & "<Td><Font size=2>Bal Rec</Td>"
        retStr = retStr & "<Td><Font size=2>Rate</Td>"
        retStr = retStr & "<Td><Font size=2>Amount</Td>"
        ' Fourteen header columns are written, and the total row's ColSpan 13 places the sum under
        ' Amount.
        dblTotalFabAmt = 0
        strPo = ""
        ' strPo takes the first JobNo, but the grouping test below compares against intPo. intPo
        ' stays 0 until the Else branch sets it from the first row.
        strPo = DtF.Rows(0).Item("JobNo")
        With DtF
            For i = 0 To .Rows.Count - 1
                retStr = retStr & "<TR bordercolordark=White  bordercolorlight=Gray>"
                drowF = .Rows(i)
                ' i > 0 makes the first row print in full; after that, a row whose JobNo equals
                ' intPo gets blank job columns. Because intPo is an Integer and Option Strict is
                ' Off, JobNo is converted to a number for the comparison and the assignment, and a
                ' JobNo that cannot convert throws. For example, JobNos 5, 5, 7 print as full,
                ' blank, full.
                If i > 0 And intPo = drowF.Item("JobNo") Then
                    retStr = retStr & "<Td><Font size=2>  &nbsp;</Td>"
                    retStr = retStr & "<Td ><Font Size=2> &nbsp;</Td>"
                    retStr = retStr & "<Td><Font size=2> &nbsp;</Td>"
                    retStr = retStr & "<Td><Font size=2> &nbsp;</Td>"
                Else
                    retStr = retStr & "<Td><Font size=2>" & HtmlEncode(Trim(drowF.Item("JobNo"))) & " &nbsp;</Td>"
                    retStr = retStr & "<Td ><Font Size=2>" & HtmlEncode(Trim(drowF.Item("JobDt"))) & " &nbsp;</Td>"
                    retStr = retStr & "<Td><Font size=2>" & HtmlEncode(Trim(drowF.Item("JobDelDt"))) & " &nbsp;</Td>"
                    retStr = retStr & "<Td><Font size=2>" & HtmlEncode(Trim(drowF.Item("Supplier"))) & " &nbsp;</Td>"
                    intPo = drowF.Item("JobNo")
                End If
                retStr = retStr & "<Td><Font size=2>" & HtmlEncode(Trim(drowF.Item("Process"))) & "&nbsp;</Td>"
                retStr = retStr & "<Td><Font size=2>" & HtmlEncode(Trim(drowF.Item("Color"))) & "&nbsp;</Td>"
                retStr = retStr & "<Td><Font size=2>" & HtmlEncode(Trim(drowF.Item("ItemDesc"))) & " &nbsp;</Td>"
                retStr = retStr & "<Td><Font size=2>" & HtmlEncode(Trim(drowF.Item("Unit"))) & " &nbsp;</Td>"
                ' As in the main report, quantities are read with Val and shown with two decimals,
                ' so unreadable text shows as 0.00.
                retStr = retStr & "<Td align = Right><Font size=2>" & Format(Val(drowF.Item("JobQty")), "#0.00") & "</Td>"
                retStr = retStr & "<Td align = Right><Font size=2>" & Format(Val(drowF.Item("DcOutQty")), "#0.00") & "</Td>"
                retStr = retStr & "<Td align = Right><Font size=2>" & Format(Val(drowF.Item("DcInQty")), "#0.00") & "</Td>"
                retStr = retStr & "<Td align = Right><Font size=2>" & Format(Val(drowF.Item("BalRec")), "#0.00") & "</Td>"
                retStr = retStr & "<Td align = Right><Font size=2>" & Format(Val(drowF.Item("Rate")), "#0.00") & "</Td>"
                retStr = retStr & "<Td align = Right><Font size=2>" & Format(Val(drowF.Item("Amount")), "#0.00") & "</Td>"
                ' The total sums the unrounded Val amounts and is formatted once in the total row.
                dblTotalFabAmt = dblTotalFabAmt + Val(drowF.Item("Amount"))
                drowF = Nothing
                retStr = retStr & "</TR>"
            Next
            retStr = retStr & "<TR bordercolordark=White  bordercolorlight=Gray ><Td  ColSpan = 13 align = Right><Font size=2><B>Total </B>&nbsp;</Td>"
            retStr = retStr & "<Td align = Right><Font size=2><B>" & Format(Val(dblTotalFabAmt), "#0.00") & "</B></Td></TR>"
            retStr = retStr & "</Table>"
        End With
        ' The fragment ends with its own closing table tag, so the caller only appends it.
        Return retStr
    End Function
 End Module
