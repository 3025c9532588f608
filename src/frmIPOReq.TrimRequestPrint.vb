' Builds an HTML trim bill of material for the IPO number typed in the form, writes it to
' Report.html under the common application data path, and opens it in a frmReports window.
' TrimPrint fetches XML from the WovenService web service, turns it into a DataSet, and reads six
' tables by position. Table 0 gives the header row, Table 1 the size columns, Table 2 the orders,
' Table 3 the colour lines per order, Table 4 the size quantities per order and colour, and Table
' 5 the trim items. The printed breakdown and a page break depend on two check boxes. The
' remaining handlers close the form, record a print in the history fields, store a track-changes
' note in a label's Tag, and clear the buyer box's Tag.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms.Control
Imports System.Exception
Imports System.IO
Imports System.Xml
Imports System.Text
Partial Public Class frmIPOReq
    Inherits System.Windows.Forms.Form

#Region "FABIPO AND TRIMIPO Trim Printing"
    ''' <summary>
    ''' Every value from the data set passes through here before it goes into the HTML.
    ''' Convert.ToString turns DBNull into an empty string, and HtmlEncode escapes characters such
    ''' as &lt; and &amp;, so a field cannot break the table markup.
    ''' </summary>
    Private Shared Function HtmlText(ByVal value As Object) As String
        Return System.Net.WebUtility.HtmlEncode(Convert.ToString(value))
    End Function
    ''' <summary>
    ''' Builds the whole report as strings in memory and writes it to disk once at the end. Header
    ''' holds the opening tags, Str holds every table, and footer closes the document. Errors in the
    ''' breakdown or trim sections are shown and the report goes on. Any other error removes the
    ''' half-written file.
    ''' </summary>
    Private Sub TrimPrint()
        Dim XMLDoc As New System.Xml.XmlDocument
        Dim Fs As FileStream
        Dim SB As StringBuilder
        Dim Str As String
        Dim i As Integer
        Dim Wsobj As New WovenServ.WovenService
        Dim wsobj2 As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim ds2 As New DataSet
        Dim rsRef As New DataSet
        Dim mRows() As DataRow
        Dim msizerows() As DataRow
        ' newtrowtotal holds per-size totals for one order, and newtarrowtotal holds the per-size
        ' grand totals across all orders. Both are indexed by the position of the size in Table 1.
        Dim newtrowtotal() As Integer
        Dim newtarrowtotal() As Integer
        Dim newtsizetotal() As Integer
        Dim newtcolortotal() As Integer
        Dim GBSearch As New clsGblSearch
        Dim msample As clsGblSearch.SampleType
        Dim columcount, grandtotal, Count As Integer
        Dim Header As String
        Dim Detail As String
        Dim footer As String
        Dim xmlstr As String
        Dim counter As Integer
        Dim item1 As Integer
        Dim RefText As String
        Dim RefValue As String
        Dim Fsize As String
        ' The wait cursor covers only the web service call and the data set load. It is reset to
        ' the default before the HTML is built.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Val turns the IPO box text into a number, so non-numeric text is sent as 0. A
            ' failure in the call or in parsing the XML shows the message and ends the print
            ' before any file is touched.
            xmlstr = Wsobj.TrimReqPrinting(Val(txtIpoNo.Text)).OuterXml

            Dim xmldoc2 As New System.Xml.XmlDocument
            xmldoc2.LoadXml(xmlstr)

            ds = cnvtToDs(xmldoc2)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        ' The data set used for the rest of the report is the one GetDataSet builds from the same
        ' XML string, with a file name made by CreateFileName.
        Dim Path As String = CreateFileName("SampleRet")
        ds = GetDataSet(xmlstr, Path)

        Me.Cursor = Cursors.Default
        SB = New StringBuilder
        counter = 0
        Count = 0
        grandtotal = 0
        ' ReDim takes an upper bound, so each array gets one slot more than the number of sizes.
        ' For example, 4 sizes give indexes 0 to 4, all starting at zero.
        ReDim newtrowtotal(Val(ds.Tables(1).Rows.Count))
        ReDim newtsizetotal(Val(ds.Tables(1).Rows.Count))
        ReDim newtarrowtotal(Val(ds.Tables(1).Rows.Count))
        ReDim newtcolortotal(Val(ds.Tables(1).Rows.Count))

        Try
            ' Dir returns the file name when Report.html exists, so the old report is deleted
            ' before a new one is created in its place.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
            Fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Dim n As New StreamWriter(Fs)
            Header = ""
            If ds.Tables().Count <> 0 Then
                Header = Header & " <Html><Body>"
                Header = Header & "<H5 Align=Center > <Font Face=Verdana> Trim Bill of Material</Font></H5>"
                Dim trow As DataRow
                ' Only the first row of Table 0 is read. It supplies the company, IPO, buyer,
                ' season, style, dates, fabric, garment and total quantity for the header table.
                trow = ds.Tables(0).Rows(0)
                ' Str starts as Nothing, and VB string concatenation treats Nothing as an empty
                ' string, so the first append needs no initialisation.
                Str = Str & "<TABLE border=1 cellspacing = 0 height =5 width=650 bordercolordark=white bordercolorlight=gray>"
                Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Company </FONT> </TD> "
                Str = Str & "<TD><Font Face=Verdana size=0.5> " & HtmlText(Trim(trow!Company)) & "&nbsp; </FONT> </TD> "
                Str = Str & "<TD><Font Face=Verdana size=0.5 Color=Black> IpoNo  </FONT> </TD>"
                Str = Str & "<TD><Font Face=Verdana size=0.5><B> " & Val(trow!IpoNo) & "&nbsp; </B></FONT> </TD> "
                Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Buyer</FONT> </TD> "
                Str = Str & "<TD><Font Face=Verdana size=0.5><B> " & HtmlText(Trim(trow!Buyer)) & "&nbsp; </B></FONT> </TD> "
                Str = Str & "<TD><Font Face=Verdana size=0.5 Color=Black> Season  </FONT> </TD>"
                Str = Str & "<TD><Font Face=Verdana size=0.5> " & HtmlText(Trim(trow!Season)) & "&nbsp; </FONT> </TD> "
                Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Style </FONT> </TD> "
                Str = Str & "<TD><Font Face=Verdana size=0.5><B> " & HtmlText(Trim(trow!StyleNo)) & "&nbsp;</B> </FONT> </TD> "
                Str = Str & "<TD><Font Face=Verdana size=0.5 Color=Black>Delivery date </FONT> </TD>"
                ' CDate converts the delivery and required dates. A value that cannot be read as a
                ' date throws, and the outer Catch then deletes the report file.
                Str = Str & "<TD><Font Face=Verdana size=0.5> " & CDate(trow!DelDt) & "&nbsp; </FONT> </TD> "

                Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>Fabric </FONT> </TD> "
                Str = Str & "<TD><Font Face=Verdana size=0.5> " & HtmlText(Trim(trow!Fabric)) & "&nbsp; </FONT> </TD> "
                Str = Str & "<TD><Font Face=Verdana size=0.5 Color=Black> Garment  </FONT> </B></TD>"
                Str = Str & "<TD><Font Face=Verdana size=0.5> " & HtmlText(Trim(trow!Garment)) & "&nbsp; </FONT> </TD> "
                Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=0.5 color=Black>ReqDt</FONT> </TD> "
                Str = Str & "<TD><Font Face=Verdana size=0.5> " & CDate(trow!ReqDt) & "&nbsp; </FONT> </TD> "
                Str = Str & "<TD><Font Face=Verdana size=0.5 Color=Black> Quantity  </FONT> </TD>"
                Str = Str & "<TD><Font Face=Verdana size=0.5> " & Val(trow!TotalQty) & " " & HtmlText(Trim(trow!Unit)) & "&nbsp; </FONT> </TD> "
                Str = Str & " </Table>"
                Str = Str & ""
                trow = Nothing
            End If
            ' When the first cell of Table 3 is zero, the breakdown is marked as not available and
            ' left out. The trim BOM and the signature block follow in either case.
            If Val(ds.Tables(3).Rows(0).Item(0)) = 0 Then
                Str = Str & "<H6 Align=Left > <Font Face=Verdana> Breakdown: Not Available</Font></H6>"
            End If
            If ds.Tables().Count <> 0 Then
                ' The breakdown table is printed only when Table 3 has a non-zero first cell and
                ' ChkBreakdown is ticked. A non-zero cell with the box unticked prints no
                ' breakdown heading at all.
                If Val(ds.Tables(3).Rows(0).Item(0)) <> 0 AndAlso ChkBreakdown.Checked = True Then
                    Str = Str & "<H6 Align=Left > <Font Face=Verdana> Breakdown:</Font></H6>"
                    ' Any error while building the breakdown is shown to the user here. The open
                    ' table is closed, and the report goes on to the trim section.
                    Try
                        '--BreadUp Detail
                        Str = Str & "<Table border = 1 width = 650 cellspacing = 0 bordercolordark = white bordercolorlight = gray>"
                        Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> "
                        Str = Str & "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>SlNo.</FONT></B> </TD> "
                        Str = Str & "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Order No</FONT></B> </TD> "
                        Str = Str & "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>ArtNo/ ModelNo</FONT></B> </TD> "
                        Str = Str & "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Destination</FONT></B> </TD> "
                        Str = Str & "<TD Width=200  Align=Center><B> <Font Face=Verdana size=1 color=Black>Colour</FONT></B> </TD> "
                        Str = Str & "<TD Width=350  Align=Center width=1000><B> <Font Face=Verdana size=1 color=Black>Stylish</FONT></B> </TD> "
                        Str = Str & "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Qty</FONT></B> </TD> "
                        ' One heading column is added for each row of Table 1, in Table 1 order.
                        ' The size quantities and the total rows below fill these columns by the
                        ' same position.
                        For i = 0 To ds.Tables(1).Rows.Count - 1
                            Str = Str & "<TD Align=Center nowrap><B> <Font Face=Verdana size=1 color=Black>" & HtmlText(ds.Tables(1).Rows(i).Item("Sizes")) & "</FONT></B> </TD> "
                        Next i
                        Str = Str & "<TD Align=Center><B> <Font Face=Verdana size=1 color=Black>Shipment Date</FONT></B> </TD> "
                        Str = Str & "</TR>"
                        ' Each order in Table 2 gets one block of colour lines, followed by its
                        ' own Total row. Orders with no matching rows in Table 3 produce nothing.
                        For i = 0 To ds.Tables(2).Rows.Count - 1

                            ' Matches Table 3 rows on OrderId as a quoted string. The value is put
                            ' into the filter expression unescaped.
                            mRows = ds.Tables(3).Select(" OrderId = '" & ds.Tables(2).Rows(i).Item("OrderId") & "'")
                            If Val(mRows.Length) > 0 Then
                                counter = 0
                                ' Clears the per-order size totals before each order. ReDim
                                ' without Preserve gives fresh zeroed slots, again one more than
                                ' the size count.
                                ReDim newtrowtotal(ds.Tables(1).Rows.Count)
                                For item1 = 0 To mRows.Length - 1
                                    counter = counter + 1
                                    ' Only the first colour line of an order shows the AssortNo,
                                    ' ModelNo and Destination. Later lines leave those cells
                                    ' blank, and counter numbers the lines from 1 within each
                                    ' order.
                                    If item1 = 0 Then
                                        Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> "
                                        Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & counter & "</FONT> </TD> "
                                        Str = Str & "<TD Align=left> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(ds.Tables(2).Rows(i).Item("AssortNo"))) & "</FONT> </TD> "
                                        Str = Str & "<TD Align=left> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(ds.Tables(2).Rows(i).Item("ModelNo"))) & "</FONT> </TD> "
                                        Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(ds.Tables(2).Rows(i).Item("Destination"))) & "&nbsp;</FONT> </TD> "
                                    Else
                                        Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> "
                                        Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & counter & "</FONT> </TD> "
                                        Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                        Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                        Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                    End If
                                    Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(mRows(item1)!Color)) & "</FONT> </TD> "
                                    Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(mRows(item1)!StylishDesc)) & "</FONT> </TD> "
                                    Str = Str & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(mRows(item1)!Qty) & "</FONT> </TD> "
                                    ' Count adds up the quantities for the current order and is
                                    ' zeroed after its Total row. grandtotal keeps adding across
                                    ' all orders. For example, orders with 100+50 and 30 give
                                    ' Totals of 150 and 30 and a Grand Total of 180.
                                    Count = Count + Val(mRows(item1)!Qty)
                                    grandtotal = grandtotal + Val(mRows(item1)!Qty)
                                    ' Size quantities for one colour line are found by both
                                    ' OrderId and Colorid. They are placed by position, so the
                                    ' n-th matching Table 4 row lands under the n-th Table 1 size
                                    ' heading. More matches than size slots throws, and the inner
                                    ' Catch closes the table.
                                    msizerows = ds.Tables(4).Select(" OrderId = '" & ds.Tables(2).Rows(i).Item("OrderId") & "' and Colorid = '" & mRows(item1)!Colorid & "'")
                                    If Val(msizerows.Length) > 0 Then
                                        For columcount = 0 To msizerows.Length - 1
                                            Str = Str & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(msizerows(columcount)!Qty)) & "</FONT> </TD> "
                                            newtrowtotal(columcount) = newtrowtotal(columcount) + Val(msizerows(columcount)!Qty)
                                            newtarrowtotal(columcount) = newtarrowtotal(columcount) + Val(msizerows(columcount)!Qty)
                                        Next columcount
                                        ' The shipment date cell and the row's closing tag are
                                        ' written only when the colour line has size rows.
                                        Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(ds.Tables(2).Rows(i).Item("Shipdt"))) & "</FONT> </TD> "
                                        Str = Str & "</TR>"
                                    End If
                                Next item1

                                ' The Total row spans the first six columns, from SlNo to Stylish,
                                ' so its quantity falls under Qty. The per-size totals then line
                                ' up under the size headings.
                                Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> "
                                Str = Str & "<td align =center colspan= 6><Font size=1 face = verdana><b>Total</font></td>"
                                Str = Str & "<td align=right><b><Font size=1 face = verdana>" & Count.ToString & "</b></font></td>"
                                For columcount = 0 To ds.Tables(1).Rows.Count - 1
                                    Str = Str & "<td align=right><b><Font size=1 face = verdana>" & newtrowtotal(columcount).ToString & "</b></font></td>"
                                Next
                                Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                                ' After the Total row the per-order array shrinks to one slot. The
                                ' next order's ReDim restores full size before any slot is added
                                ' to.
                                ReDim newtrowtotal(0)
                                Count = 0
                            End If
                        Next i
                        ' The Grand Total row uses the same six-column span, and it prints the
                        ' per-size sums that newtarrowtotal has gathered over every order.
                        Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> "
                        Str = Str & "<td align =center colspan= 6><Font size=1 face = verdana><b>Grand Total</font></td>"
                        Str = Str & "<td align=right><b><Font size=1 face = verdana>" & grandtotal.ToString & "</b></font></td>"
                        For columcount = 0 To ds.Tables(1).Rows.Count - 1
                            Str = Str & "<td align=right><b><Font size=1 face = verdana>" & newtarrowtotal(columcount).ToString & "</b></font></td>"
                        Next
                        Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                        Str = Str & "</Table>"
                    Catch ex As Exception
                        Str = Str & "</Table>"
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
                    End Try
                End If
                ' With the box ticked, the paragraph's page-break-after style makes the browser
                ' start the trim BOM on a new printed page.
                If chkPageBrk.Checked = True Then
                    Str = Str & "<P STYLE=""page-break-after:always""><font Size=1 face=verdana>Trim Bill of Material Contined On Next Page</p>"
                End If
                Str = Str & "<H6 Align=Left > <Font Face=Verdana> Trim BOM:</Font></H6>"
                ' An empty Table 5 leaves the heading without a table. Any other error in the trim
                ' section is shown to the user.
                Try
                    ' Rows.Count is checked before row 0 is read, so an empty Table 5 does not
                    ' reach the Len test. Len also treats an empty first cell as no trim data.
                    If ds.Tables(5).Rows.Count > 0 AndAlso Len(ds.Tables(5).Rows(0).Item(0)) > 0 Then
                        '-----Trimming detail
                        Str = Str & "<Table border = 1 width = 650 cellspacing = 0 bordercolordark = white bordercolorlight = gray>"
                        Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> "
                        Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>SlNo</B> </FONT> </TD> "
                        Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Item Desc</B></FONT> </TD> "
                        Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Quality</B></FONT> </TD> "
                        Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Ref1/Ref2</B></FONT> </TD> "
                        Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Gar Color</B></FONT> </TD> "
                        Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Gar Size</B></FONT> </TD> "
                        Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Cons</B></FONT> </TD> "
                        Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Qty</B></FONT> </TD> "
                        Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Allow</B></FONT> </TD> "
                        Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>TotalQty</B></FONT> </TD> "
                        Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>UOM</B></FONT> </TD> "
                        Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>Source</B></FONT> </TD> "
                        Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black><B>RequiredDt</B></FONT> </TD> "
                        Str = Str & "</TR>"
                        ' Trim items are numbered from 1 in Table 5 row order.
                        For i = 0 To ds.Tables(5).Rows.Count - 1
                            Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> "
                            Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & (i + 1) & "</FONT> </TD> "
                            Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(ds.Tables(5).Rows(i)("ItemDesc"))) & "</FONT> </TD> "
                            Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(ds.Tables(5).Rows(i)("Quality"))) & "&nbsp;</FONT> </TD> "
                            Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(ds.Tables(5).Rows(i)("Ref"))) & "</FONT> </TD> "
                            Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(ds.Tables(5).Rows(i)("Color"))) & "&nbsp;</FONT> </TD> "
                            Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(ds.Tables(5).Rows(i)("GarSize"))) & "&nbsp;</FONT> </TD> "
                            ' Cons, Allow and Amount go through Val and the "#0.000" format, so
                            ' 2.5 prints as 2.500 and non-numeric text prints as 0.000. The Amount
                            ' column appears under the TotalQty heading.
                            Str = Str & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(ds.Tables(5).Rows(i)("Cons")), "#0.000") & "</FONT> </TD> "
                            Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(ds.Tables(5).Rows(i)("Qty"))) & "</FONT> </TD> "
                            Str = Str & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(ds.Tables(5).Rows(i)("Allow")), "#0.000") & "</FONT> </TD> "
                            Str = Str & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(ds.Tables(5).Rows(i)("Amount")), "#0.000") & "</FONT> </TD> "
                            Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(ds.Tables(5).Rows(i)("UOMCode"))) & "</FONT> </TD> "
                            Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(ds.Tables(5).Rows(i)("Source"))) & "</FONT> </TD> "
                            Str = Str & "<TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(ds.Tables(5).Rows(i)("RequiredDate"))) & "</FONT> </TD> "
                        Next
                        Str = Str & "</TR>"
                        Str = Str & "</Table>"
                    End If
                Catch ex As Exception
                    Str = Str & "</Table>"
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
                End Try
                ' The signature block is added whether or not the breakdown or trim tables
                ' printed, but only when the data set has tables.
                Str = Str & "<Br></BR>"
                Str = Str & "<Table border = 0 width = 650 cellspacing = 0 bordercolordark = white bordercolorlight = gray>"
                Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> "
                Str = Str & "<TD Align=Left> <Font Face=Verdana size=1 color=Black>Signature of Merchandiser</FONT> </TD> "
                Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black>Signature of Purchase Manager</FONT> </TD> "
                ' The company name is read again from the first row of Table 0 for the "For ..."
                ' signatory cell.
                Str = Str & "<TD Align=Right> <Font Face=Verdana size=1 color=Black> For " & HtmlText(Trim(ds.Tables(0).Rows(0).Item("Company"))) & "</FONT> </TD> "
                Str = Str & "</TR>"
                Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> "
                Str = Str & "<TD Align=Left> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                Str = Str & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                Str = Str & "</TR>"
                Str = Str & "<TR bordercolordark=White  bordercolorlight=Gray> "
                ' The logged-in user name from gblUserName goes under the merchandiser signature.
                Str = Str & "<TD Align=Left> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(gblUserName)) & "</FONT> </TD> "
                Str = Str & "<TD Align=Center> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                Str = Str & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>Authorised Signatory</FONT> </TD> "
                Str = Str & "</TR>"
            End If
            ' The four parts are written in this order: opening tags, body tables, Detail, then
            ' the closing tags. A Nothing string writes nothing.
            footer = footer & "</Body></Html>"
            n.Write(Header)
            n.Write(Str)
            n.Write(Detail)
            n.Write(footer)
            n.Close()
            Fs.Close()
            ' The finished file is opened by path in a new frmReports window through its
            ' WebControl. The file is closed first, so the whole report has been written when it
            ' loads.
            Dim obj As New frmReports
            obj.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            obj.Show()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            ' On failure the stream is closed before the file is deleted, so Kill is not blocked
            ' by the open handle. No partial report is left to be opened later.
            If Fs IsNot Nothing Then Fs.Close()
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
        End Try
    End Sub
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills the shared history fields for a print event and then calls SaveHistory. The fields
    ''' must be assigned before that call.
    ''' </summary>
    Private Sub HistorySave()
        ' The form's Tag picks the form id. A Tag other than FABIPO or TRIMIPO leaves
        ' History_Form_Id and the comments as they were, while the type and track changes are
        ' still set.
        Select Case Me.Tag
            Case "FABIPO"
                History_Form_Id = 41
                History_Transaction_Comments = "Ipono : " & Trim(Me.txtIpoNo.Text)
            Case "TRIMIPO"
                History_Form_Id = 42
                History_Transaction_Comments = "Ipono : " & Trim(Me.txtIpoNo.Text)
        End Select
        History_Transaction_Type = "Print"
        ' The track-changes note typed into the label's Tag is trimmed and cut to its first 200
        ' characters.
        History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub
    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' InputBox returns an empty string when cancelled, so cancelling clears any earlier note.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes", )
    End Sub
    Public Structure SizeDetail
        Dim GrSize As String
        Dim ItSize As String
    End Structure
    Private Sub txtBuyer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        ' Emptying the buyer box also resets its Tag to an empty string, so a Tag value from an
        ' earlier buyer does not stay behind with a blank box.
        If Me.txtBuyer.Text = "" Then txtBuyer.Tag = ""

    End Sub

#End Region
End Class
