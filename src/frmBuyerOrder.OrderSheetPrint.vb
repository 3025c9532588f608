' Builds a printable HTML order sheet for the order number typed in txtIPONo and opens it in a
' frmReports window. Print asks the WovenService web service for the order-sheet XML and for the
' sample picture. It turns the XML into a multi-table DataSet and writes the picture to a fixed
' temp file that the page links to by path. The page is assembled from strings: a header from
' table 0, then a breakdown grid in which tables 1 to 4 supply size columns, shipment rows, colour
' lines and per-size quantities, then cost (table 5) and process (table 6) sections. The result
' goes to Report.html under the common application data path, which is replaced on each run and
' deleted if building fails.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Excel = Microsoft.Office.Interop.Excel
Imports System.IO
Imports System.Drawing.Printing

Imports System.Xml
Imports System.Xml.Xsl
Imports System.Xml.XPath
Imports System.EventArgs
Imports System.Web.Mail
Imports CrystalDecisions.ReportSource
Imports Target.WovenServ

Partial Public Class frmBuyerOrder
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Takes no arguments: its input comes from txtIPONo and the service. Its output is the two
    ''' files it writes and the report window it opens. Errors while fetching data or writing the
    ''' page are shown in a message box, and the method then ends.
    ''' </summary>
    Private Sub Print()
        Dim FS As System.IO.FileStream
        Dim strData1 As String
        Dim strData2 As String, strData3 As String, strData4 As String
        Dim strData5 As String

        Dim arrSpec() As Integer
        Dim arrBoxNo() As Integer
        Dim arrBoxStart() As Integer
        Dim ArrBoxQty() As Integer
        Dim arrIssueRows() As DataRow
        Dim arrRcptRows() As DataRow
        Dim strForLotNo As String
        Dim blnIssuePrinted As Boolean
        Dim decTotalIssued As Double
        Dim i As Integer
        Dim j As Integer
        ' TotalIssueQty holds per-size totals for the whole order and TotalBoxIssueQty those for
        ' the current shipment row. Both are sized further down, once the number of sizes is
        ' known.
        Dim TotalIssueQty() As Double
        Dim TotalBoxIssueQty() As Double
        ' Qty totals across colour lines: the Grant value runs over the whole order, the GrantBox
        ' value over one shipment row.
        Dim GrantTotalIssueQty As Double
        Dim GrantBoxTotalIssueQty As Double
        Dim k As Integer
        Dim l As Integer
        Dim GrantIssueTot() As Integer
        Dim GrantBoxIssueTot() As Integer


        ' Two separate proxies are used, one for the order-sheet XML and one for the picture.
        Dim objWS2 As New Target.WovenServ.WovenService()
        Dim objWS As New Target.WovenServ.WovenService()
        Dim objDs As New DataSet
        Dim objImageDs As New DataSet
        Dim objgblSearch As New clsGblSearch
        Dim blnTR As clsGblSearch.SampleType




        Dim strSQL As String
        Dim strXML As String

        Dim objXmldoc As New XmlDocument

        Me.Cursor = Cursors.Default

        Dim obStrBreakDown As New System.Text.StringBuilder

        j = 0
        GrantBoxTotalIssueQty = 0
        GrantTotalIssueQty = 0

        ' The wait cursor stays on while data is fetched and the page is built; the success path
        ' and both catch blocks put the default cursor back.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Val turns the typed order number into a number before either call, so text with no
            ' leading digits is sent as 0 rather than failing here. If either service call fails,
            ' the catch below ends the method.
            strXML = objWS.OrderSheetPrinting(Val(txtIPONo.Text)).OuterXml()
            objImageDs = objWS2.ImagePrint(Val(txtIPONo.Text))
            objXmldoc = New XmlDocument
            objXmldoc.LoadXml(strXML)
            ' Parsing the XML inside this Try means a malformed reply is reported before any file
            ' is touched.
            objDs = cnvtToDs(objXmldoc)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        Dim strTempFileName As String

        Dim StrBREAKdown As String
        strTempFileName = CreateFileName("SampleRet")
        ' The DataSet used from here on is rebuilt from the same XML through modCommon.GetDataSet,
        ' with a temporary name from CreateFileName. Its tables are then read by position, 0 to 6,
        ' so the reply has to keep that order.
        objDs = modCommon.GetDataSet(strXML, strTempFileName)

        ' The picture reaches the page through one fixed file name in the temp folder, so each
        ' branch below either rewrites that file or deletes it; otherwise a file left from an
        ' earlier order would appear on this sheet.
        If objImageDs.Tables.Count > 0 Then
            Try
                If Not IsDBNull(objImageDs.Tables(0).Rows(0).Item("SamplePict")) Then
                    ' A blob of 10 bytes or fewer is treated as no picture and clears the file,
                    ' the same as a null value.
                    If Val(objImageDs.Tables(0).Rows(0).Item("SamplePict").length) > 10 Then
                        Dim blob As Byte()
                        blob = objImageDs.Tables(0).Rows(0).Item("SamplePict")
                        'BUFFER THE BYTES INTO THE MEMORY STREAM
                        Dim mstream As New MemoryStream(blob)
                        ' Image.FromStream decodes the bytes; if they are not a readable image it
                        ' throws, and the catch below deletes any existing picture file.
                        TempImg = Image.FromStream(mstream)
                        Dim filePath As String

                        filePath = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")
                        TempImg.Save(filePath)
                    Else
                        If File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) Then
                            File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                        End If
                    End If
                Else
                    If File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) Then
                        File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                    End If
                End If
            Catch ex As Exception
                ' A failure while reading or saving the picture only drops the picture; the order
                ' sheet is still built.
                If File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) Then
                    File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                End If
            End Try
        End If


        ' ReDim uses the size-row count as the upper bound, which gives count + 1 zeroed slots.
        ' With 3 sizes, for example, the indexes run from 0 to 3. The grid code adds to these
        ' slots by the position of each per-size quantity row.
        ReDim GrantIssueTot(Val(objDs.Tables(1).Rows.Count))
        ReDim TotalIssueQty(Val(objDs.Tables(1).Rows.Count))
        ReDim TotalBoxIssueQty(Val(objDs.Tables(1).Rows.Count))
        ReDim GrantBoxIssueTot(Val(objDs.Tables(1).Rows.Count))

        Try
            ' The report has a fixed path, so the previous file is removed before a new one is
            ' created.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then Kill(Application.CommonAppDataPath & "\Report.html")

            FS = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Dim SW As System.IO.StreamWriter
            SW = New StreamWriter(FS)
            Dim FInfo As FileInfo
            FInfo = New FileInfo(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
            ' The picture tag is written only when the temp file exists after the steps above. It
            ' is placed absolutely, 470px across and 62px down, so it sits beside the header
            ' table, and its src is the local file path.
            If FInfo.Exists Then
                strData1 = strData1 & "<IMG style=""Z-INDEX: 106; LEFT: 470px; POSITION: absolute; TOP: 62px"" height=170   isMap src = """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg") & """ width=180>"
            End If
            ' A spacer table with one empty cell follows the picture; strData1 as a whole is
            ' appended after the header table below.
            strData1 = strData1 & "<table width = 600 >"
            strData1 = strData1 & "<tr>"
            strData1 = strData1 & "<td> </td></tr>"
            strData1 = strData1 & "</table>"
            ''''''''''''Report Header Starts Here'''''''''''''''
            strData2 = ""
            strData2 = strData2 & " <Html><Body>"
            strData2 = strData2 & "<H4 Align=Center > <Font Face=Verdana> Order Sheet</Font></H4>"
            ' The header block reads only the first row of table 0. If there are no tables, this
            ' block is skipped, but the breakdown test below still reads table 3 and lands in the
            ' outer catch.
            If objDs.Tables.Count <> 0 Then
                Dim objRow As DataRow
                objRow = objDs.Tables(0).Rows(0)

                strData3 = strData3 & "<TABLE border=1 cellspacing = 0 height =5 width=650 bordercolordark=white bordercolorlight=gray>"

                strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD width=200> <Font Face=Verdana size=1 color=Black> DocNo / Date </FONT> </TD> "
                ' Numbers go through Val, so non-numeric text prints as 0. The date goes through
                ' CDate and is shown in the current culture's date format.
                strData3 = strData3 & " <TD ColSpan=3 width=200><B> <Font Face=Verdana size=0.5> " & Val(objRow("IpoNo")) & " - " & CDate(objRow("IpoDt")) & "&nbsp; </FONT> </B></TD> "
                strData3 = strData3 & "<TD colspan = 3 width=200 align=Center><B>  <Font Face=Verdana size=0.5 Color=Black> Attachments :  </FONT> </B></TD>"
                strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Buyer Order No </FONT> </B></TD> "
                strData3 = strData3 & " <TD Colspan=3><B> <Font Face=Verdana size=0.5> " & Val(objRow("BuyerOrdNo")) & "&nbsp; </FONT> </TD>"
                strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Buyer </FONT> </TD> "
                ' Text fields are trimmed and then HTML-encoded, so characters such as & or <
                ' appear literally instead of being read as markup.
                strData3 = strData3 & " <TD ColSpan=3><B> <Font Face=Verdana size=0.5> " & System.Net.WebUtility.HtmlEncode(Trim(objRow("Buyer"))) & "&nbsp;</FONT></B> </TD> "
                strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Enq No </FONT> </TD> "
                strData3 = strData3 & " <TD ColSpan=3><B> <Font Face=Verdana size=0.5> " & Val(objRow("F_EnqNo")) & "&nbsp; </FONT></B> </TD>"
                strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Style No </FONT> </TD> "
                strData3 = strData3 & " <TD ColSpan=3><B> <Font Face=Verdana size=0.5> " & System.Net.WebUtility.HtmlEncode(Trim(objRow("StyleNo"))) & "&nbsp; </FONT></B> </TD>"
                strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Style Desc </FONT> </TD> "
                strData3 = strData3 & " <TD ColSpan=3> <Font Face=Verdana size=0.5> " & System.Net.WebUtility.HtmlEncode(Trim(objRow("Garment"))) & "&nbsp; </FONT> </TD>"

                strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Qty </FONT> </TD> "
                ' Quantity and unit share one cell; for example, 1200 and PCS print as "1200
                ' PCS".
                strData3 = strData3 & " <TD ColSpan=3><B> <Font Face=Verdana size=0.5> " & Val(objRow("TotalQty")) & "  " & System.Net.WebUtility.HtmlEncode(Trim(objRow("Unit"))) & "&nbsp; </FONT> </B></TD>"


                strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Fabric </FONT> </TD> "
                strData3 = strData3 & " <TD ColSpan=3> <Font Face=Verdana size=0.5> " & System.Net.WebUtility.HtmlEncode(Trim(objRow("Fabric"))) & "&nbsp; </FONT> </TD>"

                strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Packing </FONT> </TD> "
                strData3 = strData3 & " <TD ColSpan=3> <Font Face=Verdana size=0.5> " & System.Net.WebUtility.HtmlEncode(Trim(objRow("Packing"))) & "&nbsp; </FONT> </TD>"
                strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Season </FONT> </TD> "
                strData3 = strData3 & " <TD colSpan=3> <Font Face=Verdana size=0.5> " & System.Net.WebUtility.HtmlEncode(Trim(objRow("Season"))) & "&nbsp; </FONT> </TD> "
                ' This last row has four cells, ship system and ship mode side by side, which
                ' matches the label cell plus ColSpan=3 used by the rows above.
                strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Shipment System </FONT> </TD> "
                strData3 = strData3 & " <TD> <Font Face=Verdana size=0.5> " & System.Net.WebUtility.HtmlEncode(Trim(objRow("ShipSystem"))) & "&nbsp; </FONT> </TD> "
                strData3 = strData3 & "<TD width=100> <Font Face=Verdana size=0.5 Color=Black>Shipment Mode </FONT> </TD>"
                strData3 = strData3 & " <TD> <Font Face=Verdana size=0.5> " & System.Net.WebUtility.HtmlEncode(Trim(objRow("Shipmode"))) & "&nbsp;</FONT> </TD>"
                strData3 = strData3 & " </Table>"

                ' The picture and spacer markup are appended here, after the header table has been
                ' closed.
                strData3 = strData3 & strData1
                objRow = Nothing
            End If

            ' The first value of the first colour-line row decides the whole breakdown. When it is
            ' 0, the grid, cost and process sections are all left out, because all three sit in
            ' the Else branch.
            If Val(objDs.Tables(3).Rows(0).Item(0)) = 0 Then
                strData3 = strData3 & "<H6 Align=Left > <Font Face=Verdana> Breakdown: Not Available</Font></H6>"
            Else
                strData3 = strData3 & "<H6 Align=Left > <Font Face=Verdana> Breakdown:</Font></H6>"

                ' Errors inside the grid are swallowed, so the page still opens with whatever rows
                ' were appended before the error.
                Try
                    ''''''''''''''''''''''''''''Line Item Part Starts Here '''''''''''''''''''''''''
                    strData3 = strData3 & "<Table border = 1 width = 650 cellspacing = 0 bordercolordark = white bordercolorlight = gray>"
                    strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> "
                    strData3 = strData3 & "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>SlNo.</FONT></B> </TD> "
                    strData3 = strData3 & "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Shipment Date</FONT></B> </TD> "
                    strData3 = strData3 & "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Destination</FONT></B> </TD> "
                    strData3 = strData3 & "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Assort No</FONT></B> </TD> "
                    strData3 = strData3 & "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Special Instruction</FONT></B> </TD> "
                    strData3 = strData3 & "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Colour</FONT></B> </TD> "
                    ' The first eight header cells match the eight fixed cells written for each
                    ' colour line. Later, the Total label spans the first seven, so its sum falls
                    ' under Qty.
                    strData3 = strData3 & "<TD Align=Center width=1000><B> <Font Face=Verdana size=1 color=Black>Stylish</FONT></B> </TD> "
                    strData3 = strData3 & "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Qty</FONT></B> </TD> "

                    ' One header cell is written per row of table 1, in table order. Quantities
                    ' for each colour are later placed by position, so the kth quantity row falls
                    ' under the kth size here.
                    For k = 0 To objDs.Tables(1).Rows.Count - 1
                        strData3 = strData3 & "<TD Align=Center nowrap><B> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Convert.ToString(objDs.Tables(1).Rows(k).Item("Sizes"))) & "</FONT></B> </TD> "
                    Next
                    strData3 = strData3 & "</TR>"

                    For i = 0 To objDs.Tables(2).Rows.Count - 1
                        ' Colour lines for this shipment row are matched on OrderId compared as
                        ' quoted text. A shipment row with no match produces no lines and no Total
                        ' row.
                        arrIssueRows = objDs.Tables(3).Select(" OrderId = '" & objDs.Tables(2).Rows(i).Item("OrderId") & "'")

                        If Val(arrIssueRows.Length) > 0 Then

                            ' j restarts for each shipment row, so the serial numbers count colour
                            ' lines within one shipment: 1, 2, 3, then 1 again.
                            j = 0
                            ' Each shipment row gets count + 1 fresh zeroed per-size subtotals,
                            ' which undoes the shrink to a single slot at the end of the previous
                            ' group.
                            ReDim TotalBoxIssueQty(objDs.Tables(1).Rows.Count)

                            For l = 0 To arrIssueRows.Length - 1

                                j = j + 1
                                ' Only the first colour line of a shipment shows ship date,
                                ' destination, assort number and ModelNo (under Special
                                ' Instruction). Later lines keep the serial number but leave those
                                ' four cells as &nbsp;.
                                If l = 0 Then
                                    strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> "
                                    strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>" & j & "</FONT> </TD> "
                                    strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(objDs.Tables(2).Rows(i).Item("Shipdt"))) & "</FONT> </TD> "
                                    strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(objDs.Tables(2).Rows(i).Item("Destination"))) & "</FONT> </TD> "
                                    strData3 = strData3 & "<TD Align=left> <Font Face=Verdana size=1 color=Black>" & Val(objDs.Tables(2).Rows(i).Item("AssortNo")) & "</FONT> </TD> "
                                    strData3 = strData3 & "<TD Align=left> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(objDs.Tables(2).Rows(i).Item("ModelNo"))) & "</FONT> </TD> "
                                Else
                                    strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> "
                                    strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>" & j & "</FONT> </TD> "
                                    strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                    strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                    strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                    strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                End If
                                ' These three cells complete the eight fixed columns for both
                                ' kinds of line.
                                strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(arrIssueRows(l).Item("Color"))) & "</FONT> </TD> "
                                strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(arrIssueRows(l).Item("StylishDesc"))) & "</FONT> </TD> "
                                strData3 = strData3 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(arrIssueRows(l).Item("Qty")) & "</FONT> </TD> "
                                ' The totals are Double, as Val returns, so a quantity of 2.5
                                ' is added in full, matching what is printed on the line.
                                GrantBoxTotalIssueQty = GrantBoxTotalIssueQty + Val(arrIssueRows(l).Item("Qty"))
                                GrantTotalIssueQty = GrantTotalIssueQty + Val(arrIssueRows(l).Item("Qty"))


                                ' Per-size quantities for this colour come from table 4, matched
                                ' on both OrderId and Colorid.
                                arrRcptRows = objDs.Tables(4).Select(" OrderId = '" & objDs.Tables(2).Rows(i).Item("OrderId") & "' and Colorid = '" & arrIssueRows(l).Item("Colorid") & "'")

                                ' The closing </TR> for a colour line is written only when
                                ' per-size rows were found.
                                If Val(arrRcptRows.Length) > 0 Then
                                    ' k walks the matched rows in the order Select returns them
                                    ' and adds each quantity to the same-index slot of both the
                                    ' shipment array and the order array. For example, with sizes
                                    ' S, M, L, one colour with 10, 20, 30 and another with 5, 5, 5
                                    ' give subtotals of 15, 25, 35.
                                    For k = 0 To arrRcptRows.Length - 1
                                        strData3 = strData3 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(arrRcptRows(k).Item("Qty"))) & "</FONT> </TD> "
                                        ' These add as Double, the same as the quantity
                                        ' totals.
                                        TotalBoxIssueQty(k) = TotalBoxIssueQty(k) + Val(arrRcptRows(k).Item("Qty"))
                                        TotalIssueQty(k) = TotalIssueQty(k) + Val(arrRcptRows(k).Item("Qty"))
                                    Next
                                    strData3 = strData3 & "</TR>"
                                End If


                            Next
                            ' The subtotal row for one shipment: its Qty cell is the sum of its
                            ' colour-line quantities (lines of 100 and 50 print 150), followed by
                            ' one cell per size from TotalBoxIssueQty.
                            strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> "
                            strData3 = strData3 & "<td align =center colspan= 7><Font size=1 face = verdana><b>Total</font></td>"
                            strData3 = strData3 & "<td align=right><b><Font size=1 face = verdana>" & GrantBoxTotalIssueQty.ToString & "</b></font></td>"
                            For k = 0 To objDs.Tables(1).Rows.Count - 1
                                strData3 = strData3 & "<td align=right><b><Font size=1 face = verdana>" & TotalBoxIssueQty(k).ToString & "</b></font></td>"
                            Next
                            ' Clearing the subtotals here, together with resetting
                            ' GrantBoxTotalIssueQty, keeps one shipment's counts out of the next
                            ' group's Total row.
                            ReDim TotalBoxIssueQty(0)

                            GrantBoxTotalIssueQty = 0
                        End If
                    Next
                    ' The final row uses the running values that are never reset, so it sums every
                    ' shipment: subtotals of 150 and 30 give 180.
                    strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> "
                    strData3 = strData3 & "<td align =center colspan= 7><Font size=1 face = verdana><b>Grant Total</font></td>"
                    strData3 = strData3 & "<td align=right><b><Font size=1 face = verdana>" & GrantTotalIssueQty.ToString & "</b></font></td>"
                    For k = 0 To objDs.Tables(1).Rows.Count - 1
                        strData3 = strData3 & "<td align=right><b><Font size=1 face = verdana>" & TotalIssueQty(k).ToString & "</b></font></td>"
                    Next
                    strData3 = strData3 & "</Table>"
                Catch ex As Exception

                End Try


                Try
                    ' Cost details print only when the first value of table 5 is non-empty. An
                    ' empty table makes Rows(0) throw, and the empty catch drops the section, so
                    ' orders without costs still get a page.
                    If Len(objDs.Tables(5).Rows(0).Item(0)) > 0 Then
                        strData3 = strData3 & "<H6 Align=Left > <Font Face=Verdana> Cost Details :</Font></H6>"
                        strData3 = strData3 & "<Table border = 1 width = 650 cellspacing = 0 bordercolordark = white bordercolorlight = gray>"

                        strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> "
                        strData3 = strData3 & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>SlNo</B> </FONT> </TD> "
                        strData3 = strData3 & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Stylish</B></FONT> </TD> "
                        ' Qty spans two columns because each data row writes the quantity and its
                        ' unit as separate cells.
                        strData3 = strData3 & "<TD ColSpan=2 Align=Center> <Font Face=Verdana size=1 color=Black><B>Qty</B></FONT> </TD> "
                        strData3 = strData3 & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Factory Price</B></FONT> </TD> "
                        strData3 = strData3 & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Buyer Price</B></FONT> </TD> "

                        strData3 = strData3 & "</TR>"
                        For i = 0 To objDs.Tables(5).Rows.Count - 1
                            strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> "
                            ' Serial numbers here are the row position plus one and do not depend
                            ' on j from the grid.
                            strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>" & i + 1 & "</FONT> </TD> "
                            strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(objDs.Tables(5).Rows(i).Item("stylishDesc"))) & "</FONT> </TD> "
                            strData3 = strData3 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(objDs.Tables(5).Rows(i).Item("Qty")) & "</FONT> </TD> "
                            strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(objDs.Tables(5).Rows(i).Item("Unit"))) & "</FONT> </TD> "
                            ' Factory price always shows four decimals through Format, so 12.5
                            ' becomes 12.5000. Buyer price is printed as Val returns it, with no
                            ' fixed number of decimals.
                            strData3 = strData3 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(objDs.Tables(5).Rows(i).Item("Rate")), "#0.0000") & "</FONT> </TD> "
                            strData3 = strData3 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(objDs.Tables(5).Rows(i).Item("BuyerPrice")) & "</FONT> </TD> "


                        Next
                        strData3 = strData3 & "</TR>"
                        strData3 = strData3 & "</Table>"
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' The process section uses the same gate as costs, applied to table 6: a
                    ' non-empty first value prints the list, and an empty table drops the section
                    ' without a message.
                    If Len(objDs.Tables(6).Rows(0).Item(0)) > 0 Then
                        strData3 = strData3 & "<H6 Align=Left > <Font Face=Verdana> Process:</Font></H6>"
                        strData3 = strData3 & "<Table border = 1 width = 650 cellspacing = 0 bordercolordark = white bordercolorlight = gray>"

                        strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> "
                        strData3 = strData3 & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>SlNo</B> </FONT> </TD> "
                        strData3 = strData3 & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Process</B></FONT> </TD> "
                        strData3 = strData3 & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Stylish</B></FONT> </TD> "
                        strData3 = strData3 & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>From Torsatra</B></FONT> </TD> "
                        strData3 = strData3 & "</TR>"
                        For i = 0 To objDs.Tables(6).Rows.Count - 1
                            strData3 = strData3 & "<TR bordercolordark=White  bordercolorlight=Gray> "
                            strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>" & i + 1 & "</FONT> </TD> "
                            strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(objDs.Tables(6).Rows(i).Item("ProdName"))) & "</FONT> </TD> "
                            strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(objDs.Tables(6).Rows(i).Item("StylishDesc"))) & "</FONT> </TD> "
                            strData3 = strData3 & "<TD> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(objDs.Tables(6).Rows(i).Item("FromTorsatra"))) & "</FONT> </TD> "

                        Next
                        strData3 = strData3 & "</TR>"
                        strData3 = strData3 & "</Table>"
                    End If
                Catch ex As Exception

                End Try


            End If
            ''''''''''''''''''''   Break Ends''''''''''''''''''''''''''
            ''''''''''''''''''''   HTML Body Ends here ''''''''''''''

            strData4 = strData4 & "</Body></Html>"

            ' The parts are written in page order: opening tags and title, then the body (header,
            ' picture, sections), then strData5 and the closing tags. strData1 is not written
            ' separately because it is already inside strData3.
            SW.Write(strData2)
            SW.Write(strData3)
            SW.Write(strData5)
            SW.Write(strData4)

            ' The writer and the stream are closed before the viewer opens the file, so the
            ' buffered text is on disk first.
            SW.Close()
            FS.Close()
            Dim objfrmReports As New frmReports

            ' A new frmReports window is created on each call and loads the page by its file path
            ' through WebControl, so the picture's local path in the img tag resolves on this
            ' machine.
            objfrmReports.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            objfrmReports.Show()
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            ' The open stream is released first so that the partly written Report.html can then be
            ' deleted.
            If FS IsNot Nothing Then FS.Close()
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then Kill(Application.CommonAppDataPath & "\Report.html")
        End Try
    End Sub


End Class
