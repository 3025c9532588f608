' Builds a "Fabric Bill of Material" HTML report for the IPO number in txtIpoNo and opens it in a
' frmReports window. Print gets XML from WovenService.FabricReqPrinting and turns it into a
' DataSet through GetDataSet. It reads that DataSet's tables by position: table 0 for the summary,
' tables 1 to 4 for the optional size breakdown, and table 5 for the fabric lines. The HTML is
' gathered in strings and written to Report.html under the common application data folder,
' replacing any earlier copy. The ChkBreakdown and chkPageBrk check boxes decide whether the
' breakdown and a page break are included.
Imports System.IO
Imports System.Xml
Imports Target.WovenServ
Imports System.Text
Imports System.Data.SqlClient
Partial Public Class frmIPOReq

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces the report in four stages: fetch the data, build the HTML strings, write them to
    ''' one fixed file, then open that file in a viewer form. Any failure while the file is being
    ''' built is reported in a message box and the partial file is deleted.
    ''' </summary>
    Private Sub Print()
        Dim flStrm As FileStream
        Dim vstrBody As String
        Dim vstrDetail As String
        Dim vstrFooter As String
        Dim vstrHeader As String

        Dim tblArtCol() As Integer
        Dim tblOrdCol() As Integer
        Dim tblGrdCol() As Integer
        Dim tblTotCol() As Integer

        Dim dr() As DataRow
        Dim drt() As DataRow
        Dim estr As String
        Dim eStyle As Boolean
        Dim Divider As Double
        Dim vstrIPONo As String
        Dim StartRow As Integer
        Dim cnt As Integer
        Dim DsoTmp As DataSet
        Dim ds As New DataSet
        Dim DsRep As New DataSet
        Dim DsReport As New DataSet
        Dim vobjGblSearch As New clsGblSearch
        Dim intCellwidth As Integer
        Dim strCellWidth As String
        Dim sngWidth As Single
        Dim styp As clsGblSearch.SampleType
        Dim a As String
        Dim cols As Integer
        With Me
            Dim xmldoc As New XmlDocument
            Dim fbom As String
            Dim svc As New WovenService
            Dim fso As New WovenService
            ' The wait cursor is shown during the service call. It is cleared on the failure path
            ' and in both branches of the table check below, so it is back to normal before the
            ' HTML is built.
            Me.Cursor = Cursors.WaitCursor
            Dim xmlDM As XmlDocument
            ' The service call, the XML parse and cnvtToDs share one handler. A failure in any of
            ' them shows its message and leaves Print before any file is touched.
            Try
                ' Val reads only the leading number of the text, so "12ab" is sent as 12 and text
                ' with no leading digits is sent as 0.
                fbom = svc.FabricReqPrinting(Val(txtIpoNo.Text)).OuterXml
                xmlDM = New XmlDocument
                xmlDM.LoadXml(fbom)
                DsReport = cnvtToDs(xmlDM)
            Catch ex As Exception
                Me.Cursor = System.Windows.Forms.Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try

            vstrIPONo = CreateFileName("SampleRet")
            ' The DataSet used by the rest of the method comes from GetDataSet. It receives the
            ' raw XML string and the name returned by CreateFileName.
            DsReport = GetDataSet(fbom, vstrIPONo)

            ' Only an empty dataset is caught here. Table 1 is read just below, inside the Try
            ' whose handler reports any failure.
            If DsReport.Tables.Count = 0 Then
                Me.Cursor = Cursors.Default
                MsgBox("Record not Found", MsgBoxStyle.Information, Me.Text) : Exit Sub
            Else
                Me.Cursor = Cursors.Default

                Dim str As New StringBuilder
                Dim cntArtTot As Integer
                Dim TotQty() As Integer
                Dim Sno As Integer
                Dim BalQty As Integer
                Dim balDrQty As Integer
                Dim totBalQty As Integer
                Dim GrdTotCol As Integer
                ' GrdTotRow starts at zero. It keeps a running sum of colour quantities over every
                ' order, and is never reset per order.
                Dim GrdTotRow As Integer
                Try
                    ' Each array has one slot more than there are size rows. With 4 sizes, indexes 0
                    ' to 4 are valid. A colour with more size rows than that throws, and the breakdown
                    ' ends in its catch.
                    ReDim tblTotCol(Val(DsReport.Tables(1).Rows.Count))
                    ReDim tblArtCol(Val(DsReport.Tables(1).Rows.Count))
                    ' tblGrdCol is sized once here and never cleared. It therefore collects
                    ' per-size totals across all orders for the Grand Total row.
                    ReDim tblGrdCol(Val(DsReport.Tables(1).Rows.Count))
                    ReDim tblOrdCol(Val(DsReport.Tables(1).Rows.Count))

                    ' Dir returns the file name when Report.html exists, and its nonzero length
                    ' counts as True. The old copy is then removed before a new one is created at
                    ' the same path.
                    If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then Kill(Application.CommonAppDataPath & "\Report.html")

                    flStrm = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
                    Dim sw As New StreamWriter(flStrm)
                    vstrHeader = ""

                    If DsReport.Tables.Count <> 0 Then
                        ' The header holds only the opening Html and Body tags and the centred
                        ' title. The footer added at a1 closes them.
                        vstrHeader = vstrHeader + " <Html><Body>"
                        vstrHeader = vstrHeader + "<H5 Align=Center > <Font Face=Verdana> Fabric Bill of Material</Font></H5>"

                        Dim row As DataRow
                        ' Only the first row of table 0 is used. If that table has no rows, this
                        ' throws, and the outer handler deletes the file.
                        row = DsReport.Tables(0).Rows(0)

                        ' The summary is a four-column table of label and value pairs for company,
                        ' IPO, buyer, season, style, dates, fabric, garment and quantity.
                        vstrBody = vstrBody + "<TABLE border=1 cellspacing = 0 height =5 width=650 bordercolordark=white bordercolorlight=gray>"
                        vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Company </FONT> </TD> "
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5> " & Trim(row("Company")) & "&nbsp; </FONT> </TD> "
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5 Color=Black> IpoNo  </FONT> </TD>"
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5><B> " & Val(row("IpoNo")) & "&nbsp; </B></FONT> </TD> "

                        vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Buyer</FONT> </B></TD> "
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5><B> " & Trim(row("Buyer")) & "&nbsp; </B></FONT> </TD> "
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5 Color=Black> Season  </FONT> </TD>"
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5> " & Trim(row("Season")) & "&nbsp; </FONT> </TD> "

                        vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Style </FONT> </TD> "
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5><B> " & Trim(row("StyleNo")) & "&nbsp; </B></FONT> </TD> "
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5 Color=Black>Delivery date  </FONT> </TD>"
                        ' CDate turns the field into a Date. The concatenation then prints it in
                        ' the current culture's date format.
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5> " & CDate(row("DelDt")) & "&nbsp; </FONT> </TD> "

                        vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Fabric </FONT> </TD> "
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5> " & Trim(row("Fabric")) & "&nbsp; </FONT> </TD> "
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5 Color=Black> Garment  </FONT> </B></TD>"
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5> " & Trim(row("Garment")) & "&nbsp; </FONT> </TD> "

                        vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>ReqDt</FONT> </TD> "
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5> " & CDate(row("ReqDt")) & "&nbsp; </FONT> </TD> "
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5 Color=Black> Quantity  </FONT> </TD>"
                        ' Val drops any text after the leading number, and the unit follows after
                        ' one space. A TotalQty of "1200" with unit text "X" shows as "1200 X".
                        vstrBody = vstrBody + "<TD><Font Face=Verdana size=0.5> " & Val(row("TotalQty")) & " " & Trim(row("Unit")) & "&nbsp; </FONT> </TD> "
                        vstrBody = vstrBody + " </Table>"

                        vstrBody = vstrBody + ""
                        row = Nothing

                    End If
                    If ChkBreakdown.Checked = True Then
                        ' The breakdown reads four tables: sizes in table 1, orders in table 2,
                        ' colour lines in table 3 and per-size quantities in table 4. Only table 3
                        ' and its Color column are checked here. A missing table 4 throws later,
                        ' inside the breakdown's own handler.
                        If DsReport.Tables.Count > 3 AndAlso DsReport.Tables(3).Columns.Contains("Color") = False Then
                            vstrBody = vstrBody + "<H6 Align=Left > <Font Face=Verdana> Breakdown: Not Available</Font></H6>"
                            ' This jump lands at a2, just past the breakdown, so the page break,
                            ' the fabric lines and the signature rows still follow this heading.
                            GoTo a2
                        ElseIf DsReport.Tables.Count <= 3 Then
                            vstrBody = vstrBody + "<H6 Align=Left > <Font Face=Verdana> Breakdown: Not Available</Font></H6>"
                            GoTo a2
                        End If
                        vstrBody = vstrBody + "<H6 Align=Left > <Font Face=Verdana> Breakdown:</Font></H6>"

                        ' Any error in the breakdown is shown to the user. The table built up to
                        ' that point is closed and stays in vstrBody, and the report carries on
                        ' with the fabric section.
                        Try
                            vstrBody = vstrBody + "<Table border = 1 width = 650 cellspacing = 0 bordercolordark = white bordercolorlight = gray>"
                            vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> "
                            vstrBody = vstrBody + "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>SlNo.</FONT></B> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Order No</FONT></B> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>ArtNo/ModelNo</FONT></B> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Destination</FONT></B> </TD> "
                            vstrBody = vstrBody + "<TD Width=350 Align=Center><B> <Font Face=Verdana size=1 color=Black>Colour</FONT></B> </TD> "
                            vstrBody = vstrBody + "<TD Width=200 Align=Center width=1000><B> <Font Face=Verdana size=1 color=Black>Stylish</FONT></B> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Qty</FONT></B> </TD> "


                            ' One header column is added for each row of table 1, taking its text
                            ' from the Sizes field. The size cells in the data rows must come out
                            ' in the same order to line up with these headers.
                            For cnt = 0 To DsReport.Tables(1).Rows.Count - 1
                                vstrBody = vstrBody + "<TD Align=Center nowrap><B> <Font Face=Verdana size=1 color=Black>" & DsReport.Tables(1).Rows(cnt)("Sizes") & "</FONT></B> </TD> "
                            Next
                            vstrBody = vstrBody + "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Shipment Date</FONT></B> </TD> "
                            vstrBody = vstrBody + "</TR>"

                            ' Each row of table 2 is one order. Orders with no matching colour
                            ' rows in table 3 produce no rows and no Total line.
                            For cntArtTot = 0 To DsReport.Tables(2).Rows.Count - 1
                                ' The OrderId value is wrapped in single quotes, so the filter
                                ' compares it as text.
                                drt = DsReport.Tables(3).Select(" OrderId = '" & DsReport.Tables(2).Rows(cntArtTot)("OrderId") & "'")

                                If Val(drt.Length) > 0 Then
                                    ' Sno restarts at 1 for every order, so serial numbers count
                                    ' colour lines within one order, not across the report.
                                    Sno = 0
                                    ' Per-order size totals start fresh here. The array again gets
                                    ' one slot more than the number of sizes.
                                    ReDim tblTotCol(DsReport.Tables(1).Rows.Count)
                                    For balDrQty = 0 To drt.Length - 1
                                        Sno = Sno + 1
                                        ' Only an order's first colour line shows its order
                                        ' number, article/model and destination. Later lines get
                                        ' blank cells, so the order details appear once per group.
                                        If balDrQty = 0 Then
                                            vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> "
                                            vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & Sno & "</FONT> </TD> "
                                            vstrBody = vstrBody + "<TD Align=left> <Font Face=Verdana size=1 color=Black>" & Trim(DsReport.Tables(2).Rows(cntArtTot)("AssortNo")) & "</FONT> </TD> "
                                            vstrBody = vstrBody + "<TD Align=left> <Font Face=Verdana size=1 color=Black>" & Trim(DsReport.Tables(2).Rows(cntArtTot)("ModelNo")) & "</FONT> </TD> "
                                            vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(DsReport.Tables(2).Rows(cntArtTot)("Destination")) & "&nbsp;</FONT> </TD> "
                                        Else
                                            vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> "
                                            vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & Sno & "</FONT> </TD> "
                                            vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                            vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                            vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                        End If

                                        vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(drt(balDrQty)("Color")) & "</FONT> </TD> "
                                        vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(drt(balDrQty)("StylishDesc")) & "</FONT> </TD> "
                                        If Trim(drt(balDrQty)("Qty")) = "" Then
                                            vstrBody = vstrBody + "<TD Align=Right> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                        Else
                                            vstrBody = vstrBody + "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(drt(balDrQty)("Qty")) & "</FONT> </TD> "
                                        End If

                                        ' Val of a blank Qty is 0, so a blank quantity adds
                                        ' nothing to either total. totBalQty is reset after each
                                        ' order; GrdTotRow is not.
                                        totBalQty = totBalQty + Val(drt(balDrQty)("Qty"))
                                        GrdTotRow = GrdTotRow + Val(drt(balDrQty)("Qty"))
                                        ' The size quantities for this order and colour are
                                        ' selected from table 4 by both OrderId and Colorid.
                                        dr = DsReport.Tables(4).Select(" OrderId = '" & DsReport.Tables(2).Rows(cntArtTot)("OrderId") & "' and Colorid = '" & drt(balDrQty)("Colorid") & "'")

                                        ' The size cells, the shipment date cell and the row's
                                        ' closing tag are all written only inside this branch.
                                        If Val(dr.Length) > 0 Then
                                            For cnt = 0 To dr.Length - 1

                                                If Trim(dr(cnt)("Qty")) = "" Then
                                                    vstrBody = vstrBody + "<TD Align=Right> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                                Else
                                                    vstrBody = vstrBody + "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Trim(dr(cnt)("Qty")) & "</FONT> </TD> "
                                                End If
                                                ' Totals are filled by the row's position in the
                                                ' Select result, not by matching size names. Suppose
                                                ' one order has two colours with size quantities
                                                ' 60,40 and 30,20. Then tblTotCol holds 90 and 60 at
                                                ' indexes 0 and 1, and tblGrdCol gains the same
                                                ' amounts.
                                                tblTotCol(cnt) = tblTotCol(cnt) + Val(dr(cnt)("Qty"))
                                                tblGrdCol(cnt) = tblGrdCol(cnt) + Val(dr(cnt)("Qty"))
                                            Next

                                            vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(DsReport.Tables(2).Rows(cntArtTot)("Shipdt")) & "</FONT> </TD> "
                                            vstrBody = vstrBody + "</TR>"
                                        End If

                                    Next

                                    vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> "
                                    ' The six-column span covers SlNo through Stylish, so the
                                    ' order total falls under the Qty column.
                                    vstrBody = vstrBody + "<td align =center colspan= 6><Font size=1 face = verdana><b>Total</font></td>"
                                    vstrBody = vstrBody + "<td align=right><b><Font size=1 face = verdana>" & totBalQty.ToString & "</b></font></td>"

                                    ' One total cell is written per size, read from tblTotCol
                                    ' slots 0 to size count minus 1.
                                    For cnt = 0 To DsReport.Tables(1).Rows.Count - 1
                                        vstrBody = vstrBody + "<td align=right><b><Font size=1 face = verdana>" & tblTotCol(cnt).ToString & "</b></font></td>"
                                    Next

                                    ' The blank cell fills the Shipment Date column of the Total
                                    ' line.
                                    vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                    ' Shrinking the array here does not affect the next order with
                                    ' colour lines, because that order re-sizes it before use.
                                    ReDim tblTotCol(0)

                                    totBalQty = 0
                                End If
                            Next
                            ' The Grand Total row adds up every order's colour quantities and
                            ' per-size quantities. Example: two orders totalling 150 and 80 give
                            ' 230.
                            vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> "
                            vstrBody = vstrBody + "<td align =center colspan= 6><Font size=1 face = verdana><b>Grand Total</font></td>"
                            vstrBody = vstrBody + "<td align=right><b><Font size=1 face = verdana>" & GrdTotRow.ToString & "</b></font></td>"

                            For cnt = 0 To DsReport.Tables(1).Rows.Count - 1
                                vstrBody = vstrBody + "<td align=right><b><Font size=1 face = verdana>" & tblGrdCol(cnt).ToString & "</b></font></td>"
                            Next
                            vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "

                            vstrBody = vstrBody + "</Table>"

                        Catch ex As Exception
                            vstrBody = vstrBody + "</Table>"
                            ' The message appears after the partial table is closed. The method
                            ' then goes on to the page break and fabric section instead of
                            ' stopping.
                            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                        End Try
                    End If

' Both "Breakdown: Not Available" paths come here, ahead of the fabric section.
a2:


                    ' With chkPageBrk ticked, this paragraph carries a CSS page-break-after rule.
                    ' A printed copy then starts the fabric section on a new page.
                    If chkPageBrk.Checked = True Then
                        vstrBody = vstrBody + "<P STYLE=""page-break-after:always""><font Size=1 face=verdana>Fabric Bill of Material Contined On Next Page</p>"
                    End If

                    vstrBody = vstrBody + "<H6 Align=Left > <Font Face=Verdana> Fabric BOM:</Font></H6>"
                    ' If table 5 is missing or has no rows, the error is shown to the user and only
                    ' the "Fabric BOM:" heading appears. A first row whose first field is empty
                    ' also leaves the table out.
                    Try
                        If Len(DsReport.Tables(5).Rows(0)(0)) > 0 Then
                            vstrBody = vstrBody + "<Table border = 1 width = 650 cellspacing = 0 bordercolordark = white bordercolorlight = gray>"
                            vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> "
                            vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>SlNo</B> </FONT> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Fabric/Compos</B></FONT> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>GSM</B></FONT> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Fab.Color</B></FONT> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Gar.Color</B></FONT> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Cons</B></FONT> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Qty</B></FONT> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Source</B></FONT> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Allow</B></FONT> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>TotalQty</B></FONT> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>UOM</B></FONT> </TD> "
                            vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>RequiredDt</B></FONT> </TD> "
                            vstrBody = vstrBody + "</TR>"
                            ' Every row of table 5 becomes one fabric line. Its serial number is
                            ' the row position plus one, giving 1, 2, 3 and so on.
                            For cnt = 0 To DsReport.Tables(5).Rows.Count - 1
                                vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> "
                                vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & cnt + 1 & "</FONT> </TD> "
                                vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(DsReport.Tables(5).Rows(cnt)("fabric")) & "</FONT> </TD> "
                                vstrBody = vstrBody + "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Trim(DsReport.Tables(5).Rows(cnt)("Gsm")) & "</FONT> </TD> "
                                vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(DsReport.Tables(5).Rows(cnt)("Color")) & "</FONT> </TD> "
                                vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(DsReport.Tables(5).Rows(cnt)("Gar_Color")) & "&nbsp;</FONT> </TD> "
                                ' Cons, Allow and Amount are formatted to three decimals with at
                                ' least one integer digit, so "2.5" prints as 2.500 and ".75" as
                                ' 0.750.
                                vstrBody = vstrBody + "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(DsReport.Tables(5).Rows(cnt)("Cons")), "#0.000") & "</FONT> </TD> "
                                vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(DsReport.Tables(5).Rows(cnt)("Qty")) & "</FONT> </TD> "
                                vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(DsReport.Tables(5).Rows(cnt)("Source")) & "</FONT> </TD> "
                                vstrBody = vstrBody + "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(DsReport.Tables(5).Rows(cnt)("Allow")), "#0.000") & "</FONT> </TD> "
                                ' The Amount field fills the column headed TotalQty.
                                vstrBody = vstrBody + "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(DsReport.Tables(5).Rows(cnt)("Amount")), "#0.000") & "</FONT> </TD> "
                                vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(DsReport.Tables(5).Rows(cnt)("UOMCode")) & "</FONT> </TD> "
                                vstrBody = vstrBody + "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(DsReport.Tables(5).Rows(cnt)("RequiredDate")) & "</FONT> </TD> "
                            Next
                            vstrBody = vstrBody + "</TR>"
                            vstrBody = vstrBody + "</Table>"
                        End If
                    Catch ex As Exception
                        ' Only the fabric section's failure is reported here. Processing continues
                        ' to the signature block, so the report is still written and shown.
                        MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                    End Try

                    vstrBody = vstrBody + "<Br></BR>"
                    ' The signature block is a borderless three-column table. It names the
                    ' merchandiser, the purchase manager and the company, with a blank spacer row
                    ' before the names.
                    vstrBody = vstrBody + "<Table border = 0 width = 650 cellspacing = 0 bordercolordark = white bordercolorlight = gray>"

                    vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> "
                    vstrBody = vstrBody + "<TD Align=Left> <Font Face=Verdana size=1 color=Black>Signature of Merchandiser</FONT> </TD> "
                    vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black>Signature of Purchase Manager</FONT> </TD> "
                    ' The company name is read again from the first row of table 0, the same row
                    ' used by the summary.
                    vstrBody = vstrBody + "<TD Align=Right> <Font Face=Verdana size=1 color=Black> For " & Trim(DsReport.Tables(0).Rows(0)("Company")) & "</FONT> </TD> "
                    vstrBody = vstrBody + "</TR>"

                    vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> "
                    vstrBody = vstrBody + "<TD Align=Left> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                    vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                    vstrBody = vstrBody + "<TD Align=Right> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                    vstrBody = vstrBody + "</TR>"

                    vstrBody = vstrBody + "<TR bordercolordark=White  bordercolorlight=Gray> "
                    ' The merchandiser column is filled with the trimmed current value of
                    ' gblUserName.
                    vstrBody = vstrBody + "<TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(gblUserName) & "</FONT> </TD> "
                    vstrBody = vstrBody + "<TD Align=Center> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                    vstrBody = vstrBody + "<TD Align=Right> <Font Face=Verdana size=1 color=Black>Authorised Signatory</FONT> </TD> "
                    vstrBody = vstrBody + "</TR>"

' The footer closes the Body and Html tags.
a1:
                    vstrFooter = vstrFooter + "</Body></Html>"

                    ' Header, body, detail and footer are written in that order, forming one HTML
                    ' document in the file.
                    sw.Write(vstrHeader)
                    sw.Write(vstrBody)
                    sw.Write(vstrDetail)
                    sw.Write(vstrFooter)
                    ' Closing the StreamWriter flushes the text and also closes the FileStream
                    ' beneath it. The file is complete before the viewer opens it. Closing flStrm
                    ' again afterwards has no further effect.
                    sw.Close()


                    flStrm.Close()

                    Dim frmReps As New frmReports
                    ' The viewer is pointed at the same fixed path that was just written. A new
                    ' frmReports window opens on every successful run.
                    frmReps.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                    frmReps.Show()

                Catch ex As Exception
                    ' This handler covers everything from sizing the arrays to opening the viewer,
                    ' so a failure anywhere there ends here.
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)

                    ' The stream is closed before the delete below, so the partial Report.html can
                    ' be removed.
                    If flStrm IsNot Nothing Then flStrm.Close()

                    Try
                        ' Errors during this clean-up delete are ignored, so the user sees only
                        ' the message of the original failure.
                        If Len(Dir(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then Kill(Application.CommonAppDataPath & "\Report.html")
                    Catch
                    End Try

                End Try
            End If

        End With
    End Sub

End Class
