' Builds an HTML order sheet from a DataSet and returns it as one string. The sheet has a
' size-by-colour quantity grid for each order, a colour-wise summary and, when ChkCtryWise is
' checked, a country-wise summary. Tables(0) gives the size columns and is first deduplicated in
' place, so every section uses the same columns in the same order. The sections run in a fixed
' order and reuse one running-totals array, which each total row sets back to zero so the next
' section starts from nothing. Pieces, dozens and values are summed per line, per order or group,
' and overall. The totals add the rounded figures that are shown.
Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form


#Region " --menu Option type--- "

    ''' <summary>
    ''' The grid reads Tables 0, 1, 2, 4 and 5. The colour summary reads 8, 9, 10 and 2, and the
    ''' country summary reads 11, 12, 13 and 2. Each summary sits in its own Try, so a failure there
    ''' blanks only that summary, while a failure in the grid leaves the method.
    ''' </summary>
    Private Function OrderSheetF2(ByVal DS As DataSet) As String
        Dim i, j As Integer
        ' Removes rows of Tables(0) whose ASize repeats another row's, so each size gets one
        ' column. i is the row being kept and j scans all other rows. Both start at 0 because VB
        ' initialises Integers to zero. Example: sizes S, M, S, L become S, M, L.
        While i < DS.Tables(0).Rows.Count
            While j < DS.Tables(0).Rows.Count
                If i <> j Then
                    If DS.Tables(0).Rows(i).Item("ASize") = DS.Tables(0).Rows(j).Item("ASize") Then

                        ' The higher-indexed row of a matching pair is always the one removed, so
                        ' the first occurrence of each size survives.
                        If i > j Then
                            DS.Tables(0).Rows.RemoveAt(i)
                            ' DataSet.AcceptChanges commits pending changes in every table of DS,
                            ' not only Tables(0). The caller sees the removals because DS is the
                            ' same object it passed in.
                            DS.AcceptChanges()
                        Else
                            DS.Tables(0).Rows.RemoveAt(j)
                            DS.AcceptChanges()
                            ' RemoveAt shifts the later rows down one place. j is stepped back so
                            ' the row that moved into position j is still compared rather than
                            ' skipped.
                            j = j - 1
                        End If
                    Else
                        j = j + 1
                    End If
                Else
                    j = j + 1
                End If
            End While
            i = i + 1
            ' j restarts at 0 for each kept row, so that row is checked against every remaining
            ' row.
            j = 0
        End While

        ' Both arrays are sized after deduplication and have Count + 3 slots. There is one slot
        ' per size, then pieces at UBound - 2, dozens at UBound - 1 and value at UBound. With 3
        ' sizes, slots 0-2 are sizes, 3 is pieces, 4 is dozens and 5 is value. SizeGrantTot holds
        ' the current section's subtotal and is zeroed after each total row. Sizegrant keeps the
        ' grid's grand total across all orders.
        Dim SizeGrantTot(DS.Tables(0).Rows.Count + 2), Sizegrant(DS.Tables(0).Rows.Count + 2) As Double
        Dim sIn As String
        Dim sGridHead, ColorVal As String
        Dim CtryVal As String

        Dim RowSpan, [rem] As String
        Dim etstr As Double
        Dim iUsz As Double
        ' sIn opens a font tag and is placed at the start of most cells.
        sIn = "<font size = 2 face = verdana>"
        sGridHead = "<BR><Table border = 1 width = 1000 cellspacing = 0 bordercolordark = white bordercolorlight = gray>"
        sGridHead = sGridHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
        sGridHead = sGridHead & "<td rowspan = 2 align = center><b>" & sIn & "Ref #</td>"
        sGridHead = sGridHead & "<td rowspan = 2 align = center><b>" & sIn & "P.O #</td>"
        sGridHead = sGridHead & "<td rowspan = 2 align = center><b>" & sIn & "Colour </td>"

        ' Sizes spans one column per distinct size, for example colspan = 4 for four sizes. Total
        ' Qty spans Pcs and Dzs, and Delivery Dates spans Org, Rev - 1 and Rev - 2 on the second
        ' header row.
        sGridHead = sGridHead & "<td width = 100 colspan = " & DS.Tables(0).Rows.Count & " align = center><b>" & sIn & "Sizes</td>"

        sGridHead = sGridHead & "<td colspan = 2 align = center><b>" & sIn & "Total Qty </td>"
        sGridHead = sGridHead & "<td rowspan = 2 align = center><b>" & sIn & "Value </td>"
        sGridHead = sGridHead & "<td colspan = 3 align = center><b>" & sIn & "Delivery Dates </td>"
        sGridHead = sGridHead & "<td rowspan = 2><b>" & sIn & "Remarks</td>"
        sGridHead = sGridHead & "</tr>"
        sGridHead = sGridHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
        For i = 0 To DS.Tables(0).Rows.Count - 1
            ' 100 / Count is Double division, so three sizes give each size cell a width of
            ' 33.3333333333333.
            sGridHead = sGridHead & "<td align = center width = " & 100 / DS.Tables(0).Rows.Count & "><b>" & sIn & "" & DS.Tables(0).Rows(i).Item("ASize") & "</td>"
        Next
        sGridHead = sGridHead & "<td align = center><b>" & sIn & "Pcs</td>"
        sGridHead = sGridHead & "<td align = center><b>" & sIn & "Dzs</td>"
        sGridHead = sGridHead & "<td align = center><b>" & sIn & "Org</td>"
        sGridHead = sGridHead & "<td align = center><b>" & sIn & "Rev - 1</td>"
        sGridHead = sGridHead & "<td align = center><b>" & sIn & "Rev - 2</td>"

        Dim Rfarr(), ShipDtArr(), RateRow(), ColorStyle() As DataRow
        ' Each row of Tables(4) is one order. Its lines come from Tables(1), its ship dates from
        ' Tables(5) and its rate from Tables(2). Single quotes in values are doubled throughout so
        ' the Select filter strings stay valid.
        For i = 0 To DS.Tables(4).Rows.Count - 1
            Rfarr = DS.Tables(1).Select(" OrderNo = '" & DS.Tables(4).Rows(i).Item("OrderNo").ToString.Replace("'", "''") & "'")
            ShipDtArr = DS.Tables(5).Select(" OrderNo = '" & DS.Tables(4).Rows(i).Item("OrderNo").ToString.Replace("'", "''") & "'")
            ' The rate is taken from the first Tables(2) row with this OrderNo, and every line of
            ' the order is valued at it. An order with no such row makes (0) throw, and because no
            ' Try surrounds this part the whole method throws.
            etstr = Val(DS.Tables(2).Select(" OrderNo = '" & DS.Tables(4).Rows(i).Item("OrderNo").ToString.Replace("'", "''") & "'")(0).Item("Rate"))
            For j = 0 To Rfarr.Length - 1

                ' One table row per Tables(1) line: Ref # shows StyleArt, P.O # the order number
                ' and Colour the colour.
                sGridHead = sGridHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
                sGridHead = sGridHead & "<td>" & sIn & "" & Rfarr(j).Item("StyleArt") & "</td>"
                sGridHead = sGridHead & "<td>" & sIn & "" & Rfarr(j).Item("Orderno") & "</td>"
                sGridHead = sGridHead & "<td>" & sIn & "" & Rfarr(j).Item("Color") & "</td>"


                For iD = 0 To DS.Tables(0).Rows.Count - 1
                    ' The quantity is the first Tables(2) row matching order, colour, size and
                    ' StyleArt. A missing combination prints 0 and adds nothing. A found WoQty
                    ' goes to three places: the line total iUsz, the order subtotal SizeGrantTot
                    ' and the grand total Sizegrant, each in the slot for this size.
                    ColorStyle = DS.Tables(2).Select(" OrderNo = '" & DS.Tables(4).Rows(i).Item("OrderNo").ToString.Replace("'", "''") & "' and Color = '" & Rfarr(j).Item("Color").ToString.Replace("'", "''") & "' and ASize = '" & DS.Tables(0).Rows(iD).Item("ASize").ToString.Replace("'", "''") & "' and StyleArt = '" & Rfarr(j).Item("StyleArt").ToString.Replace("'", "''") & "'")
                    If ColorStyle.Length > 0 Then

                        sGridHead = sGridHead & "<td align = right>" & sIn & "" & ColorStyle(0).Item("WoQty") & "</td>"
                        iUsz = iUsz + Val(ColorStyle(0).Item("WoQty"))
                        SizeGrantTot(iD) = SizeGrantTot(iD) + Val(ColorStyle(0).Item("WoQty"))

                        Sizegrant(iD) = Sizegrant(iD) + Val(ColorStyle(0).Item("WoQty"))

                    Else
                        sGridHead = sGridHead & "<td align = right>" & sIn & "0</td>"
                    End If

                Next

                sGridHead = sGridHead & "<td align = right>" & sIn & "" & iUsz.ToString & "</td>"
                ' The line's piece total is added to the pieces slot, UBound - 2, of both
                ' accumulators.
                SizeGrantTot(UBound(SizeGrantTot) - 2) = SizeGrantTot(UBound(SizeGrantTot) - 2) + iUsz
                Sizegrant(UBound(Sizegrant) - 2) = Sizegrant(UBound(Sizegrant) - 2) + iUsz
                ' Dozens are pieces / 12 shown to two decimals. The totals add Val of that
                ' formatted text, so they equal the sum of the figures shown. Example: 25 pieces
                ' give 2.0833…, shown as 2.08, and 2.08 is added.
                sGridHead = sGridHead & "<td align = right>" & sIn & "" & Format(iUsz / 12, "#0.00") & "</td>"
                SizeGrantTot(UBound(SizeGrantTot) - 1) = SizeGrantTot(UBound(SizeGrantTot) - 1) + Val(Format(iUsz / 12, "#0.00"))
                Sizegrant(UBound(Sizegrant) - 1) = Sizegrant(UBound(Sizegrant) - 1) + Val(Format(iUsz / 12, "#0.00"))

                ' Value is pieces times the order rate, rounded to a whole number by Math.Round,
                ' which rounds midpoints to even. Example: 5 pieces at 0.5 give 2.5, shown as
                ' 2.00. The rounded figure is what the totals add.
                sGridHead = sGridHead & "<td align = right>" & sIn & "" & Format(Math.Round((iUsz * etstr)), "#0.00") & "</td>"
                SizeGrantTot(UBound(SizeGrantTot)) = SizeGrantTot(UBound(SizeGrantTot)) + Val(Format(Math.Round((iUsz * etstr)), "#0.00"))
                Sizegrant(UBound(Sizegrant)) = Sizegrant(UBound(Sizegrant)) + Val(Format(Math.Round((iUsz * etstr)), "#0.00"))

                ' iUsz is reset so the next line starts from zero. The four blank cells fill Org,
                ' Rev - 1, Rev - 2 and Remarks.
                iUsz = 0
                sGridHead = sGridHead & "<td>&nbsp;</td>"
                sGridHead = sGridHead & "<td>&nbsp;</td>"
                sGridHead = sGridHead & "<td>&nbsp;</td>"
                sGridHead = sGridHead & "<td>&nbsp;</td>"
                sGridHead = sGridHead & "</tr>"

            Next
            ' Order subtotal row: S.Total Qty covers Ref # and P.O #, and the blank cell sits
            ' under Colour.
            sGridHead = sGridHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
            sGridHead = sGridHead & "<td colspan = 2><b>" & sIn & "S.Total Qty</td>"
            sGridHead = sGridHead & "<td>&nbsp;</td>"

            ' The loop runs to Length - 3, which is the pieces slot. It prints every size plus the
            ' piece total unformatted and zeroes each one. Dozens and value follow with two
            ' decimals and are zeroed too, leaving SizeGrantTot all zero for the next order.
            For J = 0 To SizeGrantTot.Length - 3
                sGridHead = sGridHead & "<td align = right><b>" & sIn & "" & SizeGrantTot(J).ToString & "</td>"
                SizeGrantTot(J) = 0
            Next

            sGridHead = sGridHead & "<td align = right><b>" & sIn & "" & Format(SizeGrantTot(SizeGrantTot.Length - 2), "#0.00") & "</td>"
            sGridHead = sGridHead & "<td align = right><b>" & sIn & "" & Format(SizeGrantTot(SizeGrantTot.Length - 1), "#0.00") & "</td>"

            SizeGrantTot(SizeGrantTot.Length - 2) = 0
            SizeGrantTot(SizeGrantTot.Length - 1) = 0

            ' Prints at most the first three ShipDate values, indices 0 to the smaller of UBound
            ' and 2, under Org, Rev - 1 and Rev - 2.
            For iD = 0 To CInt(Val(IIf(UBound(ShipDtArr) > 2, 2, UBound(ShipDtArr))))
                sGridHead = sGridHead & "<td align = center><b>" & sIn & "" & ShipDtArr(iD).Item("ShipDate") & "</td>"
            Next
            ' Pads the rest of the row up to Remarks. One date gives k = 0 to 2, so three blanks
            ' follow it. Three dates give one blank. No dates make UBound -1, so there are four
            ' blanks. With more than three dates this loop does not run.
            For k = UBound(ShipDtArr) To 2
                sGridHead = sGridHead & "<td align = center><b>" & sIn & "&nbsp;</td>"
            Next
            sGridHead = sGridHead & "</tr>"
        Next
        ' Grand total row built from Sizegrant, which is never reset, so it covers every line of
        ' every order. Sizes and pieces print unformatted; dozens and value print with two
        ' decimals.
        sGridHead = sGridHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
        sGridHead = sGridHead & "<td colspan = 2><b>" & sIn & "Total Qty</td>"
        sGridHead = sGridHead & "<td>&nbsp;</td>"
        For i = 0 To Sizegrant.Length - 3
            sGridHead = sGridHead & "<td align = right><b>" & sIn & "" & Sizegrant(i).ToString & "</td>"
        Next

        sGridHead = sGridHead & "<td align = right><b>" & sIn & "" & Format(Sizegrant(Sizegrant.Length - 2), "#0.00") & "</td>"
        sGridHead = sGridHead & "<td align = right><b>" & sIn & "" & Format(Sizegrant(Sizegrant.Length - 1), "#0.00") & "</td>"
        sGridHead = sGridHead & "<td>&nbsp;</td>"
        sGridHead = sGridHead & "<td>&nbsp;</td>"
        sGridHead = sGridHead & "<td>&nbsp;</td>"
        sGridHead = sGridHead & "<td>&nbsp;</td>"
        sGridHead = sGridHead & "</tr></table>"


        ' SizeGrantTot is all zero here, because each order subtotal row reset every slot. This
        ' summary can therefore reuse it for its own grand total.
        Try
            ColorVal = "<br><h6>COLOR WISE SUMMARY</h6>"
            ColorVal = ColorVal & "<Table border = 1 width = 1000 cellspacing = 0 bordercolordark = white bordercolorlight = gray>"
            ColorVal = ColorVal & "<TR bordercolordark=White  bordercolorlight=Gray>"

            ColorVal = ColorVal & "<TD ALIGN = CENTER ><b>" & sIn & "P.O #</TD>"
            ColorVal = ColorVal & "<TD ALIGN = CENTER ><b>" & sIn & "Colour</TD>"


            For iD = 0 To DS.Tables(0).Rows.Count - 1
                ColorVal = ColorVal & "<td align = center width = " & 100 / DS.Tables(0).Rows.Count & "><b>" & sIn & "" & DS.Tables(0).Rows(iD).Item("ASize") & "</td>"
            Next

            ColorVal = ColorVal & "<TD ALIGN = CENTER ><b>" & sIn & "Pcs</TD>"
            ColorVal = ColorVal & "<TD ALIGN = CENTER ><b>" & sIn & "Dzs</TD>"
            ColorVal = ColorVal & "<TD ALIGN = CENTER ><b>" & sIn & "Value</TD>"
            ColorVal = ColorVal & "<TD ALIGN = CENTER colspan = 3><b>" & sIn & "Delivery Dates</TD>"
            ColorVal = ColorVal & "<TD ALIGN = CENTER ><b>" & sIn & "Remarks</TD></TR>"
            iUsz = 0
            ' Each Tables(10) row is one colour. Tables(9) lists the orders holding that colour,
            ' and Tables(8) gives its quantity per size.
            For j = 0 To DS.Tables(10).Rows.Count - 1

                RowSpan = ""
                RateRow = DS.Tables(9).Select(" Color = '" & DS.Tables(10).Rows(j).Item("Color").ToString.Replace("'", "''") & "'")
                If RateRow.Length > 0 Then
                    [rem] = RateRow(0).Item("OrderNo")
                    RowSpan = [rem]
                    ' The P.O # cell joins the colour's order numbers with /. Each later number is
                    ' shortened to the part that differs from the first. Example: PO1234 then
                    ' PO1256 gives PO1234/56. If a later number begins with the whole first
                    ' number, nothing follows its slash.
                    For k1 = 1 To RateRow.Length - 1
                        RowSpan = RowSpan & "/"
                        ' For a later number at least as long as the first, j1 grows until the
                        ' lower-case prefixes of length j1 differ. The text from index j1 - 1, the
                        ' first differing character, to the end is then appended. j1 = 0 compares
                        ' two empty prefixes, which always match, so j1 - 1 is never negative
                        ' there.
                        If [rem].Length <= Trim(RateRow(k1).Item("OrderNo")).Length Then
                            For j1 = 0 To [rem].Length
                                If LCase([rem]).Substring(0, j1).Equals(LCase(RateRow(k1).Item("OrderNo")).Substring(0, j1)) Then
                                Else
                                    RowSpan = RowSpan & Trim(RateRow(k1).Item("OrderNo")).Substring(j1 - 1, (Trim(RateRow(k1).Item("OrderNo")).Length + 1 - j1))
                                    Exit For
                                End If
                            Next
                        Else
                            ' A later number shorter than the first is appended in full.
                            RowSpan = RowSpan & Trim(RateRow(k1).Item("OrderNo"))
                        End If
                    Next
                End If

                ColorVal = ColorVal & "<TR bordercolordark=White  bordercolorlight=Gray>"

                ColorVal = ColorVal & "<TD ALIGN = CENTER >" & sIn & RowSpan & "&nbsp;</TD>"
                ColorVal = ColorVal & "<TD ALIGN = CENTER >" & DS.Tables(10).Rows(j).Item("Color") & "</TD>"

                For iD = 0 To DS.Tables(0).Rows.Count - 1

                    ' The quantity is the first Tables(8) row for this colour and size; a missing
                    ' combination prints 0.
                    ColorStyle = DS.Tables(8).Select(" Color = '" & DS.Tables(10).Rows(j).Item("Color").ToString.Replace("'", "''") & "' and ASize = '" & DS.Tables(0).Rows(iD).Item("ASize").ToString.Replace("'", "''") & "'")
                    If ColorStyle.Length > 0 Then
                        ColorVal = ColorVal & "<TD ALIGN = RIGHT >" & ColorStyle(0).Item("TotQty") & "</TD>"
                        SizeGrantTot(iD) = SizeGrantTot(iD) + Val(ColorStyle(0).Item("TotQty"))
                        iUsz = iUsz + Val(ColorStyle(0).Item("TotQty"))
                    Else
                        ColorVal = ColorVal & "<TD ALIGN = RIGHT >0</TD>"
                    End If

                Next
                ' Pieces and dozens follow the grid's rules, so dozens are added as the
                ' two-decimal figure shown.
                ColorVal = ColorVal & "<td align = right>" & sIn & "" & iUsz.ToString & "</td>"
                SizeGrantTot(UBound(SizeGrantTot) - 2) = SizeGrantTot(UBound(SizeGrantTot) - 2) + iUsz

                ColorVal = ColorVal & "<td align = right>" & sIn & "" & Format(iUsz / 12, "#0.00") & "</td>"
                SizeGrantTot(UBound(SizeGrantTot) - 1) = SizeGrantTot(UBound(SizeGrantTot) - 1) + Val(Format(iUsz / 12, "#0.00"))

                ' The value prices each order's pieces of the colour at their own rate in Tables(2), as the grid does.
                etstr = 0
                For Each RateDr As DataRow In DS.Tables(2).Select(" Color = '" & DS.Tables(10).Rows(j).Item("Color").ToString.Replace("'", "''") & "'")
                    etstr = etstr + Val(RateDr.Item("WoQty")) * Val(RateDr.Item("Rate"))
                Next
                ' The colour's value is rounded once over all its orders, not once per line as in
                ' the grid.
                ColorVal = ColorVal & "<td align = right>" & sIn & "" & Format(Math.Round(etstr), "#0.00") & "</td>"
                SizeGrantTot(UBound(SizeGrantTot)) = SizeGrantTot(UBound(SizeGrantTot)) + Val(Format(Math.Round(etstr), "#0.00"))

                ' iUsz is reset for the next colour. The four blanks fill the three delivery-date
                ' columns and Remarks.
                iUsz = 0
                ColorVal = ColorVal & "<TD ALIGN = CENTER >&nbsp;</TD>"
                ColorVal = ColorVal & "<TD ALIGN = CENTER >&nbsp;</TD>"
                ColorVal = ColorVal & "<TD ALIGN = CENTER >&nbsp;</TD>"
                ColorVal = ColorVal & "<TD ALIGN = CENTER >&nbsp;</TD>"
                ColorVal = ColorVal & "</TR>"
            Next
            ' Grand Total covers P.O # and Colour, followed by the summed sizes, pieces, dozens
            ' and value.
            ColorVal = ColorVal & "<TR bordercolordark=White  bordercolorlight=Gray>"
            ColorVal = ColorVal & "<td colspan = 2><b>" & sIn & "Grant Total</td>"

            ' Uses the same print-and-zero pattern as the order subtotal, so SizeGrantTot is zero
            ' again before the country summary.
            For J = 0 To SizeGrantTot.Length - 3
                ColorVal = ColorVal & "<td align = right><b>" & sIn & "" & SizeGrantTot(J).ToString & "</td>"
                SizeGrantTot(J) = 0
            Next

            ColorVal = ColorVal & "<td align = right><b>" & sIn & "" & Format(SizeGrantTot(SizeGrantTot.Length - 2), "#0.00") & "</td>"
            ColorVal = ColorVal & "<td align = right><b>" & sIn & "" & Format(SizeGrantTot(SizeGrantTot.Length - 1), "#0.00") & "</td>"

            SizeGrantTot(SizeGrantTot.Length - 2) = 0
            SizeGrantTot(SizeGrantTot.Length - 1) = 0

            ColorVal = ColorVal & "<TD ALIGN = CENTER >&nbsp;</TD>"
            ColorVal = ColorVal & "<TD ALIGN = CENTER >&nbsp;</TD>"
            ColorVal = ColorVal & "<TD ALIGN = CENTER >&nbsp;</TD>"
            ColorVal = ColorVal & "<TD ALIGN = CENTER >&nbsp;</TD>"
            ColorVal = ColorVal & "</TR></table>"

        Catch ex As Exception
            ' Any failure drops the whole colour summary. Clearing SizeGrantTot removes partial
            ' sums so the country summary still starts from zero.
            ColorVal = ""
            Array.Clear(SizeGrantTot, 0, SizeGrantTot.Length)
        End Try

        Try

            ' This section is built only when ChkCtryWise is checked. Otherwise CtryVal stays
            ' Nothing, which & treats as an empty string when the result is joined.
            If ChkCtryWise.Checked = True Then
                CtryVal = "<br><h6>COUNTRY WISE SUMMARY</h6>"
                CtryVal = CtryVal & "<Table border = 1 width = 1000 cellspacing = 0 bordercolordark = white bordercolorlight = gray>"
                CtryVal = CtryVal & "<TR bordercolordark=White  bordercolorlight=Gray>"

                CtryVal = CtryVal & "<TD ALIGN = CENTER ><b>" & sIn & "P.O #</TD>"
                CtryVal = CtryVal & "<TD ALIGN = CENTER ><b>" & sIn & "Colour</TD>"


                For i = 0 To DS.Tables(0).Rows.Count - 1
                    CtryVal = CtryVal & "<td align = center width = " & 100 / DS.Tables(0).Rows.Count & "><b>" & sIn & "" & DS.Tables(0).Rows(i).Item("ASize") & "</td>"
                Next

                CtryVal = CtryVal & "<TD ALIGN = CENTER ><b>" & sIn & "Pcs</TD>"
                CtryVal = CtryVal & "<TD ALIGN = CENTER ><b>" & sIn & "Dzs</TD>"
                CtryVal = CtryVal & "<TD ALIGN = CENTER ><b>" & sIn & "Value</TD>"
                CtryVal = CtryVal & "<TD ALIGN = CENTER ><b>" & sIn & "Country</TD>"
                CtryVal = CtryVal & "<TD ALIGN = CENTER ><b>" & sIn & "Destination</TD>"
                CtryVal = CtryVal & "<TD ALIGN = CENTER colspan = 2><b>" & sIn & "Delivery Dates</TD>"
                CtryVal = CtryVal & "<TD ALIGN = CENTER ><b>" & sIn & "Remarks</TD></TR>"
                iUsz = 0
                ' Each Tables(12) row is a country and colour pair with its destination and
                ' delivery date. Tables(13) lists the orders for that pair, and Tables(11) gives
                ' its quantity per size.
                For j = 0 To DS.Tables(12).Rows.Count - 1

                    RowSpan = ""
                    ' etstr stays 0 when Tables(13) has no orders for the pair, so that row's
                    ' Value shows 0.00.
                    etstr = 0
                    RateRow = DS.Tables(13).Select(" Country = '" & DS.Tables(12).Rows(j).Item("Country").ToString.Replace("'", "''") & "' and Color = '" & DS.Tables(12).Rows(j).Item("Color").ToString.Replace("'", "''") & "'")
                    If RateRow.Length > 0 Then
                        ' The row's pieces are valued at the rate of its first order's colour.
                        etstr = Val(DS.Tables(2).Select(" OrderNo = '" & RateRow(0).Item("OrderNo").ToString.Replace("'", "''") & "' and Color = '" & DS.Tables(12).Rows(j).Item("Color").ToString.Replace("'", "''") & "'")(0).Item("Rate"))
                        ' Order numbers are joined and shortened exactly as in the colour summary.
                        [rem] = RateRow(0).Item("OrderNo")
                        RowSpan = [rem]
                        For k1 = 1 To RateRow.Length - 1
                            RowSpan = RowSpan & "/"
                            If [rem].Length <= Trim(RateRow(k1).Item("OrderNo")).Length Then
                                For j1 = 0 To [rem].Length
                                    If LCase([rem]).Substring(0, j1).Equals(LCase(RateRow(k1).Item("OrderNo")).Substring(0, j1)) Then
                                    Else
                                        RowSpan = RowSpan & Trim(RateRow(k1).Item("OrderNo")).Substring(j1 - 1, (Trim(RateRow(k1).Item("OrderNo")).Length + 1 - j1))
                                        Exit For
                                    End If
                                Next
                            Else
                                RowSpan = RowSpan & Trim(RateRow(k1).Item("OrderNo"))
                            End If
                        Next
                    End If

                    CtryVal = CtryVal & "<TR bordercolordark=White  bordercolorlight=Gray>"

                    CtryVal = CtryVal & "<TD ALIGN = CENTER ><b>" & sIn & RowSpan & "&nbsp;</TD>"
                    CtryVal = CtryVal & "<TD>" & DS.Tables(12).Rows(j).Item("COLOR") & "</TD>"

                    For iD = 0 To DS.Tables(0).Rows.Count - 1

                        ' The quantity is the first Tables(11) row for this country, colour and
                        ' size. A missing combination prints 0.
                        ColorStyle = DS.Tables(11).Select(" Country = '" & DS.Tables(12).Rows(j).Item("Country").ToString.Replace("'", "''") & "' and Color = '" & DS.Tables(12).Rows(j).Item("Color").ToString.Replace("'", "''") & "' and ASize = '" & DS.Tables(0).Rows(iD).Item("Asize").ToString.Replace("'", "''") & "'")
                        If ColorStyle.Length > 0 Then
                            CtryVal = CtryVal & "<TD>" & ColorStyle(0).Item("TotQty") & "</TD>"
                            SizeGrantTot(iD) = SizeGrantTot(iD) + Val(ColorStyle(0).Item("TotQty"))
                            iUsz = iUsz + Val(ColorStyle(0).Item("TotQty"))
                        Else
                            CtryVal = CtryVal & "<TD>0</TD>"
                        End If

                    Next
                    CtryVal = CtryVal & "<td align = right>" & sIn & "" & iUsz.ToString & "</td>"
                    SizeGrantTot(UBound(SizeGrantTot) - 2) = SizeGrantTot(UBound(SizeGrantTot) - 2) + iUsz

                    CtryVal = CtryVal & "<td align = right>" & sIn & "" & Format(iUsz / 12, "#0.00") & "</td>"
                    SizeGrantTot(UBound(SizeGrantTot) - 1) = SizeGrantTot(UBound(SizeGrantTot) - 1) + Val(Format(iUsz / 12, "#0.00"))

                    ' Value multiplies the row's pieces by the single rate read above, rounded to
                    ' even as in the grid.
                    CtryVal = CtryVal & "<td align = right>" & sIn & "" & Format(Math.Round((iUsz * etstr)), "#0.00") & "</td>"
                    SizeGrantTot(UBound(SizeGrantTot)) = SizeGrantTot(UBound(SizeGrantTot)) + Val(Format(Math.Round((iUsz * etstr)), "#0.00"))

                    iUsz = 0
                    ' Country, Dest and DelDt fill the trailing cells of the row.
                    CtryVal = CtryVal & "<TD>" & DS.Tables(12).Rows((j)).Item("Country") & "</TD>"
                    CtryVal = CtryVal & "<TD>" & DS.Tables(12).Rows((j)).Item("Dest") & "</TD>"
                    CtryVal = CtryVal & "<TD>" & DS.Tables(12).Rows((j)).Item("DelDt") & "</TD>"

                    CtryVal = CtryVal & "</TR>"
                Next
                CtryVal = CtryVal & "<TR bordercolordark=White  bordercolorlight=Gray>"
                CtryVal = CtryVal & "<td colspan = 2><b>" & sIn & "Grant Total</td>"

                ' Prints and zeroes the sizes and pieces, then dozens and value with two decimals,
                ' as in the earlier total rows.
                For J = 0 To SizeGrantTot.Length - 3
                    CtryVal = CtryVal & "<td align = right><b>" & sIn & "" & SizeGrantTot(J).ToString & "</td>"
                    SizeGrantTot(J) = 0
                Next

                CtryVal = CtryVal & "<td align = right><b>" & sIn & "" & Format(SizeGrantTot(SizeGrantTot.Length - 2), "#0.00") & "</td>"
                CtryVal = CtryVal & "<td align = right><b>" & sIn & "" & Format(SizeGrantTot(SizeGrantTot.Length - 1), "#0.00") & "</td>"

                SizeGrantTot(SizeGrantTot.Length - 2) = 0
                SizeGrantTot(SizeGrantTot.Length - 1) = 0

                CtryVal = CtryVal & "<TD ALIGN = CENTER ></TD>"
                CtryVal = CtryVal & "<TD ALIGN = CENTER ></TD>"
                CtryVal = CtryVal & "<TD ALIGN = CENTER ></TD>"
                CtryVal = CtryVal & "</TR></table>"
            End If
        Catch ex As Exception
            ' A failure here drops only the country summary. This includes an order with no
            ' matching Tables(2) row for the rate lookup.
            CtryVal = ""
        End Try

        ' The sections are joined in a fixed order: grid, colour summary, then country summary. A
        ' dropped or unchecked summary adds nothing.
        Return sGridHead & ColorVal & CtryVal

    End Function
#End Region

End Class
