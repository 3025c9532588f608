' Builds the booked-order report as one HTML string from the first table of a DataSet, also
' reading the WOQTY and FABRIC tables for work order, factory, fabric and counts cells. A
' label/value header block comes first. Column headings follow, chosen by which columns the table
' holds and which items are checked in ChkLstCol. Then there is one row per data row, grouped by
' BUYERID, with a subtotal row at each change of buyer and a grand total row at the end. Within a
' buyer group, repeated values in a column are blanked unless blnNoSuppress is True, so rows
' sorted by buyer give one subtotal and one run of blanked repeats per buyer.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each data row writes its cells in the order of the table's columns, while the headings use
    ''' the fixed order below. The report lines up only when the columns of BookDs.Tables(0) come in
    ''' that same order. Header entries at indexes 0 and 1 are never printed.
    ''' </summary>
    Private Function PrintHtml(ByVal BookDs As DataSet, ByVal Header() As String) As String
        Dim htmlStr As String
        Dim f As String
        Dim d As String
        Dim NoOfCols As Integer
        ' Grand totals across all buyer groups; each group's subtotal is added in when its
        ' subtotal row is written.
        Dim dblFinalCanQty As Double
        Dim dblFinalHoldQty As Double
        Dim dblFinalQty As Double
        Dim dblFinalShipQty As Double
        Dim dblFinalBalqty As Double
        ' Running subtotals for the current buyer group, set back to zero after each subtotal row.
        Dim dblqty As Double
        Dim dblCanQty As Double
        Dim dblHoldQty As Double
        Dim dblShpdQty As Double
        Dim dblValue As Double
        Dim dblbalqty As Double
        Dim varj As Integer
        ' Scratch text for each looked-up cell (work orders, factories, fabric, counts); it is
        ' cleared before every use.
        Dim WoStr As String
        Dim aryDtls() As DataRow
        Dim SpanHeaderStr As String
        ' Font wrapper put in front of every cell. SpanHeaderStr1 is its red variant, used for
        ' cancel and hold quantities above zero and for their totals.
        SpanHeaderStr = "<Font Face = verdana size = 1.4>"
        Dim SpanHeaderStr1 As String
        SpanHeaderStr1 = "<Font Face = verdana size = 1.4 Color=Red>"
        htmlStr = htmlStr + "<HTML><BODY>"
        htmlStr = htmlStr + "<H4 align = center> BOOKED ORDER REPORT </H4>"
        Dim HeaderDetStr As String

        'Header
        Try
            ' Entries go four to a table row as label, value, label, value, starting at index 2.
            ' For UBound 5 the one row shows Header(2) to Header(5). For UBound 3 the second pair
            ' becomes two blank cells. Every entry is cut to 25 characters.
            If UBound(Header) > 1 Then
                HeaderDetStr = HeaderDetStr + "<TABLE Align = center BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white WIDTH = 700>"
                For i As Integer = 2 To UBound(Header) Step 4
                    HeaderDetStr = HeaderDetStr + "<TR bordercolordark=White  bordercolorlight=Gray>"
                    HeaderDetStr = HeaderDetStr + "<TD width = 25%><B>" & SpanHeaderStr & Microsoft.VisualBasic.Left(Header(i), 25) & "</td>"
                    HeaderDetStr = HeaderDetStr + "<TD width = 25%>" & SpanHeaderStr & Microsoft.VisualBasic.Left(Header(i + 1), 25) & "</td>"
                    If UBound(Header) > i + 2 Then
                        HeaderDetStr = HeaderDetStr + "<TD width = 25%><B>" & SpanHeaderStr & Microsoft.VisualBasic.Left(Header(i + 2), 25) & "</td>"
                        HeaderDetStr = HeaderDetStr + "<TD width = 25%>" & SpanHeaderStr & Microsoft.VisualBasic.Left(Header(i + 3), 25) & "</td>"
                    Else
                        HeaderDetStr = HeaderDetStr + "<TD width = 25%><B>" & "&nbsp;" & "</td>"
                        HeaderDetStr = HeaderDetStr + "<TD width = 25%><B>" & "&nbsp;" & "</td>"
                    End If
                    HeaderDetStr = HeaderDetStr + "</TR>"
                Next
                HeaderDetStr = HeaderDetStr + "</TABLE><BR>"
            End If
            ' This append is inside the Try. Any failure while building the header, such as a
            ' Nothing Header array making UBound throw, drops the whole header table and the
            ' report carries on without it.
            htmlStr = htmlStr + HeaderDetStr
        Catch ex As Exception

        End Try
        '-------------------------

        'Column Headings
        htmlStr = htmlStr + "<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white WIDTH = 1000>"
        htmlStr = htmlStr + "<TR bordercolordark=White  bordercolorlight=Gray>"

        ' NoOfCols becomes the COLSPAN of the blank cell in front of each total, so the totals sit
        ' under QTY. It starts at the checked item count and loses one for each quantity,
        ' currency, rate, date, WoNo or Factory column shown. For example, 12 checked items with
        ' CANCELQTY, SHIPQTY, RATE and WoNo shown leave 8.
        NoOfCols = ChkLstCol.CheckedItems.Count
        ' Holds the last value printed in each table column, so repeats can be blanked. FACDELDT,
        ' WoNo and Factory each add one slot. ReDim without Preserve is harmless here because
        ' nothing is stored yet. WoNo tracks its text in the next-to-last slot and Factory in the
        ' last.
        Dim Arr(BookDs.Tables(0).Columns.Count - 1) As String

        If BookDs.Tables(0).Columns.Contains("COMPANY") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "COMPANY" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("IPONO") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "IPONO" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("ORDERNO") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "ORDERNO" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("ORDERDT") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "ORDERDT" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("Merchant") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "Merchant" & "</B></TD>"
        End If
        ' The BSHCODE column is shown under the heading BUYER.
        If BookDs.Tables(0).Columns.Contains("BSHCODE") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "BUYER" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("SEASON") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "SEASON" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("STYLE") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "STYLE" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("ARTNO") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "ARTNO" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("GARMENT") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "GARMENT" & "</B></TD>"
        End If
        ' Fabric and Counts come from the FABRIC table, not the main table, so only the checkbox
        ' decides them; in each row their cells are written just before the COLOR cell.
        If ChkLstCol.CheckedItems.Contains("Fabric") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "FABRIC" & "</B></TD>"
        End If
        If ChkLstCol.CheckedItems.Contains("Counts") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "COUNTS" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("COLOR") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "COLOR" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("COUNTRY") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "COUNTRY" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("DEST") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "DEST" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("SHIPMODE") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "SHIPMODE" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("UNIT") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "UNIT" & "</B></TD>"
        End If
        ' The QTY heading is always written. The row cell for QTY, and for every quantity, value,
        ' date, WoNo and Factory cell after it, is written inside the QTY case below.
        htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "QTY" & "</TD>"
        If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "CANCELQTY" & "</B></TD>"
            NoOfCols = NoOfCols - 1
        End If
        If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "HOLDQTY" & "</B></TD>"
            NoOfCols = NoOfCols - 1
        End If
        If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "SHIPQTY" & "</B></TD>"
            NoOfCols = NoOfCols - 1
        End If
        If BookDs.Tables(0).Columns.Contains("BALQTY") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "BALQTY" & "</B></TD>"
            NoOfCols = NoOfCols - 1
        End If
        If BookDs.Tables(0).Columns.Contains("CURR") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "CURR" & "</B></TD>"
            NoOfCols = NoOfCols - 1
        End If
        If BookDs.Tables(0).Columns.Contains("RATE") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "RATE" & "</B></TD>"
            NoOfCols = NoOfCols - 1
        End If
        ' TOTALVALUE has no check of its own. It is shown whenever RATE is, rows read
        ' dr("TotalValue") under the same test, and it does not reduce NoOfCols.
        If BookDs.Tables(0).Columns.Contains("RATE") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "TOTALVALUE" & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "SHIP Dt" & "</B></TD>"
            NoOfCols = NoOfCols - 1
        End If
        If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "DEL Dt" & "</B></TD>"
            NoOfCols = NoOfCols - 1
            ' One extra tracking slot per optional trailing column; see the Arr declaration.
            ReDim Arr(UBound(Arr) + 1)
        End If
        If ChkLstCol.CheckedItems.Contains("WoNo") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "WONO" & "</B></TD>"
            NoOfCols = NoOfCols - 1
            ReDim Arr(UBound(Arr) + 1)
        End If
        If ChkLstCol.CheckedItems.Contains("Factory") Then
            htmlStr = htmlStr + "<TD><B>" & SpanHeaderStr & "FACTORY" & "</B></TD>"
            NoOfCols = NoOfCols - 1
            ReDim Arr(UBound(Arr) + 1)
        End If
        htmlStr = htmlStr + "</TR>"

        'Row Allotment

        htmlStr = htmlStr + "<TR bordercolordark=White  bordercolorlight=Gray>"
        ' Starts at 0; the i > 0 test below keeps a subtotal from being written before the first
        ' row.
        Dim PreviousBuyerId As Integer

        For i As Integer = 0 To BookDs.Tables(0).Rows.Count - 1
            Dim dr As DataRow
            dr = BookDs.Tables(0).Rows(i)
            ' A change of BUYERID closes the previous group. With ids 7, 7, 9, the subtotal for
            ' the two rows of 7 is written just before the row of 9. The group of 9 is closed
            ' after the loop.
            If PreviousBuyerId <> Val(dr("BUYERID")) And i > 0 Then
                htmlStr = htmlStr + "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' A blank cell across the descriptive columns, then one cell per total in the same
                ' order as the headings from QTY onward.
                htmlStr = htmlStr + "<TD COLSPAN = " & NoOfCols.ToString() & ">" & "&nbsp;" & "</TD>"
                htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr & dblqty.ToString & "</B></TD>"
                If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
                    htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr1 & dblCanQty.ToString & "</B></TD>"
                End If
                If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
                    htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr1 & dblHoldQty.ToString & "</B></TD>"
                End If
                If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
                    htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr & dblShpdQty.ToString & "</B></TD>"
                End If
                If BookDs.Tables(0).Columns.Contains("BALQTY") Then
                    htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr & dblbalqty.ToString & "</B></TD>"
                End If
                If BookDs.Tables(0).Columns.Contains("CURR") Then
                    htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
                End If
                If BookDs.Tables(0).Columns.Contains("RATE") Then
                    ' Two cells: a blank under RATE and the group value under TOTALVALUE, rounded
                    ' to two places, so 1234.567 shows as 1234.57.
                    htmlStr = htmlStr + "<TD ALIGN = RIGHT>&nbsp;</TD><TD align = right><b>" & SpanHeaderStr & Format(Math.Round(dblValue, 2), "#0.00") & "</b></TD>"
                End If
                If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
                    htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
                End If
                If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
                    htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
                End If
                If ChkLstCol.CheckedItems.Contains("WoNo") Then
                    htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
                End If
                If ChkLstCol.CheckedItems.Contains("Factory") Then
                    htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
                End If
                htmlStr = htmlStr + "</TR>"
                ' Group quantities are added into the grand totals before being cleared; the value
                ' total has no grand counterpart.
                dblFinalQty = dblFinalQty + dblqty
                dblFinalCanQty = dblFinalCanQty + dblCanQty
                dblFinalHoldQty = dblFinalHoldQty + dblHoldQty
                dblFinalShipQty = dblFinalShipQty + dblShpdQty
                dblFinalBalqty = dblFinalBalqty + dblbalqty

                dblqty = 0
                dblValue = 0
                dblCanQty = 0
                dblHoldQty = 0
                dblShpdQty = 0
                dblbalqty = 0
                ' Clearing the last-printed values and the fabric and counts memory makes the
                ' first row of the next buyer show every value in full.
                Array.Clear(Arr, 0, Arr.Length())
                f = ""
                d = ""
            End If

            htmlStr = htmlStr + "<TR bordercolordark=White  bordercolorlight=Gray>"
            For col As Integer = 0 To BookDs.Tables(0).Columns.Count - 1
                ' Matching on the upper-cased name makes column name case irrelevant. Only the
                ' QTY, COLOR and Case Else branches write cells; the others are written inside QTY
                ' or not shown.
                Select Case UCase(BookDs.Tables(0).Columns(col).ColumnName)
                    Case "QTY"
                        ' QTY is printed as stored; it goes through Val only for the subtotal.
                        htmlStr = htmlStr & "<TD ALIGN = RIGHT>" & SpanHeaderStr & dr(col) & "</TD>"
                        If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
                            ' Cancel and hold amounts above zero are printed in red; zero or
                            ' negative use the normal font.
                            If Val(dr("CANCELQTY")) > 0 Then
                                htmlStr = htmlStr + "<TD align = right>" & SpanHeaderStr1 & Val(dr("CANCELQTY")) & "</TD>"
                            Else
                                htmlStr = htmlStr + "<TD align = right>" & SpanHeaderStr & Val(dr("CANCELQTY")) & "</TD>"
                            End If
                            dblCanQty = dblCanQty + Val(dr("CANCELQTY"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
                            If Val(dr("HOLDQTY")) > 0 Then
                                htmlStr = htmlStr + "<TD align = right>" & SpanHeaderStr1 & Val(dr("HOLDQTY")) & "</TD>"
                            Else
                                htmlStr = htmlStr + "<TD align = right>" & SpanHeaderStr & Val(dr("HOLDQTY")) & "</TD>"
                            End If
                            dblHoldQty = dblHoldQty + Val(dr("HOLDQTY"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
                            htmlStr = htmlStr + "<TD align = right>" & SpanHeaderStr & Val(dr("SHIPQTY")) & "</TD>"
                            dblShpdQty = dblShpdQty + Val(dr("SHIPQTY"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("BALQTY") Then
                            htmlStr = htmlStr + "<TD align = right>" & SpanHeaderStr & Val(dr("BALQTY")) & "</TD>"
                            ' Only positive balances count toward the subtotal. Rows with 50 and
                            ' -10 give a subtotal of 50, though -10 is still printed in its row.
                            If Val(dr("BALQTY")) > 0 Then

                                dblbalqty = dblbalqty + Val(dr("BALQTY"))
                            End If
                        End If
                        If BookDs.Tables(0).Columns.Contains("CURR") Then
                            htmlStr = htmlStr & "<TD ALIGN = RIGHT>" & SpanHeaderStr & dr("Curr") & "</TD>"
                        End If
                        If BookDs.Tables(0).Columns.Contains("RATE") Then
                            htmlStr = htmlStr & "<TD ALIGN = RIGHT>" & SpanHeaderStr & dr("Rate") & "</TD>"
                            ' Val reads the leading number of the text and gives 0 when there is
                            ' none, so non-numeric text shows as 0.00 and adds nothing to the
                            ' group value.
                            htmlStr = htmlStr + "<TD ALIGN = RIGHT>" & SpanHeaderStr & Format(Val(dr("TotalValue")), "#0.00") & "</TD>"
                            dblValue = dblValue + Val(dr("TotalValue"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
                            If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
                                htmlStr = htmlStr & "<TD ALIGN = Center>" & SpanHeaderStr & dr("SHIPDATE") & "</TD>"
                            End If
                            Arr(col) = dr("SHIPDATE")
                        Else
                            If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
                                htmlStr = htmlStr + "<TD ALIGN = Center>" & SpanHeaderStr & "-" & "</TD>"
                            End If
                        End If
                        If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
                            ' An empty FACDELDT is shown as a dash instead of a blank cell.
                            If dr("FACDELDT").length > 0 Then
                                If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
                                    htmlStr = htmlStr & "<TD ALIGN = Center>" & SpanHeaderStr & dr("FACDELDT") & "</TD>"
                                End If
                                Arr(col) = dr("FACDELDT")
                            Else
                                If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
                                    htmlStr = htmlStr + "<TD ALIGN = Center>" & SpanHeaderStr & "-" & "</TD>"
                                End If
                            End If
                        End If
                        ' Adds this row's QTY to the group subtotal; non-numeric text counts as 0.
                        dblqty = dblqty + Val(dr(col))
                        If ChkLstCol.CheckedItems.Contains("WoNo") Then
                            htmlStr = htmlStr + "<TD align = center>" & SpanHeaderStr
                            WoStr = ""
                            If BookDs.Tables.Contains("WOQTY") Then
                                ' Joins the wono of every WOQTY row for this order with commas, so
                                ' W1 and W2 give W1,W2. A missing WOQTY table, or no matching row,
                                ' shows X.
                                aryDtls = BookDs.Tables("WOQTY").Select(" OrderId = '" & dr("OrderId") & "'")
                                If aryDtls.Length > 0 Then
                                    For varj = 0 To UBound(aryDtls)
                                        If varj > 0 Then WoStr = WoStr & ","
                                        WoStr = WoStr & aryDtls(varj)("wono")
                                    Next
                                    ' A case-insensitive match with the last work order text shown
                                    ' in this group prints a blank instead; blnNoSuppress True
                                    ' always prints.
                                    If UCase(Arr(UBound(Arr) - 1)) <> UCase(WoStr) Or blnNoSuppress = True Then
                                        Arr(UBound(Arr) - 1) = WoStr
                                    Else
                                        WoStr = "&nbsp;"
                                    End If
                                Else
                                    WoStr = WoStr & "X"
                                End If
                            Else
                                WoStr = WoStr & "X"
                            End If
                            htmlStr = htmlStr & WoStr & "</TD>"
                        End If
                        If ChkLstCol.CheckedItems.Contains("Factory") Then
                            htmlStr = htmlStr + "<TD align = center>" & SpanHeaderStr
                            WoStr = ""
                            If BookDs.Tables.Contains("WOQTY") Then
                                ' Same lookup as WoNo but joining accname. The text is tracked in
                                ' the last Arr slot and cut to 12 characters when written.
                                aryDtls = BookDs.Tables("WOQTY").Select(" OrderId = '" & dr("OrderId") & "'")
                                If aryDtls.Length > 0 Then
                                    For varj = 0 To UBound(aryDtls)
                                        If varj > 0 Then WoStr = WoStr & ","
                                        WoStr = WoStr & aryDtls(varj)("accname")
                                    Next
                                    If UCase(Arr(UBound(Arr))) <> UCase(WoStr) Or blnNoSuppress = True Then
                                        Arr(UBound(Arr)) = WoStr
                                    Else
                                        WoStr = "&nbsp;"
                                    End If
                                Else
                                    WoStr = WoStr & "X"
                                End If
                            Else
                                WoStr = WoStr & "X"
                            End If
                            htmlStr = htmlStr + Microsoft.VisualBasic.Left(WoStr, 12) & "</TD>"
                        End If

                    ' These columns write nothing in their own position. CURR to FACDELDT are
                    ' written in the QTY case; BUYERID and ORDERID only drive grouping and
                    ' lookups.
                    Case "CURR", "RATE", "TOTALVALUE", "SHIPDATE", "FACDELDT", "BUYERID", "ORDERID"
                    Case "COLOR"
                        If ChkLstCol.CheckedItems.Contains("Fabric") Then
                            htmlStr = htmlStr + "<TD>" & SpanHeaderStr
                            WoStr = ""
                            If BookDs.Tables.Contains("FABRIC") Then
                                ' Only the first FABRIC row matching both this order and this
                                ' color is used.
                                aryDtls = BookDs.Tables("FABRIC").Select(" OrderId = '" & dr("OrderId") & "' and Color = '" & dr("Color") & "'")
                                If aryDtls.Length > 0 Then
                                    WoStr = WoStr & aryDtls(0)("WeavenType") & "&nbsp;"
                                    ' f remembers the last fabric text and d the last counts text.
                                    ' Both are cleared at each buyer change, so a repeat within a
                                    ' group prints as a blank.
                                    If UCase(f) <> UCase(WoStr) Or blnNoSuppress = True Then
                                        f = WoStr
                                    Else
                                        WoStr = "&nbsp;"
                                    End If
                                Else
                                    WoStr = WoStr & "X"
                                End If
                            Else
                                WoStr = WoStr & "X"
                            End If
                            htmlStr = htmlStr + Microsoft.VisualBasic.Left(WoStr, 12) & "</TD>"
                        End If
                        If ChkLstCol.CheckedItems.Contains("Counts") Then
                            htmlStr = htmlStr + "<TD>" & SpanHeaderStr
                            WoStr = ""
                            If BookDs.Tables.Contains("FABRIC") Then
                                aryDtls = BookDs.Tables("FABRIC").Select(" OrderId = '" & dr("OrderId") & "' and Color = '" & dr("Color") & "'")
                                If aryDtls.Length > 0 Then
                                    WoStr = WoStr & aryDtls(0)("Counts") & "&nbsp;"
                                    If UCase(d) <> UCase(WoStr) Or blnNoSuppress = True Then
                                        d = WoStr
                                    Else
                                        WoStr = "&nbsp;"
                                    End If
                                Else
                                    WoStr = WoStr & "X"
                                End If
                            Else
                                WoStr = WoStr & "X"
                            End If
                            htmlStr = htmlStr + Microsoft.VisualBasic.Left(WoStr, 12) & "</TD>"
                        End If
                        ' The color itself is blanked when it repeats within the group. Unlike the
                        ' Case Else branch it is not cut to 12 characters.
                        If UCase(Arr(col)) <> UCase(dr(col)) Or blnNoSuppress = True Then
                            htmlStr = htmlStr & "<TD>" & SpanHeaderStr & dr(col) & "</TD>"
                            Arr(col) = dr(col)
                        Else
                            htmlStr = htmlStr & "<TD>" & "&nbsp;" & "</TD>"
                        End If
                    ' Already written in the QTY case.
                    Case "CANCELQTY", "HOLDQTY", "SHIPQTY", "BALQTY"
                    Case Else
                        ' Any other column is blanked when its value equals, ignoring case, the
                        ' last value printed in that column in this group. For example, COMPANY
                        ' values ABC, abc, XYZ print ABC, a blank, then XYZ. Printed values are
                        ' cut to 12 characters.
                        If UCase(Arr(col)) <> UCase(dr(col)) Or blnNoSuppress = True Then
                            htmlStr = htmlStr + "<TD>" & SpanHeaderStr & Microsoft.VisualBasic.Left(dr(col), 12) & "</TD>"
                            Arr(col) = dr(col)
                        Else
                            htmlStr = htmlStr & "<TD>" & "&nbsp;" & "</TD>"
                        End If
                End Select
            Next
            htmlStr = htmlStr & "</TR>"
            ' Val makes the comparison numeric, so buyer ids 7 and "07" count as the same buyer.
            PreviousBuyerId = Val(dr("BUYERID"))
            dr = Nothing

        Next
        Dim drLast As DataRow

        ' Closes the last buyer group, which the loop never closes because it writes subtotals
        ' only on a change. With no rows this is skipped, and only the grand total row is written,
        ' all zeros.
        If BookDs.Tables(0).Rows.Count > 0 Then
            drLast = BookDs.Tables(0).Rows(BookDs.Tables(0).Rows.Count - 1)
            htmlStr = htmlStr + "<TR bordercolordark=White  bordercolorlight=Gray>"
            htmlStr = htmlStr + "<TD COLSPAN = " & NoOfCols.ToString() & ">" & "&nbsp;" & "</TD>"
            htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr & dblqty.ToString & "</B></TD>"
            If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
                htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr1 & dblCanQty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
                htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr1 & dblHoldQty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
                htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr & dblShpdQty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("BALQTY") Then
                htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr & dblbalqty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("CURR") Then
                htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("RATE") Then
                htmlStr = htmlStr + "<TD ALIGN = RIGHT>&nbsp;</TD><TD align = right><b>" & SpanHeaderStr & Format(Math.Round(dblValue, 2), "#0.00") & "</b></TD>"
            End If

            If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
                htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
                htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
            End If
            If ChkLstCol.CheckedItems.Contains("WoNo") Then
                htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
            End If
            If ChkLstCol.CheckedItems.Contains("Factory") Then
                htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
            End If

            htmlStr = htmlStr + "</TR>"
            dblFinalQty = dblFinalQty + dblqty
            dblFinalCanQty = dblFinalCanQty + dblCanQty
            dblFinalHoldQty = dblFinalHoldQty + dblHoldQty
            dblFinalShipQty = dblFinalShipQty + dblShpdQty
            dblFinalBalqty = dblFinalBalqty + dblbalqty

            dblqty = 0
            dblValue = 0
            dblHoldQty = 0
            dblShpdQty = 0
            dblbalqty = 0
            Array.Clear(Arr, 0, Arr.Length())
        End If
        drLast = Nothing
        htmlStr = htmlStr + "<TR bordercolordark=White  bordercolorlight=Gray>"
        ' The grand total row has the same layout as a subtotal row, but the cell under TOTALVALUE
        ' stays blank.
        htmlStr = htmlStr + "<TD COLSPAN = " & NoOfCols.ToString() & ">" & "&nbsp;" & "</TD>"
        htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr & dblFinalQty.ToString & "</B></TD>"
        If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
            htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr1 & dblFinalCanQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
            htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr1 & dblFinalHoldQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
            htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr & dblFinalShipQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("BALQTY") Then
            htmlStr = htmlStr + "<TD ALIGN = RIGHT><B>" & SpanHeaderStr & dblFinalBalqty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("CURR") Then
            htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("RATE") Then
            htmlStr = htmlStr + "<TD ALIGN = RIGHT>&nbsp;</TD><TD align = right><b>&nbsp;</b></TD>"
        End If

        If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
            htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
            htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
        End If
        If ChkLstCol.CheckedItems.Contains("WoNo") Then
            htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
        End If
        If ChkLstCol.CheckedItems.Contains("Factory") Then
            htmlStr = htmlStr + "<TD>" & "&nbsp;" & "</TD>"
        End If

        htmlStr = htmlStr + "</TR>"
        dblqty = 0
        dblValue = 0
        dblFinalCanQty = 0
        dblFinalHoldQty = 0
        dblFinalShipQty = 0
        dblFinalBalqty = 0
        Array.Clear(Arr, 0, Arr.Length())
        f = ""
        d = ""
        htmlStr = htmlStr + "</TABLE>"
        htmlStr = htmlStr + "</BODY></HTML>"
        Return htmlStr
    End Function

End Class
