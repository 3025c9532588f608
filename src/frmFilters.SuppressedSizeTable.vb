' Renders one buyer's order quantities for one size set as an HTML table string, with a row per
' order and colour, a column per size, and running totals. GetSubTableString1 filters the supplied
' DataTable by buyer and size set, writes headers for whichever known descriptive columns exist,
' then walks the matching rows and fetches each size's quantity with a further Select. Consecutive
' rows that repeat the descriptive values of the previous full row become continuation rows with
' blank leading cells. A closing row carries per-size totals and a grand total. No state is kept
' between calls; everything lives in local variables.
Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns an empty StringBuilder when no row matches both the buyer and the size set;
    ''' otherwise it returns a complete TABLE element. The sizes argument serves twice: it is the
    ''' exact Sizes value to filter on, and, split on commas, it is the list of size columns. A
    ''' Sizes value of S,M,L gives the columns S, M and L in that order.
    ''' </summary>
    Public Function GetSubTableString1(ByVal tbl As DataTable, ByVal sizes As String, _
                                      ByVal buyerid As Integer) _
                               As System.Text.StringBuilder
        Dim s As New System.Text.StringBuilder("")
        Dim tmp As String = sizes

        Dim row As DataRow
        Dim Tbuyerrows() As DataRow
        Dim tSizeRows() As DataRow
        Dim SizeList() As String
        ' Split always yields at least one element, so the size loops below run at least once and
        ' chk always receives a value before it is used.
        SizeList = tmp.Split(","c)
        Dim i, j, cl As Integer
        Dim chk As Integer

        Dim l As Long
        Dim y, ColorStr, SColorstr As String
        Dim it As Double
        Dim lTotal() As Double
        Dim k, m As Integer
        Dim bchk As Double

        ' Single quotes in the size set are doubled so the value stays a valid string literal
        ' inside the DataTable filter expression. The buyer id is an Integer and is not quoted.
        Tbuyerrows = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "'")

        If Tbuyerrows.Length > 0 Then

            s.Append("<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white >")

            'HEADRS
            s.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            ' k counts the descriptive header cells written before COLOR. Continuation rows later
            ' write exactly k blank cells so that their colour and size cells line up under the
            ' right headers.
            k = 0
            ' Each column is optional and checked by name. The same list, in the same order, is
            ' repeated for the data row and for the totals row, so adding or reordering a column
            ' means changing all three places.
            If tbl.Columns.Contains("COMPANY") = True Then
                s.Append("<TD><B><font face=verdana size=2>COMPANY</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("IPONO") = True Then
                s.Append("<TD><B><font face=verdana size=2>IPONO</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("ORDERNO") = True Then
                s.Append("<TD><B><font face=verdana size=2>ORDERNO</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("ORDERDT") = True Then
                s.Append("<TD><B><font face=verdana size=2>ORDERDT</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("BSHCODE") = True Then
                ' The BSHCODE column is shown under the heading BUYER.
                s.Append("<TD><B><font face=verdana size=2>BUYER</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("SEASON") = True Then
                s.Append("<TD><B><font face=verdana size=2>SEASON</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("STYLE") = True Then
                s.Append("<TD><B><font face=verdana size=2>STYLE</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("ARTNO") = True Then
                s.Append("<TD><B><font face=verdana size=2>ARTNO</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("GARMENT") = True Then
                s.Append("<TD><B><font face=verdana size=2>GARMENT</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("COUNTRY") = True Then
                s.Append("<TD><B><font face=verdana size=2>COUNTRY</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("DEST") = True Then
                s.Append("<TD><B><font face=verdana size=2>DEST</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("SHIPMODE") = True Then
                s.Append("<TD><B><font face=verdana size=2>SHIPMODE</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("UNIT") = True Then
                s.Append("<TD><B><font face=verdana size=2>UNIT</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("SHIPQTY") = True Then
                s.Append("<TD><B><font face=verdana size=2>SHIPQTY</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("CURR") = True Then
                s.Append("<TD><B><font face=verdana size=2>CURR</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("RATE") = True Then
                s.Append("<TD><B><font face=verdana size=2>RATE</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("SHIPDATE") = True Then
                s.Append("<TD><B><font face=verdana size=2>SHIPDATE</font></B></TD>")
                k += 1
            End If
            If tbl.Columns.Contains("FACDELDT") = True Then
                s.Append("<TD><B><font face=verdana size=2>FACDELDT</font></B></TD>")
                k += 1
            End If
            ' COLOR is not counted in k because continuation rows still print the colour.
            If tbl.Columns.Contains("COLOR") = True Then
                s.Append("<TD><B><font face=verdana size=2>COLOR</font></B></TD>")
            End If
            For Each y In SizeList
                s.Append("<TD align=Center><font face=verdana size=2><b>" & y & "</b></font></TD>")
            Next
            ' ReDim with upper bound SizeList.Length gives one slot per size plus a final slot for
            ' the grand total. With sizes S,M,L, indices 0 to 2 hold the size totals and index 3
            ' holds the overall total.
            ReDim lTotal(SizeList.Length)
            s.Append("<TD align=Center><font face=verdana size=2><b>Total</b></font></TD>")
            s.Append("</TR>")
            ' l and SColorstr remember the order id and colour of the last processed row. ColorStr
            ' holds the concatenated descriptive values of the last full row, so the first row
            ' normally produces a full row.
            SColorstr = ""
            l = 0
            ColorStr = ""

            ' cl is the position of the Color column. Every column positioned before it takes part
            ' in deciding whether a row repeats the previous full row's details, whether or not
            ' that column is displayed.
            cl = tbl.Columns.IndexOf("Color")
            For Each row In Tbuyerrows
                ' The table holds one row per size, so only the first row of each run with the
                ' same order id and trimmed colour is processed. The rest are skipped because the
                ' size lookup below fetches their quantities. This relies on rows of one order and
                ' colour arriving consecutively from Select.
                If Val(row("OrderId")) <> l Or Trim(row("color")) <> Trim(SColorstr) Then
                    Dim ptmp As String = ""
                    ' The trimmed values are joined with no separator between them.
                    For i = 0 To cl - 1
                        ptmp = ptmp & Trim(row(i))
                    Next
                    ' A differing prefix starts a full row that shows every descriptive column. An
                    ' identical prefix means the same order details with another colour, and that
                    ' row is written as a continuation row.
                    If ColorStr <> ptmp Then

                        s.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                        If tbl.Columns.Contains("COMPANY") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("COMPANY")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("IPONO") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("IPONO")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("ORDERNO") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("ORDERNO")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("ORDERDT") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("ORDERDT")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("BSHCODE") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("BSHCODE")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("SEASON") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("SEASON")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("STYLE") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("STYLE")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("ARTNO") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("ARTNO")) & "&nbsp;</font></TD>")
                        End If
                        If tbl.Columns.Contains("GARMENT") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("GARMENT")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("COUNTRY") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("COUNTRY")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("DEST") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("DEST")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("SHIPMODE") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("SHIPMODE")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("UNIT") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("UNIT")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("SHIPQTY") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("SHIPQTY")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("CURR") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("CURR")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("RATE") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("RATE")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("SHIPDATE") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("SHIPDATE")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("FACDELDT") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("FACDELDT")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("COLOR") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("COLOR")) & "</font></TD>")
                        End If
                        ' it accumulates this row's quantities across all sizes, while each size's
                        ' quantity also goes into its own lTotal slot.
                        it = 0
                        For i = 0 To SizeList.Length - 1
                            ' Looks up this order, colour and size. Only the first match's
                            ' OrderAQty is used, and a missing size shows 0 so that every size
                            ' column still gets a cell. Quotes in the size set, size and colour
                            ' are doubled, as in the first filter.
                            tSizeRows = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "' and ASize='" & Replace(SizeList(i), "'", "''") & "' and Color='" & Replace(Trim(row("COLOR")), "'", "''") & "' and OrderID=" & Val(row("OrderID")).ToString)
                            If tSizeRows.Length > 0 Then
                                ' Val reads the leading number from the value, so text without a
                                ' leading number counts as 0.
                                s.Append("<TD align=Right><font face=verdana size=2>" & Val(tSizeRows(0)("OrderAQty")).ToString() & "</font></TD>")
                                it += Val(tSizeRows(0)("OrderAQty"))
                                lTotal(i) = lTotal(i) + Val(tSizeRows(0)("OrderAQty"))
                                chk = i
                            Else
                                s.Append("<TD align=Right><font face=verdana size=2>0</font></TD>")
                                it += 0
                                lTotal(i) = lTotal(i) + 0
                                chk = i
                            End If
                        Next
                        s.Append("<TD align=Right><font face=verdana size=2>" & it.ToString() & "</font></TD>")
                        ' After the loop chk equals SizeList.Length - 1, so chk + 1 addresses the
                        ' grand-total slot. For example, with S,M,L and quantities 10, missing and
                        ' 5, the row shows 10, 0, 5 and a total of 15, and 15 is added to
                        ' lTotal(3).
                        lTotal(chk + 1) = lTotal(chk + 1) + it
                        s.Append("</TR>")
                        l = Val(row("OrderId"))
                        SColorstr = Trim(row("color"))
                        ' ColorStr is rebuilt from this row so that later rows with the same
                        ' descriptive values become continuation rows.
                        ColorStr = ""
                        For i = 0 To cl - 1
                            ColorStr = ColorStr & Trim(row(i))
                        Next
                    Else
                        s.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                        ' The k blank cells keep the colour and size cells aligned under their
                        ' headers.
                        For j = 1 To k
                            s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
                        Next
                        If tbl.Columns.Contains("COLOR") = True Then
                            s.Append("<TD><font face=verdana size=2>" & Trim(row("COLOR")) & "</font></TD>")
                        End If
                        ' bchk totals this continuation row the same way it does for full rows,
                        ' and each size also feeds its lTotal slot.
                        bchk = 0
                        For i = 0 To SizeList.Length - 1
                            tSizeRows = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "' and ASize='" & Replace(SizeList(i), "'", "''") & "' and Color='" & Replace(Trim(row("COLOR")), "'", "''") & "' and OrderID=" & Val(row("OrderID")).ToString)
                            If tSizeRows.Length > 0 Then
                                s.Append("<TD align=Right><font face=verdana size=2>" & Val(tSizeRows(0)("OrderAQty")).ToString() & "</font></TD>")
                                bchk += Val(tSizeRows(0)("OrderAQty"))
                                lTotal(i) = lTotal(i) + Val(tSizeRows(0)("OrderAQty"))
                                m = i
                            Else
                                s.Append("<TD align=Right><font face=verdana size=2>0</font></TD>")
                            End If
                        Next
                        s.Append("<TD align=Right><font face=verdana size=2>" & bchk.ToString() & "</font></TD>")
                        ' This is the same grand-total slot the full-row branch uses, addressed
                        ' directly by index.
                        lTotal(SizeList.Length) = lTotal(SizeList.Length) + bchk
                        s.Append("</TR>")
                    End If
                    ' These values are recorded after both branches so that the following rows of
                    ' this order and colour are skipped.
                    l = Val(row("OrderId"))
                    SColorstr = Trim(row("color"))
                End If
            Next
            ' The totals row leaves a blank cell for each present descriptive column and for
            ' COLOR. It then prints lTotal: one total per size followed by the grand total, which
            ' matches the header's size and Total columns cell for cell.
            s.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            If tbl.Columns.Contains("COMPANY") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("IPONO") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("ORDERNO") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("ORDERDT") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("BSHCODE") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("SEASON") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("STYLE") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("ARTNO") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("GARMENT") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("COUNTRY") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("DEST") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("SHIPMODE") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("UNIT") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("SHIPQTY") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("CURR") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("RATE") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("SHIPDATE") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("FACDELDT") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("COLOR") = True Then
                s.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If

            ' Totals are printed with Double.ToString, so the formatting follows the current
            ' culture.
            For Each tot As Double In lTotal
                s.Append("<TD align=Right><font face=verdana size=2><b>" & tot.ToString() & "</B></font></TD>")
            Next
            s.Append("</TR></TABLE>")
        End If

        ' Callers receive the builder itself rather than a string, and it is empty when nothing
        ' matched the buyer and size set.
        Return s
    End Function

End Class
