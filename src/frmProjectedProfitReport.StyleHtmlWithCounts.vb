' Builds the booked-order report as one HTML string from a DataSet and the form's current
' settings. The title depends on the form's Tag. An optional heading table of label/value pairs
' comes from the Header array, followed by the main table. Its columns are chosen by which columns
' exist in the first table and which items are checked in ChkLstCol, and the key list FCol drives
' both the heading row and every data row so the two stay aligned. Quantity cells are written
' together by one branch that also keeps running sums, and repeated values in a column are blanked
' unless blnNoSuppress is set. Counts, work-order and factory cells are looked up by OrderId in
' tables named "FABRIC" and "WOQTY", and the table ends with a totals row and a grand-total row.
Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the finished HTML document as a String typed Object. BookDs.Tables(0) holds one row
    ''' per report line, and optional tables "FABRIC" and "WOQTY" supply looked-up cells by OrderId.
    ''' Besides its arguments it reads form state: Tag, ChkLstCol's checked items and blnNoSuppress.
    ''' </summary>
    Private Function PrintHTMLstyle1(ByVal BookDs As DataSet, ByVal Header() As String) As Object
        Dim lnYdash As String
        Dim HTMstr, prevArt, Fontst, FontsREd, prevRecd As String
        Dim ctr, k, J, i As Integer
        Fontst = "<Font Face = verdana size = 1>"
        FontsREd = "<Font Face = verdana size = 1 Color=Red>"
        HTMstr = HTMstr + ("<HTML><BODY>")

        ' Only a Tag of exactly "BOR" gives the plain title; any other value gives the countrywise
        ' title.
        If Tag = "BOR" Then
            HTMstr = HTMstr + ("<H4 align = center> BOOKED ORDER REPORT </H4>")
        Else
            HTMstr = HTMstr + ("<H4 align = center> BOOKED ORDER REPORT-(Countrywise) </H4>")
        End If

        Try
            'HEADING PRINTING
            If UBound(Header) > 1 Then
                lnYdash = lnYdash + ("<TABLE Align = center BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white WIDTH = 700>")
                ' Steps of 4 put pairs (i, i+1) and (i+2, i+3) on one row, labels bold and every
                ' text cut to 25 characters. With UBound 5, i=2 writes entries 2 to 5 in one row;
                ' with UBound 3 the row has entries 2 and 3 plus two blank cells, because 3 > 4
                ' fails.
                For i = 2 To UBound(Header) Step 4
                    lnYdash = lnYdash + ("<TR bordercolordark=White  bordercolorlight=Gray>")
                    lnYdash = lnYdash + ("<TD width = 25%><B>" & Fontst & Strings.Left(Header(i), 25) & "</td>")
                    lnYdash = lnYdash + ("<TD width = 25%>" & Fontst & Strings.Left(Header(i + 1), 25) & "</td>")
                    ' The second pair is written only when entry i+3 exists, which UBound > i+2
                    ' guarantees.
                    If UBound(Header) > i + 2 Then
                        lnYdash = lnYdash + ("<TD width = 25%><B>" & Fontst & Strings.Left(Header(i + 2), 25) & "</td>")
                        lnYdash = lnYdash + ("<TD width = 25%>" & Fontst & Strings.Left(Header(i + 3), 25) & "</td>")
                    Else
                        lnYdash = lnYdash + "<TD width = 25%><B>&nbsp;</td>"
                        lnYdash = lnYdash + "<TD width = 25%><B>&nbsp;</td>"
                    End If
                    lnYdash = lnYdash + "</TR>"
                Next i
                lnYdash = lnYdash + "</TABLE><BR>"
            End If
            ' This append is inside the Try, so if any step above throws, the whole heading is
            ' left out and the report goes on with the body.
            HTMstr = HTMstr + lnYdash
        Catch ex As Exception

        End Try
        'END OF HEADING PRINTING

        'BODY PRINTING    
        Dim PrevBuyer As Integer
        Dim SumOrderQty, SumCancelQty, SumHoldQty, SumShipQty, SumBalQty, SumItemValueGst As Double
        Dim GrSumOrderQty, GrSumShipQty, GrSumBalQty, GrSumCancelQty, GrSumHoldQty As Double

        HTMstr = HTMstr + ("<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white WIDTH = 1000>")
        HTMstr = HTMstr + ("<TR bordercolordark=White  bordercolorlight=Gray>")
        ' ctr becomes the width of the blank span that fills the totals rows before the quantity
        ' total; it starts at the Qty column's position in Tables(0).
        ctr = BookDs.Tables(0).Columns.IndexOf("Qty")

        ' PrevcolValue keeps, per display position J, the last value actually shown, so repeats
        ' can be blanked; it is sized by the table's column count. Its last two slots are also
        ' used by the work-order and factory columns.
        Dim PrevcolValue(BookDs.Tables(0).Columns.Count - 1) As String
        ' FCol lists display keys in output order from index 1; slot 0 stays empty, so the row
        ' loop starts at 1. Each If below writes a heading cell and appends the matching key in
        ' one step, which keeps heading and body in the same order.
        Dim FCol(0) As String

        If BookDs.Tables(0).Columns.Contains("COMPANY") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "COMPANY</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "COMPANY"
        End If
        If BookDs.Tables(0).Columns.Contains("IPONO") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "IPONO</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "IPONO"
        End If
        If BookDs.Tables(0).Columns.Contains("ORDERNO") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "ORDER NO</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "ORDERNO"
        End If
        If BookDs.Tables(0).Columns.Contains("ORDERDT") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "ORDER DATE</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "ORDERDT"
        End If
        If BookDs.Tables(0).Columns.Contains("Merchant") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "Merchant</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "Merchant"
        End If
        ' BSHCODE and BUYER both get the heading BUYER, so when both exist two BUYER columns are
        ' shown.
        If BookDs.Tables(0).Columns.Contains("BSHCODE") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "BUYER</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "BSHCODE"
        End If
        If BookDs.Tables(0).Columns.Contains("BUYER") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "BUYER</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "BUYER"
        End If
        If BookDs.Tables(0).Columns.Contains("SEASON") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "SEASON</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "SEASON"
        End If
        If BookDs.Tables(0).Columns.Contains("STYLE") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "STYLE</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "STYLE"
        End If
        ' FABRIC, COUNTS, WONO and FACTORY are added from the checkbox list, not from Tables(0)
        ' columns. FABRIC is still read from the row by name, so Tables(0) must then hold a FABRIC
        ' column.
        If ChkLstCol.CheckedItems.Contains("Fabric") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "FABRIC</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "FABRIC"
        End If
        If ChkLstCol.CheckedItems.Contains("Counts") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "COUNTS</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "COUNTS"
            ' COUNTS is placed before the quantity columns without being a table column, so the
            ' blank span in the totals rows is widened by one to keep the totals under their
            ' headings.
            ctr += 1
        End If

        If BookDs.Tables(0).Columns.Contains("ARTNO") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "ART NO</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "ARTNO"
        End If
        If BookDs.Tables(0).Columns.Contains("GARMENT") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "GARMENT</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "GARMENT"
        End If
        If BookDs.Tables(0).Columns.Contains("COUNTRY") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "COUNTRY</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "COUNTRY"
        End If
        If BookDs.Tables(0).Columns.Contains("DEST") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "DESTINATION</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "DEST"
        End If
        If BookDs.Tables(0).Columns.Contains("SHIPMODE") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "SHIP MODE</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "SHIPMODE"
        End If

        ' The keys from QTY to TOTALVALUE must keep this order: the QTY branch in the row loop
        ' writes all of these cells in one run, in the same sequence.
        If BookDs.Tables(0).Columns.Contains("QTY") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "ORDER QUANTITY</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "QTY"
        End If
        If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
            HTMstr = HTMstr + ("<TD><B>" & Fontst & "CANCELQTY</B></TD>")
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "CANCELQTY"
        End If
        If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
            HTMstr = HTMstr + ("<TD><B>" & Fontst & "HOLDQTY</B></TD>")
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "HOLDQTY"
        End If
        If BookDs.Tables(0).Columns.Contains("UNIT") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "UOM</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "UNIT"
        End If
        If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "SHIP QUANTITY</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "SHIPQTY"
        End If
        If BookDs.Tables(0).Columns.Contains("BALQTY") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "BALANCE QUANTITY</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "BALQTY"
        End If


        If BookDs.Tables(0).Columns.Contains("CURR") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "CURRENCY</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "CURR"
        End If

        If BookDs.Tables(0).Columns.Contains("RATE") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "RATE</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "RATE"
        End If
        ' In each row the TOTAL VALUE heading is matched by the Qty × Rate cell written in the QTY
        ' branch when RATE exists; the row's own TOTALVALUE value is not printed.
        If BookDs.Tables(0).Columns.Contains("TOTALVALUE") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "TOTAL VALUE</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "TOTALVALUE"
        End If
        If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "DEL DT</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "FACDELDT"
        End If

        If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "SHIP DATE</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "SHIPDATE"
        End If

        If ChkLstCol.CheckedItems.Contains("WoNo") Then
            HTMstr = HTMstr + ("<TD><B>" & Fontst & "WONO</B></TD>")
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "WONO"
        End If
        If ChkLstCol.CheckedItems.Contains("Factory") Then
            HTMstr = HTMstr & "<TD><B>" & Fontst & "FACTORY</B></TD>"
            ReDim Preserve FCol(UBound(FCol) + 1)
            FCol(UBound(FCol)) = "FACTORY"
        End If

        HTMstr = HTMstr & "</TR>"
        ' One HTML row per data row; each pass over FCol writes that row's cells in heading order.
        For k = 0 To BookDs.Tables(0).Rows.Count - 1
            Dim Drow As DataRow = BookDs.Tables(0).Rows(k)

            HTMstr = HTMstr + ("<TR bordercolordark=White  bordercolorlight=Gray>")
            For J = 1 To UBound(FCol)
                ' Keys are upper-cased before matching, so the mixed-case key "Merchant" falls to
                ' Case Else as "MERCHANT".
                Select Case UCase(FCol(J))
                    ' This branch writes the quantity cell and every quantity-related cell after
                    ' it, and adds to the running sums. The branches for those keys further down
                    ' write nothing, so no cell is doubled.
                    Case "QTY"
                        HTMstr = HTMstr + "<TD ALIGN = RIGHT>" & Fontst & Drow("Qty") & "</TD>"
                        If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
                            ' A positive cancel quantity is shown in red, zero or negative in the
                            ' normal font; every value is summed whatever its sign. Hold
                            ' quantities below follow the same rule.
                            If Val(Drow("CANCELQTY")) > 0 Then
                                HTMstr = HTMstr + ("<TD align = right>" & FontsREd & Drow("CANCELQTY") & "</TD>")
                            Else
                                HTMstr = HTMstr + ("<TD align = right>" & Fontst & Drow("CANCELQTY") & "</TD>")
                            End If
                            SumCancelQty += Val(Drow("CANCELQTY"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
                            If (Val(Drow("HOLDQTY"))) > 0 Then
                                HTMstr = HTMstr + ("<TD align = right>" & FontsREd & Drow("HOLDQTY") & "</TD>")
                            Else
                                HTMstr = HTMstr + ("<TD align = right>" & Fontst & Drow("HOLDQTY") & "</TD>")
                            End If
                            SumHoldQty += Val(Drow("HOLDQTY"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("unit") Then
                            HTMstr = HTMstr + "<TD>" & Fontst & Trim(Drow("UNIT")) & "&nbsp;</TD>"
                        End If

                        If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
                            HTMstr = HTMstr & "<TD align = right>" & Fontst & Drow("SHIPQTY") & "</TD>"
                            SumShipQty += Val(Drow("SHIPQTY"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("BALQTY") Then
                            HTMstr = HTMstr & "<TD align = right>" & Fontst & Drow("BALQTY") & "</TD>"
                            ' Only positive balances enter the total: balances 10, -3 and 5 sum to
                            ' 15.
                            If Val(Drow("BALQTY")) > 0 Then
                                SumBalQty += Val(Drow("BALQTY"))
                            End If
                        End If
                        If BookDs.Tables(0).Columns.Contains("CURR") Then
                            HTMstr = HTMstr + ("<TD ALIGN = RIGHT>" & Fontst & Drow("Curr") & "</TD>")
                        End If
                        If BookDs.Tables(0).Columns.Contains("RATE") Then
                            HTMstr = HTMstr + ("<TD ALIGN = RIGHT>" & Fontst & Drow("Rate") & "</TD>")
                            ' The row value is Qty × Rate rounded to two decimals, e.g. 12 × 3.456
                            ' = 41.472 shows 41.47. The running sum keeps unrounded products, so
                            ' the total can differ from the shown cells: two rows of 1 × 0.004
                            ' each show 0.00 but total 0.01.
                            HTMstr = HTMstr + ("<TD ALIGN = RIGHT>" & Fontst & Format(Math.Round(Val(Drow("QTY")) * Val(Drow("Rate")), 2), "#0.00") & "</TD>")
                            SumItemValueGst += (Val(Drow("QTY")) * Val(Drow("Rate")))
                        End If
                        ' Quantities go through Val, so text that does not start with a number
                        ' counts as 0 in the order total.
                        SumOrderQty += Val(Drow("QTY"))

                    ' These cells were already written by the QTY branch; listing them here keeps
                    ' them out of Case Else.
                    Case "CANCELQTY", "HOLDQTY", "SHIPQTY", "BALQTY", "CURR", "RATE", "TOTALVALUE"

                    ' Dates are printed as the row value converts to text, with no formatting
                    ' applied.
                    Case "SHIPDATE"
                        If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
                            HTMstr = HTMstr & "<TD ALIGN = Center>" & Fontst & Drow("SHIPDATE") & "</TD>"
                        End If
                    Case "FACDELDT"
                        If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
                            HTMstr = HTMstr & "<TD ALIGN = Center>" & Fontst & Drow("FACDELDT") & "</TD>"
                        End If

                    Case "BUYERID", "ORDERID"

                    Case "ARTNO"
                        ' The cell shows an art number only when it differs, ignoring case, from
                        ' the last one shown in this column, or when blnNoSuppress is set. E.g.
                        ' A1, a1, B2 prints A1, blank, B2. The full text is stored for comparison,
                        ' though at most 12 characters are printed.
                        If UCase(PrevcolValue(J)) <> UCase(Drow("ARTNO")) Or blnNoSuppress Then
                            HTMstr = HTMstr + "<TD>" & Fontst & Strings.Left(Drow("ARTNO"), 12) & "&nbsp;</TD>"
                            PrevcolValue(J) = Drow("ARTNO")
                        Else
                            HTMstr = HTMstr + "<TD>&nbsp;</TD>"
                        End If

                    Case "UNIT"

                    Case "STYLE"
                        ' Style is printed on every row and is never blanked.
                        HTMstr = HTMstr + "<TD>" & Fontst & Drow("STYLE") & "&nbsp;</TD>"

                    Case "FABRIC"
                        ' Fabric uses the same repeat rule and 12-character cut as the art number.
                        If UCase(PrevcolValue(J)) <> UCase(Drow("FABRIC")) Or blnNoSuppress Then
                            HTMstr = HTMstr + "<TD>" & Fontst & Strings.Left(Drow("FABRIC"), 12) & "&nbsp;</TD>"
                            PrevcolValue(J) = Drow("FABRIC")
                        Else
                            HTMstr = HTMstr + "<TD>&nbsp;</TD>"
                        End If
                    Case "COUNTS"
                        If ChkLstCol.CheckedItems.Contains("Counts") Then
                            HTMstr = HTMstr & "<TD>" & Fontst
                            Dim lstr As String = ""
                            ' Counts come from the first row of table FABRIC whose OrderId matches
                            ' this row's; a missing table or no match prints "X". The filter is
                            ' built by quoting the OrderId text.
                            If BookDs.Tables.Contains("FABRIC") Then
                                Dim foundR As DataRow() = BookDs.Tables("FABRIC").Select(" OrderId = '" & Drow("OrderId") & "'")
                                If foundR.Length > 0 Then
                                    lstr = lstr & foundR(0)("Counts") & "&nbsp;"
                                    ' Repeats are tracked in prevRecd rather than PrevcolValue,
                                    ' and the compared text includes the trailing "&nbsp;".
                                    If UCase(prevRecd) <> UCase(lstr) Or blnNoSuppress Then
                                        prevRecd = lstr
                                    Else
                                        lstr = "&nbsp;"
                                    End If
                                Else
                                    lstr = lstr + "X"
                                End If
                            Else
                                lstr = lstr + "X"
                            End If
                            HTMstr = HTMstr & Strings.Left(lstr, 12) & "&nbsp;</TD>"
                        End If
                    Case "WONO"
                        If ChkLstCol.CheckedItems.Contains("WoNo") Then
                            HTMstr = HTMstr + "<TD align = center>" & Fontst
                            Dim lstr As String = ""
                            If BookDs.Tables.Contains("WOQTY") Then
                                Dim foundR As DataRow() = BookDs.Tables("WOQTY").Select(" OrderId = '" & Drow("OrderId") & "'")
                                If foundR.Length > 0 Then

                                    ' All matching work orders are joined as number "/-" quantity,
                                    ' comma-separated: rows W1 with 100 and W2 with 50 give
                                    ' "W1/-100,W2/-50". This cell is not cut to 12 characters.
                                    For ij As Integer = 0 To UBound(foundR)
                                        If ij > 0 Then
                                            lstr = lstr + ","
                                        End If
                                        lstr = lstr & foundR(ij)("wono") & "/-" & foundR(ij)("WWoQty")
                                    Next
                                    ' The repeat check for this column uses the second-to-last
                                    ' PrevcolValue slot, not slot J.
                                    If UCase(PrevcolValue(UBound(PrevcolValue) - 1)) <> UCase(lstr) Or blnNoSuppress Then
                                        PrevcolValue(UBound(PrevcolValue) - 1) = lstr
                                    Else
                                        lstr = "&nbsp;"
                                    End If
                                Else
                                    lstr = lstr + "X"
                                End If
                            Else
                                lstr = lstr + "X"
                            End If
                            HTMstr = HTMstr & lstr & "&nbsp;</TD>"
                        End If
                    Case "FACTORY"
                        If ChkLstCol.CheckedItems.Contains("Factory") Then
                            HTMstr = HTMstr + "<TD align = center>" & Fontst
                            Dim lstr As String = ""
                            If BookDs.Tables.Contains("WOQTY") Then
                                Dim foundR As DataRow() = BookDs.Tables("WOQTY").Select(" OrderId = '" & Drow("OrderId") & "'")
                                If foundR.Length > 0 Then

                                    ' Factory names from every matching WOQTY row are joined with
                                    ' commas, and the joined text is cut to 12 characters when
                                    ' written.
                                    For ij As Integer = 0 To UBound(foundR)
                                        If ij > 0 Then
                                            lstr = lstr + ","
                                        End If
                                        lstr = lstr & foundR(ij)("accname")
                                    Next
                                    ' The repeat check for this column uses the last PrevcolValue
                                    ' slot.
                                    If UCase(PrevcolValue(UBound(PrevcolValue))) <> UCase(lstr) Or blnNoSuppress Then
                                        PrevcolValue(UBound(PrevcolValue)) = lstr
                                    Else
                                        lstr = "&nbsp;"
                                    End If
                                Else
                                    lstr = lstr + "X"
                                End If
                            Else
                                lstr = lstr + "X"
                            End If
                            HTMstr = HTMstr & Strings.Left(lstr, 12) & "&nbsp;</TD>"
                        End If
                    Case Else
                        ' Other columns (company, order number, buyer, season, garment and so on)
                        ' are read by their upper-cased key and blanked when equal, ignoring case,
                        ' to the last value shown in that column. Each column is checked on its
                        ' own, so a blank company cell does not mean the order number is blank
                        ' too.
                        If UCase(PrevcolValue(J)) <> UCase(Drow(UCase(FCol(J)))) Or blnNoSuppress Then
                            HTMstr = HTMstr & "<TD>" & Fontst & Strings.Left(Drow(UCase(FCol(J))), 12) & " &nbsp;</TD>"
                            PrevcolValue(J) = Drow(UCase(FCol(J)))
                        Else
                            HTMstr = HTMstr & "<TD>&nbsp;</TD>"
                        End If
                End Select
            Next
            HTMstr = HTMstr & "</TR>"
            PrevBuyer = Val(Drow("BUYERID"))
            Drow = Nothing
        Next

        ''FOR PRINTING GRAND TOTOAL
        Dim lDRow As DataRow
        ' The last-row lookup runs only after this count check, so an empty table is allowed.
        If BookDs.Tables(0).Rows.Count > 0 Then
            lDRow = BookDs.Tables(0).Rows(BookDs.Tables(0).Rows.Count - 1)
            HTMstr = HTMstr + ("<TR bordercolordark=White  bordercolorlight=Gray>")
            ' The totals are written in a fixed order after this blank span: quantity, cancel,
            ' hold, a blank for unit, ship, balance, a blank for currency, and the value total under
            ' the total-value column.
            HTMstr = HTMstr + "<TD COLSPAN = " & ctr.ToString & ">&nbsp;</TD>"
            ' Each total cell is written only when its column exists, in the same order as the QTY
            ' branch, so the totals sit under their headings.
            If BookDs.Tables(0).Columns.Contains("QTY") Then
                HTMstr = HTMstr + "<TD ALIGN = RIGHT><B>" & Fontst & SumOrderQty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
                HTMstr = HTMstr + "<TD ALIGN = RIGHT><B>" & FontsREd & SumCancelQty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
                HTMstr = HTMstr + "<TD ALIGN = RIGHT><B>" & FontsREd & SumHoldQty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("UNIT") Then
                HTMstr = HTMstr + "<TD>&nbsp;</TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
                HTMstr = HTMstr + "<TD ALIGN = RIGHT><B>" & Fontst & SumShipQty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("BALQTY") Then
                HTMstr = HTMstr + "<TD ALIGN = RIGHT><B>" & Fontst & SumBalQty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("CURR") Then
                HTMstr = HTMstr + "<TD>&nbsp;</TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("RATE") Then
                ' The blank cell sits under RATE and the rounded value total under TOTAL VALUE.
                HTMstr = HTMstr + "<TD ALIGN = RIGHT>&nbsp;</TD>"
                HTMstr = HTMstr + ("<TD align = right><b>" & Fontst & Format(Math.Round(SumItemValueGst, 2), "#0.00") & "</b></TD>")
            End If

            If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
                HTMstr = HTMstr + "<TD>&nbsp;</TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
                HTMstr = HTMstr + "<TD>&nbsp;</TD>"
            End If
            If ChkLstCol.CheckedItems.Contains("WoNo") Then
                HTMstr = HTMstr & "<TD>&nbsp;</TD>"
            End If
            If ChkLstCol.CheckedItems.Contains("Factory") Then
                HTMstr = HTMstr & "<TD>&nbsp;</TD>"
            End If
            HTMstr = HTMstr & "</TR>"

            ' The group sums are added to the grand sums and then cleared; since all rows form one
            ' group, the grand figures equal this row's figures.
            GrSumOrderQty += SumOrderQty
            GrSumShipQty += SumShipQty
            GrSumBalQty += SumBalQty
            GrSumCancelQty += SumCancelQty
            GrSumHoldQty += SumHoldQty

            SumOrderQty = 0
            SumItemValueGst = 0
            SumShipQty = 0
            SumBalQty = 0
            SumCancelQty = 0
            SumHoldQty = 0
            Array.Clear(PrevcolValue, 0, PrevcolValue.Length)
        End If


        lDRow = Nothing

        ' The grand-total row is written even when Tables(0) has no rows, and then shows zeros.
        ' Its value cell is left blank; only quantities are totalled here.
        HTMstr = HTMstr + ("<TR bordercolordark=White  bordercolorlight=Gray>")
        HTMstr = HTMstr + "<TD COLSPAN = " & ctr.ToString & ">&nbsp;</TD>"
        If BookDs.Tables(0).Columns.Contains("QTY") Then
            HTMstr = HTMstr + "<TD ALIGN = RIGHT><B>" & Fontst & GrSumOrderQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
            HTMstr = HTMstr + "<TD ALIGN = RIGHT><B>" & FontsREd & GrSumCancelQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
            HTMstr = HTMstr + "<TD ALIGN = RIGHT><B>" & FontsREd & GrSumHoldQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("UNIT") Then
            HTMstr = HTMstr + "<TD>&nbsp;</TD>"
        End If

        If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
            HTMstr = HTMstr + "<TD ALIGN = RIGHT><B>" & Fontst & GrSumShipQty.ToString & "</B></TD>"
        End If

        If BookDs.Tables(0).Columns.Contains("BALQTY") Then
            HTMstr = HTMstr + "<TD ALIGN = RIGHT><B>" & Fontst & GrSumBalQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("CURR") Then
            HTMstr = HTMstr + "<TD>&nbsp;</TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("RATE") Then
            HTMstr = HTMstr + "<TD ALIGN = RIGHT>&nbsp;</TD>"
            HTMstr = HTMstr + ("<TD align = right><b>&nbsp;</b></TD>")
        End If
        If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
            HTMstr = HTMstr + "<TD>&nbsp;</TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
            HTMstr = HTMstr + "<TD>&nbsp;</TD>"
        End If
        If ChkLstCol.CheckedItems.Contains("WoNo") Then
            HTMstr = HTMstr & "<TD>&nbsp;</TD>"
        End If
        If ChkLstCol.CheckedItems.Contains("Factory") Then
            HTMstr = HTMstr & "<TD>&nbsp;</TD>"
        End If
        HTMstr = HTMstr & "</TR>"

        SumOrderQty = 0
        SumItemValueGst = 0
        SumShipQty = 0
        SumBalQty = 0
        SumCancelQty = 0
        SumHoldQty = 0
        Array.Clear(PrevcolValue, 0, PrevcolValue.Length)
        prevArt = ""
        prevRecd = ""
        HTMstr = HTMstr + ("</TABLE>")
        HTMstr = HTMstr + ("</BODY></HTML>")
        ' Returns the whole HTML document, from the opening HTML tag to the closing one.
        Return HTMstr
    End Function

End Class
