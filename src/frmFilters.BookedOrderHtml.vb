' Builds a booked order report as one HTML string from table 0 of a DataSet, optional header
' label/value pairs, and the columns ticked in the form's ChkLstCol list. The report has a header
' strip, a column heading row, one row per data row, a subtotal row each time BUYERID changes, a
' subtotal for the last group and a grand total row. WoNo, Factory, Fabric and Counts cells are
' filled by looking up the WOQTY and FABRIC tables of the same DataSet by OrderId. A value that
' repeats down a column prints as a blank cell unless the form's blnNoSuppress flag is True.
Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Header is read from index 2 as label/value pairs, so elements 0 and 1 never print. Row cells
    ''' follow the column order of table 0, but the heading row uses a fixed order. The two line up
    ''' only when the query returns its columns in heading order. Rows must also come grouped by
    ''' BUYERID. Returns the whole document, from the opening HTML tag to the closing one.
    ''' </summary>
    Private Function PrintHtml(ByVal BookDs As DataSet, ByVal Header() As String) As String
        ' StrTagHdr is the normal cell font. StrTag adds red and is used for positive cancel and
        ' hold quantities and for their totals.
        Dim StrTagHdr As String = "<Font Face = verdana size = 1.4>"
        Dim StrTag As String = "<Font Face = verdana size = 1.4 Color=Red>"

        Dim StrBody As String
        Dim StrHead As String
        ' StrBody starts as Nothing, and VB string concatenation treats Nothing as an empty
        ' string, so this gives just the opening tags.
        StrBody += "<HTML><BODY>"

        ' Grand totals are fed from each group's subtotals when the group closes. No grand total
        ' of value is kept, so that cell stays blank in the last row.
        Dim TTLSO As Double = 0
        Dim TTLCAQty As Double = 0
        Dim TTLHOQty As Double = 0
        Dim TTLSHQty As Double = 0
        Dim TTLBAQty As Double = 0

        ' Per-buyer subtotals are zeroed each time a subtotal row is written.
        Dim SubTTLQty As Double = 0
        Dim SubTTLCAQty As Double = 0
        Dim SubTTLHOQty As Double = 0
        Dim SubTTLSHQty As Double = 0
        Dim SubTTLBAQty As Double = 0
        Dim SubTTLValue As Double = 0

        ' TTLColSpan is the width of the blank cell that pushes each total under the QTY heading.
        Dim TTLColSpan As Integer

        ' BuyerStr and CurrStr hold the last printed Counts and Fabric text. LastBuyer holds the
        ' last printed value for each column index. All three are cleared at each buyer break, so
        ' the first row of a group prints every value.
        Dim BuyerStr As String = ""
        Dim DtTab As DataRow()
        Dim i As Integer
        Dim j As Integer
        ' PreBuyer holds the previous row's BUYERID. It starts at 0, but the first row never
        ' closes a group.
        Dim PreBuyer As Integer
        Dim Ret As Integer
        Dim CurrStr As String
        Dim AvailRow As DataRow
        StrBody += "<H4 align = center> BOOKED ORDER REPORT </H4>"

        ' Any exception here is swallowed and the append below is skipped, so the report then has
        ' no header table at all. One such case is an odd number of elements after index 1: with
        ' UBound 2 or 6, Header(j+1) is out of range.
        Try
            If UBound(Header) > 1 Then
                StrHead += "<TABLE Align = center BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white WIDTH = 700>"
                ' Each table row shows Header(j) in bold beside Header(j+1). Header(j+2) and
                ' Header(j+3) are shown only when Header(j+3) exists. With UBound 4, the row shows
                ' elements 2 and 3 and then two blank cells, and element 4 is not shown. Every
                ' text is cut to 25 characters.
                For j = 2 To UBound(Header) Step 4
                    StrHead = StrHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    StrHead = StrHead & "<TD width = 25%><B>" & StrTagHdr & Strings.Left(Header(j), 25) & "</td>"
                    StrHead = StrHead & "<TD width = 25%>" & StrTagHdr & Strings.Left(Header(j + 1), 25) & "</td>"
                    If UBound(Header) > j + 2 Then
                        StrHead = StrHead & "<TD width = 25%><B>" & StrTagHdr & Strings.Left(Header(j + 2), 25) & "</td>"
                        StrHead = StrHead & "<TD width = 25%>" & StrTagHdr & Strings.Left(Header(j + 3), 25) & "</td>"
                    Else
                        StrHead = StrHead & "<TD width = 25%><B>&nbsp;</td>"
                        StrHead = StrHead & "<TD width = 25%><B>&nbsp;</td>"
                    End If
                    StrHead = StrHead & "</TR>"
                Next
                StrHead = StrHead & "</TABLE><BR>"
            End If
            StrBody = StrBody & StrHead
        Catch ex As Exception

        End Try

        ' The body table is 1000 wide, against 700 for the header strip above it.
        StrBody = StrBody & "<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white WIDTH = 1000>"

        StrBody = StrBody & "<TR bordercolordark=White  bordercolorlight=Gray>"
        ' The count starts at the number of checked items. Each heading placed right of QTY then
        ' takes one off, except BALQTY, which adds one. Example: 9 checked items, with CANCELQTY,
        ' SHIPQTY, CURR and RATE present and WoNo checked, give 9-1-1-1-1-1 = 4. If BALQTY is also
        ' present, the result is 5.
        TTLColSpan = ChkLstCol.CheckedItems.Count
        ' LastBuyer gets one slot per column of table 0, indexed like the columns. The ReDims
        ' below add one slot each for FACDELDT, WoNo and Factory. ReDim without Preserve drops
        ' contents, but nothing has been stored yet at that point. WoNo compares against the
        ' second-to-last slot and Factory against the last.
        Dim LastBuyer As String() = New String(BookDs.Tables(0).Columns.Count - 1) {}
        If BookDs.Tables(0).Columns.Contains("COMPANY") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "COMPANY</B></TD>"
        If BookDs.Tables(0).Columns.Contains("IPONO") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "IPONO</B></TD>"
        If BookDs.Tables(0).Columns.Contains("ORDERNO") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "ORDERNO</B></TD>"
        If BookDs.Tables(0).Columns.Contains("ORDERDT") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "ORDERDT</B></TD>"
        If BookDs.Tables(0).Columns.Contains("Merchant") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "Merchant</B></TD>"
        ' The BSHCODE column is shown under the heading BUYER.
        If BookDs.Tables(0).Columns.Contains("BSHCODE") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "BUYER</B></TD>"
        If BookDs.Tables(0).Columns.Contains("SEASON") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "SEASON</B></TD>"
        If BookDs.Tables(0).Columns.Contains("STYLE") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "STYLE</B></TD>"
        If BookDs.Tables(0).Columns.Contains("ARTNO") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "ARTNO</B></TD>"
        If BookDs.Tables(0).Columns.Contains("GARMENT") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "GARMENT</B></TD>"

        ' Fabric and Counts depend on ChkLstCol rather than on table 0, because their values come
        ' from the FABRIC table.
        If ChkLstCol.CheckedItems.Contains("Fabric") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "FABRIC</B></TD>"
        If ChkLstCol.CheckedItems.Contains("Counts") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "COUNTS</B></TD>"
        If BookDs.Tables(0).Columns.Contains("COLOR") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "COLOR</B></TD>"

        If BookDs.Tables(0).Columns.Contains("COUNTRY") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "COUNTRY</B></TD>"
        If BookDs.Tables(0).Columns.Contains("DEST") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "DEST</B></TD>"
        If BookDs.Tables(0).Columns.Contains("SHIPMODE") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "SHIPMODE</B></TD>"
        If BookDs.Tables(0).Columns.Contains("UNIT") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "UNIT</B></TD>"
        ' The QTY heading is always written. The cells from CANCELQTY onward are produced only
        ' while handling a QTY column, so a table without QTY gets this heading but no quantity
        ' cells.
        StrBody = StrBody & "<TD><B>" & StrTagHdr & "QTY</TD>"
        ' Each heading right of QTY reduces the blank span of the total rows by one, so the totals
        ' land under their headings.
        If BookDs.Tables(0).Columns.Contains("CANCELQTY") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "CANCELQTY</B></TD>" : TTLColSpan = TTLColSpan - 1
        If BookDs.Tables(0).Columns.Contains("HOLDQTY") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "HOLDQTY</B></TD>" : TTLColSpan = TTLColSpan - 1
        If BookDs.Tables(0).Columns.Contains("SHIPQTY") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "SHIPQTY</B></TD>" : TTLColSpan = TTLColSpan - 1
        If BookDs.Tables(0).Columns.Contains("BALQTY") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "BALQTY</B></TD>" : TTLColSpan = TTLColSpan + 1
        If BookDs.Tables(0).Columns.Contains("CURR") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "CURR</B></TD>" : TTLColSpan = TTLColSpan - 1
        If BookDs.Tables(0).Columns.Contains("RATE") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "RATE</B></TD>" : TTLColSpan = TTLColSpan - 1
        ' RATE also brings a TOTALVALUE heading, and it does not change TTLColSpan. A table with
        ' RATE must carry TotalValue, because each row reads that value below.
        If BookDs.Tables(0).Columns.Contains("RATE") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "TOTALVALUE</B></TD>"

        If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "SHIP Dt</B></TD>" : TTLColSpan = TTLColSpan - 1
        If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "DEL Dt</B></TD>" : TTLColSpan = TTLColSpan - 1 : ReDim LastBuyer(UBound(LastBuyer) + 1)
        If ChkLstCol.CheckedItems.Contains("WoNo") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "WONO</B></TD>" : TTLColSpan = TTLColSpan - 1 : ReDim LastBuyer(UBound(LastBuyer) + 1)
        If ChkLstCol.CheckedItems.Contains("Factory") = True Then StrBody = StrBody & "<TD><B>" & StrTagHdr & "FACTORY</B></TD>" : TTLColSpan = TTLColSpan - 1 : ReDim LastBuyer(UBound(LastBuyer) + 1)
        StrBody = StrBody & "</TR>"

        StrBody = StrBody & "<TR bordercolordark=White  bordercolorlight=Gray>"
        For i = 0 To BookDs.Tables(0).Rows.Count - 1
            AvailRow = BookDs.Tables(0).Rows(i)
            ' A change of BUYERID closes the previous group. The subtotal row is written,
            ' subtotals are added into the grand totals and zeroed, and the repeat memory is
            ' cleared. If a buyer's rows are split into two runs, that buyer gets two subtotal
            ' rows.
            If PreBuyer <> Val(AvailRow("BUYERID")) And i > 0 Then
                StrBody = StrBody & "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' The blank span sits under every heading left of QTY, so the QTY subtotal lines
                ' up under QTY.
                StrBody = StrBody & "<TD COLSPAN = " & TTLColSpan.ToString() & ">&nbsp;</TD>"
                StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTagHdr & SubTTLQty.ToString() & "</B></TD>"
                If BookDs.Tables(0).Columns.Contains("CANCELQTY") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTag & SubTTLCAQty.ToString() & "</B></TD>"
                If BookDs.Tables(0).Columns.Contains("HOLDQTY") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTag & SubTTLHOQty.ToString() & "</B></TD>"
                If BookDs.Tables(0).Columns.Contains("SHIPQTY") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTagHdr & SubTTLSHQty.ToString() & "</B></TD>"
                If BookDs.Tables(0).Columns.Contains("BALQTY") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTagHdr & SubTTLBAQty.ToString() & "</B></TD>"
                If BookDs.Tables(0).Columns.Contains("CURR") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
                ' The value subtotal is rounded to two places and formatted "#0.00", so 1234.567
                ' prints as 1234.57 and 5 prints as 5.00. The empty cell before it sits under
                ' RATE.
                If BookDs.Tables(0).Columns.Contains("RATE") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT>&nbsp;</TD><TD align = right><b>" & StrTagHdr & Format(Math.Round(SubTTLValue, 2), "#0.00") & "</b></TD>"
                If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
                If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
                If ChkLstCol.CheckedItems.Contains("WoNo") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
                If ChkLstCol.CheckedItems.Contains("Factory") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
                StrBody = StrBody & "</TR>"
                TTLSO += SubTTLQty
                TTLCAQty += SubTTLCAQty
                TTLHOQty += SubTTLHOQty
                TTLSHQty += SubTTLSHQty
                TTLBAQty += SubTTLBAQty
                SubTTLQty = 0
                SubTTLValue = 0
                SubTTLCAQty = 0
                SubTTLHOQty = 0
                SubTTLSHQty = 0
                SubTTLBAQty = 0
                ' Clearing LastBuyer forces the first row of the next buyer to print every value
                ' instead of blanks.
                Array.Clear(LastBuyer, 0, LastBuyer.Length)
                CurrStr = ""
                BuyerStr = ""
            End If
            StrBody = StrBody & "<TR bordercolordark=White  bordercolorlight=Gray>"
            ' Cells come from walking the columns of table 0 in order. For each uppercase column
            ' name, the Select decides whether the column prints one cell, nothing, or a run of
            ' cells.
            For j = 0 To BookDs.Tables(0).Columns.Count - 1
                Select Case UCase(BookDs.Tables(0).Columns(j).ColumnName)
                    ' Every heading right of QTY is filled here in heading order, wherever those
                    ' columns sit in the table. Their own cases below print nothing, so nothing is
                    ' written twice.
                    Case "QTY"
                        StrBody = StrBody & "<TD ALIGN = RIGHT>" & StrTagHdr & AvailRow.Item(j) & "</TD>"
                        If BookDs.Tables(0).Columns.Contains("CANCELQTY") = True Then
                            ' A positive cancel quantity prints in red, and zero or negative
                            ' prints in the normal font. Every value, negative ones included, goes
                            ' into the subtotal. Hold quantities below follow the same rule.
                            If Val(AvailRow("CANCELQTY")) > 0 Then
                                StrBody = StrBody & "<TD align = right>" & StrTag & Val(AvailRow("CANCELQTY")) & "</TD>"
                            Else
                                StrBody = StrBody & "<TD align = right>" & StrTagHdr & Val(AvailRow("CANCELQTY")) & "</TD>"
                            End If
                            SubTTLCAQty += Val(AvailRow("CANCELQTY"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("HOLDQTY") = True Then
                            If Val(AvailRow("HOLDQTY")) > 0 Then
                                StrBody = StrBody & "<TD align = right>" & StrTag & Val(AvailRow("HOLDQTY")) & "</TD>"
                            Else
                                StrBody = StrBody & "<TD align = right>" & StrTagHdr & Val(AvailRow("HOLDQTY")) & "</TD>"
                            End If
                            SubTTLHOQty += Val(AvailRow("HOLDQTY"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("SHIPQTY") = True Then
                            StrBody = StrBody & "<TD align = right>" & StrTagHdr & Val(AvailRow("SHIPQTY")) & "</TD>"
                            SubTTLSHQty += Val(AvailRow("SHIPQTY"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("BALQTY") = True Then
                            StrBody = StrBody & "<TD align = right>" & StrTagHdr & Val(AvailRow("BALQTY")) & "</TD>"
                            ' Only positive balances count toward the subtotal. Balances 50 and
                            ' -10 both print, but the subtotal adds only 50.
                            If Val(AvailRow("BALQTY")) > 0 Then SubTTLBAQty += Val(AvailRow("BALQTY"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("CURR") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT>" & StrTagHdr & AvailRow.Item("Curr") & "</TD>"
                        ' TotalValue prints with two decimals and is added to SubTTLValue
                        ' unrounded. Rounding happens only when the subtotal prints.
                        If BookDs.Tables(0).Columns.Contains("RATE") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT>" & StrTagHdr & AvailRow.Item("Rate") & "</TD>" : StrBody = StrBody & "<TD ALIGN = RIGHT>" & StrTagHdr & Format(Val(AvailRow("TotalValue")), "#0.00") & "</TD>" : SubTTLValue = SubTTLValue + Val(AvailRow("TotalValue"))
                        ' Ship and delivery dates always print and are never blanked as repeats.
                        If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then
                            If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then StrBody = StrBody & "<TD ALIGN = Center>" & StrTagHdr & AvailRow.Item("SHIPDATE") & "</TD>"
                            LastBuyer(j) = AvailRow("SHIPDATE")
                        Else
                            If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then StrBody = StrBody & "<TD ALIGN = Center>" & StrTagHdr & "-</TD>"
                        End If
                        If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then
                            ' An empty FACDELDT prints as "-". This includes DBNull, whose
                            ' ToString is empty.
                            If AvailRow.Item("FACDELDT").ToString().Length > 0 Then
                                If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then StrBody = StrBody & "<TD ALIGN = Center>" & StrTagHdr & AvailRow.Item("FACDELDT") & "</TD>"
                                LastBuyer(j) = AvailRow("FACDELDT")
                            Else
                                If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then StrBody = StrBody & "<TD ALIGN = Center>" & StrTagHdr & "-</TD>"

                            End If
                        End If
                        ' Val reads the leading number of the QTY value, so "12 pcs" adds 12 and
                        ' text with no leading digits adds 0.
                        SubTTLQty += Val(AvailRow.Item(j))
                        If ChkLstCol.CheckedItems.Contains("WoNo") = True Then
                            StrBody = StrBody & "<TD align = center>" & StrTagHdr
                            Dim wo As String = ""
                            If BookDs.Tables.Contains("WOQTY") = True Then
                                ' WOQTY rows are matched by OrderId quoted as text. The wono
                                ' values of all matches are joined with commas in the order Select
                                ' returns them, so W1 and W2 give "W1,W2".
                                DtTab = BookDs.Tables("WOQTY").Select(" OrderId = '" & AvailRow("OrderId") & "'")
                                If DtTab.Length > 0 Then
                                    For Ret = 0 To UBound(DtTab)
                                        If Ret > 0 Then wo = wo & ","
                                        wo = wo & DtTab(Ret)("wono")
                                    Next

                                    ' The joined list is blanked when it equals the list from the
                                    ' previous row, ignoring case, unless blnNoSuppress is True.
                                    ' "X" marks a missing WOQTY table or no matching row, and it
                                    ' is never blanked.
                                    If UCase(LastBuyer(UBound(LastBuyer) - 1)) <> UCase(wo) Or blnNoSuppress = True Then
                                        LastBuyer(UBound(LastBuyer) - 1) = wo
                                    Else
                                        wo = "&nbsp;"
                                    End If
                                Else
                                    wo = wo & "X"
                                End If
                            Else
                                wo = wo & "X"
                            End If
                            StrBody = StrBody & wo & "</TD>"
                        End If
                        If ChkLstCol.CheckedItems.Contains("Factory") = True Then
                            StrBody = StrBody & "<TD align = center>" & StrTagHdr
                            Dim wo As String = ""
                            If BookDs.Tables.Contains("WOQTY") = True Then
                                ' Factory uses the same WOQTY matches but joins accname. Repeats
                                ' are checked against the last LastBuyer slot.
                                DtTab = BookDs.Tables("WOQTY").Select(" OrderId = '" & AvailRow("OrderId") & "'")

                                If DtTab.Length > 0 Then
                                    For Ret = 0 To UBound(DtTab)
                                        If Ret > 0 Then wo = wo & ","
                                        wo = wo & DtTab(Ret)("accname")
                                    Next

                                    If UCase(LastBuyer(UBound(LastBuyer))) <> UCase(wo) Or blnNoSuppress = True Then
                                        LastBuyer(UBound(LastBuyer)) = wo
                                    Else
                                        wo = "&nbsp;"
                                    End If
                                Else
                                    wo = wo & "X"
                                End If
                            Else
                                wo = wo & "X"
                            End If
                            ' Only the first 12 characters of the factory names are kept.
                            StrBody = StrBody & Strings.Left(wo, 12) & "</TD>"
                        End If
                    ' These columns print nothing here. CURR through FACDELDT were already written
                    ' under QTY, and BUYERID and ORDERID serve only as lookup and grouping keys.
                    Case "CURR", "RATE", "TOTALVALUE", "SHIPDATE", "FACDELDT", "BUYERID", "ORDERID"
                    Case "COLOR"
                        ' Fabric and Counts come from the first FABRIC row matching both OrderId
                        ' and Color. They print X when the table or a match is missing. Fabric
                        ' repeats are checked against CurrStr and Counts against BuyerStr. The
                        ' appended &nbsp; counts toward the 12 characters kept.
                        If ChkLstCol.CheckedItems.Contains("Fabric") = True Then
                            StrBody = StrBody & "<TD>" & StrTagHdr
                            Dim wo As String = ""
                            If BookDs.Tables.Contains("FABRIC") = True Then
                                DtTab = BookDs.Tables("FABRIC").Select(" OrderId = '" & AvailRow("OrderId") & "' and Color = '" & Replace(AvailRow("Color").ToString(), "'", "''") & "'")
                                If DtTab.Length > 0 Then
                                    wo = wo & DtTab(0)("WeavenType") & "&nbsp;"
                                    If UCase(CurrStr) <> UCase(wo) Or blnNoSuppress = True Then
                                        CurrStr = wo
                                    Else
                                        wo = "&nbsp;"
                                    End If
                                Else
                                    wo = wo & "X"
                                End If
                            Else
                                wo = wo & "X"
                            End If
                            StrBody = StrBody & Strings.Left(wo, 12) & "</TD>"
                        End If
                        If ChkLstCol.CheckedItems.Contains("Counts") = True Then
                            StrBody = StrBody & "<TD>" & StrTagHdr
                            Dim wo As String = ""
                            If BookDs.Tables.Contains("FABRIC") = True Then
                                DtTab = BookDs.Tables("FABRIC").Select(" OrderId = '" & AvailRow("OrderId") & "' and Color = '" & Replace(AvailRow("Color").ToString(), "'", "''") & "'")
                                If DtTab.Length > 0 Then
                                    wo = wo & DtTab(0)("Counts") & "&nbsp;"
                                    If UCase(BuyerStr) <> UCase(wo) Or blnNoSuppress = True Then
                                        BuyerStr = wo
                                    Else
                                        wo = "&nbsp;"
                                    End If
                                Else
                                    wo = wo & "X"
                                End If
                            Else
                                wo = wo & "X"
                            End If
                            StrBody = StrBody & Strings.Left(wo, 12) & "</TD>"
                        End If
                        ' The color prints after Fabric and Counts, which matches the heading
                        ' order. It is blanked when it equals the previous color, ignoring case.
                        ' Unlike other text, it is not cut to 12 characters.
                        If UCase(LastBuyer(j)) <> UCase(AvailRow.Item(j)) Or blnNoSuppress = True Then
                            StrBody = StrBody & "<TD>" & StrTagHdr & AvailRow.Item(j) & "</TD>"
                            LastBuyer(j) = AvailRow.Item(j)
                        Else
                            StrBody = StrBody & "<TD>&nbsp;</TD>"
                        End If
                    ' These were already written in the QTY case.
                    Case "CANCELQTY", "HOLDQTY", "SHIPQTY", "BALQTY"
                    Case Else
                        ' Any other column prints its value cut to 12 characters. It is blanked
                        ' when it matches the previous row's value, ignoring case, so COMPANY
                        ' "ABC" followed by "abc" shows the second as blank. The comparison uses
                        ' the full value, not the cut one.
                        If UCase(LastBuyer(j)) <> UCase(AvailRow.Item(j)) Or blnNoSuppress = True Then
                            StrBody = StrBody & "<TD>" & StrTagHdr & Strings.Left(AvailRow.Item(j), 12) & "</TD>"
                            LastBuyer(j) = AvailRow.Item(j)
                        Else
                            StrBody = StrBody & "<TD>&nbsp;</TD>"
                        End If
                End Select
            Next
            StrBody = StrBody & "</TR>"
            ' Val returns a Double, and storing it in the Integer PreBuyer rounds it. A BUYERID of
            ' 2.5 is stored as 2, and the next row, comparing 2 against 2.5, would open a new
            ' group.
            PreBuyer = Val(AvailRow("BUYERID"))
            AvailRow = Nothing
        Next

        Dim RepLastRow As DataRow
        ' The last group has no following buyer change, so its subtotal is written here. With no
        ' rows this block is skipped, and the grand total shows zeros.
        If BookDs.Tables(0).Rows.Count > 0 Then
            RepLastRow = BookDs.Tables(0).Rows(BookDs.Tables(0).Rows.Count - 1)
            StrBody = StrBody & "<TR bordercolordark=White  bordercolorlight=Gray>"
            StrBody = StrBody & "<TD COLSPAN = " & TTLColSpan.ToString() & ">&nbsp;</TD>"
            StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTagHdr & SubTTLQty.ToString() & "</B></TD>"
            If BookDs.Tables(0).Columns.Contains("CANCELQTY") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTag & SubTTLCAQty.ToString() & "</B></TD>"
            If BookDs.Tables(0).Columns.Contains("HOLDQTY") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTag & SubTTLHOQty.ToString() & "</B></TD>"
            If BookDs.Tables(0).Columns.Contains("SHIPQTY") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTagHdr & SubTTLSHQty.ToString() & "</B></TD>"
            If BookDs.Tables(0).Columns.Contains("BALQTY") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTagHdr & SubTTLBAQty.ToString() & "</B></TD>"
            If BookDs.Tables(0).Columns.Contains("CURR") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
            If BookDs.Tables(0).Columns.Contains("RATE") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT>&nbsp;</TD><TD align = right><b>" & StrTagHdr & Format(Math.Round(SubTTLValue, 2), "#0.00") & "</b></TD>"

            If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
            If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
            If ChkLstCol.CheckedItems.Contains("WoNo") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
            If ChkLstCol.CheckedItems.Contains("Factory") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
            StrBody = StrBody & "</TR>"
            ' The last group is folded into the grand totals before they print.
            TTLSO += SubTTLQty
            TTLCAQty += SubTTLCAQty
            TTLHOQty += SubTTLHOQty
            TTLSHQty += SubTTLSHQty
            TTLBAQty += SubTTLBAQty
            SubTTLQty = 0
            SubTTLValue = 0
            SubTTLHOQty = 0
            SubTTLSHQty = 0
            SubTTLBAQty = 0
            Array.Clear(LastBuyer, 0, LastBuyer.Length)

        End If
        RepLastRow = Nothing

        'Grand Total
        StrBody = StrBody & "<TR bordercolordark=White  bordercolorlight=Gray>"
        ' The grand total row repeats the subtotal layout with the same blank span. Its value cell
        ' stays blank because no value total is kept.
        StrBody = StrBody & "<TD COLSPAN = " & TTLColSpan.ToString() & ">&nbsp;</TD>"
        StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTagHdr & TTLSO.ToString() & "</B></TD>"
        If BookDs.Tables(0).Columns.Contains("CANCELQTY") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTag & TTLCAQty.ToString() & "</B></TD>"
        If BookDs.Tables(0).Columns.Contains("HOLDQTY") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTag & TTLHOQty.ToString() & "</B></TD>"
        If BookDs.Tables(0).Columns.Contains("SHIPQTY") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTagHdr & TTLSHQty.ToString() & "</B></TD>"
        If BookDs.Tables(0).Columns.Contains("BALQTY") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT><B>" & StrTagHdr & TTLBAQty.ToString() & "</B></TD>"
        If BookDs.Tables(0).Columns.Contains("CURR") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
        If BookDs.Tables(0).Columns.Contains("RATE") = True Then StrBody = StrBody & "<TD ALIGN = RIGHT>&nbsp;</TD><TD align = right><b>&nbsp;</b></TD>"
        If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
        If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
        If ChkLstCol.CheckedItems.Contains("WoNo") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
        If ChkLstCol.CheckedItems.Contains("Factory") = True Then StrBody = StrBody & "<TD>&nbsp;</TD>"
        StrBody = StrBody & "</TR>"
        SubTTLQty = 0
        SubTTLValue = 0
        TTLCAQty = 0
        TTLHOQty = 0
        TTLSHQty = 0
        TTLBAQty = 0

        Array.Clear(LastBuyer, 0, LastBuyer.Length)
        ' These resets touch only locals that go out of scope when the function returns.
        CurrStr = ""
        BuyerStr = ""
        StrBody = StrBody & "</TABLE>"
        StrBody = StrBody & "</BODY></HTML>"

        ' The caller gets the whole document as one string, and nothing is written anywhere else
        ' here.
        Return StrBody

    End Function

End Class
