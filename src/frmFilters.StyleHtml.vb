' Builds a booked-order report as one HTML string from a DataSet whose first table holds the order
' lines, with optional per-order detail tables named FABRIC and WOQTY looked up by OrderId.
' PrintHTMLstyle1 first writes a title chosen by the form's Tag, then a label/value header table
' from the Header array, then a column header row whose order it records in strCompany. Each data
' row is then walked in that recorded order, so header cells and data cells stay aligned. Repeated
' text values are blanked unless blnNoSuppress is set, with OldVal remembering the last value
' shown at each position. Sums gathered while writing the quantity cells feed a subtotal row and a
' grand-total row, and the form's ChkLstCol check list decides whether the Fabric, Counts, WoNo
' and Factory columns appear.
#Region "Imports"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports IEC = Microsoft.Office.Interop.Excel
Imports iWord = Microsoft.Office.Interop.Word
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports ADODB.DataTypeEnum
Imports ADODB.ParameterDirectionEnum
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Web.HttpUtility

#End Region

Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form


#Region "REPORT WITHOUT FOB COST"

    ''' <summary>
    ''' Returns the finished HTML text typed as Object. Header is read from index 2 upward as
    ''' label/value pairs, so its first two entries never reach the page; the rest of the layout
    ''' comes from the columns present in BookDs.Tables(0).
    ''' </summary>
    Private Function PrintHTMLstyle1(ByVal BookDs As DataSet, ByVal Header() As String) As Object

        ' strFontB_Black sets Color=Red, so every cell written with it shows in red; strFont is
        ' the plain small Verdana tag used for all other text.
        Dim strHTML As String, strhead As String, strFontB_RED As String, strFont = "<Font Face = verdana size = 1>", strFontB_Black = "<Font Face = verdana size = 1 Color=Red>"  ''Font Black and Red
        Dim sPURL As String
        Dim intbuyerid As Integer
        Dim intDate As Integer
        ' Running sums for the current group, filled while writing the quantity cells of each row
        ' and zeroed again after the subtotal row is written.
        Dim dQty As Double, dCancelQty As Double, dHoldQty As Double, dShipQty As Double, dBalQty As Double, dOrdValue As Double
        ' Grand sums, built by adding each group's sums just before those are zeroed; there is no
        ' grand order value, so that cell is left blank in the grand-total row.
        Dim dGQty As Double, dGCancelQty As Double, dGHoldQty As Double, dGShipQty As Double, dGBalQty As Double, dGOrdValue As Double
        ' Holds the display keys in column order from index 1 upward; slot 0 stays empty so that
        ' position i here matches OldVal(i) in the row loop.
        Dim strCompany() As String
        Dim strCName As String, i As Integer, strValue As String, strCheck As String, strTemp As String
        Dim colCount As Integer, CancelQtyCol As Integer, HoldQtyCol As Integer
        Dim drDetail() As DataRow

        strHTML = strHTML & "<HTML><BODY>"

        ' A Tag of exactly "BOR" gives the plain title; any other Tag, including an empty one,
        ' gives the countrywise title.
        If Me.Tag = "BOR" Then
            strHTML = strHTML & "<H4 align = center> BOOKED ORDER REPORT </H4>"
        Else
            strHTML = strHTML & "<H4 align = center> BOOKED ORDER REPORT-(Countrywise) </H4>"
        End If

        Try
            ' Header needs at least three entries (UBound 2 or more) before any header table is
            ' written.
            If UBound(Header) > 1 Then
                strhead = strhead & "<TABLE Align = center BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white WIDTH = 700>"

                ' Each table row takes up to four entries as label, value, label, value. For
                ' example, with UBound 7 the first pass prints Header(2) to Header(5), and the
                ' second pass prints Header(6) and Header(7) followed by two blank cells.
                For i = 2 To UBound(Header) Step 4
                    strhead = strhead & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    ' Labels are bold and values plain, and both are cut to 25 characters so the
                    ' fixed 700-pixel table keeps four even columns.
                    strhead = strhead & "<TD width = 25%><B>" & strFont & Strings.Left(Header(i), 25) & "</td>"
                    strhead = strhead & "<TD width = 25%>" & strFont & Strings.Left(Header(i + 1), 25) & "</td>"
                    If UBound(Header) > i + 2 Then
                        strhead = strhead & "<TD width = 25%><B>" & strFont & Strings.Left(Header(i + 2), 25) & "</td>"
                        strhead = strhead & "<TD width = 25%>" & strFont & Strings.Left(Header(i + 3), 25) & "</td>"
                    Else
                        strhead = strhead & "<TD width = 25%><B>" & "&nbsp;</td>"
                        strhead = strhead & "<TD width = 25%><B>" & "&nbsp;</td>"
                    End If
                    strhead = strhead & "</TR>"
                Next
                strhead = strhead & "</TABLE><BR>"
            End If

            ' strhead is appended only after the loop finishes, so an exception anywhere above,
            ' such as an index past the end of Header, leaves the whole header table out while the
            ' report itself still builds.
            strHTML = strHTML & strhead
        Catch ex As Exception
        End Try

        strHTML = strHTML & "<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white WIDTH = 1000>"
        strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
        colCount = BookDs.Tables(0).Columns.IndexOf("Qty")
        ' One slot per display position, holding the last value shown at that position.
        ' The last two slots hold the previous WONO and FACTORY texts.
        Dim OldVal(BookDs.Tables(0).Columns.Count - 1) As String

        ' Every block below appends one header cell and records its key, so the order of these
        ' blocks is the order of the report's columns. DataColumnCollection.Contains ignores case
        ' here, so "QTY" and "Qty" find the same column.
        ReDim strCompany(0)
        If BookDs.Tables(0).Columns.Contains("COMPANY") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "COMPANY" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "COMPANY"
        End If


        If BookDs.Tables(0).Columns.Contains("IPONO") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "IPONO" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "IPONO"
        End If
        If BookDs.Tables(0).Columns.Contains("ORDERNO") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "ORDER NO" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "ORDERNO"
        End If

        If BookDs.Tables(0).Columns.Contains("ORDERDT") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "ORDER DATE" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "ORDERDT"
        End If

        If BookDs.Tables(0).Columns.Contains("Merchant") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "Merchant" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "Merchant"
        End If

        ' BSHCODE and BUYER are both headed "BUYER"; if the table has both columns, two BUYER
        ' columns appear side by side.
        If BookDs.Tables(0).Columns.Contains("BSHCODE") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "BUYER" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "BSHCODE"
        End If
        If BookDs.Tables(0).Columns.Contains("BUYER") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "BUYER" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "BUYER"
        End If

        If BookDs.Tables(0).Columns.Contains("SEASON") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "SEASON" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "SEASON"
        End If


        If BookDs.Tables(0).Columns.Contains("STYLE") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "STYLE" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "STYLE"
        End If

        ' The FABRIC key depends on the check list, not on the table, so it can be present when
        ' the table has no FABRIC column; each row then shows "X" in that cell.
        If ChkLstCol.CheckedItems.Contains("Fabric") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "FABRIC" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "FABRIC"
        End If

        If ChkLstCol.CheckedItems.Contains("Counts") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "COUNTS" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "COUNTS"
            ' Only matters when QTY is not shown, because the QTY block below overwrites colCount.
            colCount = colCount + 1
        End If

        If BookDs.Tables(0).Columns.Contains("ARTNO") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "ART NO" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "ARTNO"
        End If

        If BookDs.Tables(0).Columns.Contains("GARMENT") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "GARMENT" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "GARMENT"
        End If

        If BookDs.Tables(0).Columns.Contains("COUNTRY") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "COUNTRY" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "COUNTRY"
        End If

        If BookDs.Tables(0).Columns.Contains("DEST") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "DESTINATION" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "DEST"
        End If

        If BookDs.Tables(0).Columns.Contains("SHIPMODE") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "SHIP MODE" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "SHIPMODE"
        End If

        If BookDs.Tables(0).Columns.Contains("QTY") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "ORDER QUANTITY" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "QTY"
            ' Counts the keys before QTY. For example, with keys COMPANY, ORDERNO, STYLE, QTY, QTY
            ' sits at index 4 and colCount becomes 3, the number of cells the total rows must span
            ' before the quantity totals.
            colCount = UBound(strCompany) - 1
        End If

        If BookDs.Tables(0).Columns.Contains("UNIT") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "UOM" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "UNIT"
        End If

        If BookDs.Tables(0).Columns.Contains("CANCELQTY") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "CANCELQTY" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "CANCELQTY"
        End If


        If BookDs.Tables(0).Columns.Contains("HOLDQTY") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "HOLDQTY" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "HOLDQTY"
        End If


        If BookDs.Tables(0).Columns.Contains("SHIPQTY") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "SHIP QUANTITY" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "SHIPQTY"
        End If


        If BookDs.Tables(0).Columns.Contains("BALQTY") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "BALANCE QUANTITY" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "BALQTY"
        End If


        If BookDs.Tables(0).Columns.Contains("CURR") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "CURRENCY" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "CURR"
        End If

        If BookDs.Tables(0).Columns.Contains("RATE") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "RATE" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "RATE"
        End If

        ' Only the header comes from TOTALVALUE; the value cell under it is computed in the QTY
        ' branch from Qty times Rate and is written only when a RATE column exists.
        If BookDs.Tables(0).Columns.Contains("TOTALVALUE") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "TOTAL VALUE" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "TOTALVALUE"
        End If

        If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "DEL DT" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "FACDELDT"
        End If


        If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "SHIP DATE" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "SHIPDATE"
        End If

        ' WONO and FACTORY keys follow the check list, and their cells draw from the WOQTY detail
        ' table rather than from a column of Tables(0).
        If ChkLstCol.CheckedItems.Contains("WoNo") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "WONO" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "WONO"
        End If

        If ChkLstCol.CheckedItems.Contains("Factory") = True Then
            strHTML = strHTML & "<TD><B>" & strFont & "FACTORY" & "</B></TD>"
            ReDim Preserve strCompany(UBound(strCompany) + 1)
            strCompany(UBound(strCompany)) = "FACTORY"
        End If

        strHTML = strHTML & "</TR>"
        ' ReDim without Preserve replaces the earlier array. With ten keys, OldVal gets slots 0 to
        ' 12, positions 1 to 10 follow the keys, and slots 11 and 12 are the WONO and FACTORY
        ' memories.
        ReDim OldVal(UBound(strCompany) + 2)

        ' Each pass writes one table row; the per-position suppression memory carries over from
        ' row to row, so a blank cell means the value is the same as the last one shown above it.
        For j As Integer = 0 To BookDs.Tables(0).Rows.Count - 1
            Dim drRows As DataRow
            drRows = BookDs.Tables(0).Rows(j)
            strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
            ' Runs from 1 because strCompany(0) is always empty.
            For i = 1 To UBound(strCompany)
                Select Case UCase(strCompany(i))
                    ' QTY emits every quantity and value cell for the row in this fixed order:
                    ' Qty, UNIT, CANCELQTY, HOLDQTY, SHIPQTY, BALQTY, CURR, RATE and the computed
                    ' value. Their own entries in strCompany therefore emit nothing.
                    Case "QTY"
                        ' Qty is written as stored, with no number formatting; the sums below go
                        ' through Val, which reads the leading digits of the value's text.
                        strHTML = strHTML & "<TD ALIGN = RIGHT>" & strFont & drRows("Qty") & "</TD>"
                        If BookDs.Tables(0).Columns.Contains("unit") = True Then
                            strHTML = strHTML & "<TD>" & strFont & Trim(drRows("UNIT")) & "&nbsp;</TD>"
                        End If
                        If BookDs.Tables(0).Columns.Contains("CANCELQTY") = True Then
                            ' Any positive cancel quantity is shown in red, while zero or negative
                            ' values use the plain font.
                            If Val(drRows("CANCELQTY")) > 0 Then
                                strHTML = strHTML & "<TD align = right>" & strFontB_Black & drRows("CANCELQTY") & "</TD>"
                            Else
                                strHTML = strHTML & "<TD align = right>" & strFont & drRows("CANCELQTY") & "</TD>"
                            End If
                            ' The cancel sum includes every row, whatever its sign.
                            dCancelQty = dCancelQty + Val(drRows("CANCELQTY"))
                        End If

                        If BookDs.Tables(0).Columns.Contains("HOLDQTY") = True Then
                            If Val(drRows("HOLDQTY")) > 0 Then
                                strHTML = strHTML & "<TD align = right>" & strFontB_Black & drRows("HOLDQTY") & "</TD>"
                            Else
                                strHTML = strHTML & "<TD align = right>" & strFont & drRows("HOLDQTY") & "</TD>"
                            End If
                            dHoldQty = dHoldQty + Val(drRows("HOLDQTY"))
                        End If

                        If BookDs.Tables(0).Columns.Contains("SHIPQTY") = True Then
                            strHTML = strHTML & "<TD align = right>" & strFont & drRows("SHIPQTY") & "</TD>"
                            dShipQty = dShipQty + Val(drRows("SHIPQTY"))
                        End If

                        If BookDs.Tables(0).Columns.Contains("BALQTY") = True Then
                            strHTML = strHTML & "<TD align = right>" & strFont & drRows("BALQTY") & "</TD>"

                            ' Only positive balances count toward the total, so rows with balances
                            ' 50 and -20 give a balance total of 50 although both values are
                            ' shown.
                            If Val(drRows("BALQTY")) > 0 Then
                                dBalQty = dBalQty + Val(drRows("BALQTY"))
                            End If
                        End If

                        If BookDs.Tables(0).Columns.Contains("CURR") = True Then
                            strHTML = strHTML & "<TD ALIGN = RIGHT>" & strFont & drRows("Curr") & "</TD>"
                        End If
                        If BookDs.Tables(0).Columns.Contains("RATE") = True Then
                            strHTML = strHTML & "<TD ALIGN = RIGHT>" & strFont & drRows("Rate") & "</TD>"
                            ' The row value is Qty times Rate rounded to two places and shown with
                            ' "#0.00"; for example Qty 120 and Rate 2.555 give 306.6, shown as
                            ' "306.60".
                            strHTML = strHTML & "<TD ALIGN = RIGHT>" & strFont & Format(Math.Round(Val(drRows("QTY")) * Val(drRows("Rate")), 2), "#0.00") & "</TD>"
                            ' The sum adds the unrounded products and is rounded only once in the
                            ' subtotal row, so it can differ by a cent from adding the shown row
                            ' values.
                            dOrdValue = dOrdValue + (Val(drRows("QTY")) * Val(drRows("Rate")))

                        End If
                        dQty = dQty + Val(drRows("QTY"))

                    ' These keys write nothing because the QTY branch has already written their
                    ' cells; removing this case would send them to Case Else and print them a
                    ' second time.
                    Case "CANCELQTY", "HOLDQTY", "SHIPQTY", "BALQTY", "CURR", "RATE", "TOTALVALUE"

                    Case "SHIPDATE"
                        If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then
                            strHTML = strHTML & "<TD ALIGN = Center>" & strFont & drRows("SHIPDATE") & "</TD>"
                        End If
                    Case "FACDELDT"
                        If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then
                            strHTML = strHTML & "<TD ALIGN = Center>" & strFont & drRows("FACDELDT") & "</TD>"
                        End If

                    ' These identifiers are never added to strCompany above, so this case writes
                    ' no cell.
                    Case "BUYERID", "ORDERID"

                    Case "ARTNO"
                        ' The art number is shown only when it differs, ignoring case, from the
                        ' last one shown here. For example, rows A1, a1, B2 print A1, a blank
                        ' cell, then B2.
                        If UCase(OldVal(i)) <> UCase(drRows("ARTNO")) Or blnNoSuppress Then
                            strHTML = strHTML & "<TD>" & strFont & Strings.Left(drRows("ARTNO"), 12) & "&nbsp;</TD>"
                            OldVal(i) = drRows("ARTNO")
                        Else
                            strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
                        End If


                    Case "UNIT"

                    ' STYLE is always printed in full, with no suppression and no 12-character
                    ' cut.
                    Case "STYLE"
                        strHTML = strHTML & "<TD>" & strFont & drRows("STYLE") & "&nbsp;</TD>"


                    Case "FABRIC"
                        ' A check-list column with no matching data column prints "X" on every
                        ' row.
                        If Not BookDs.Tables(0).Columns.Contains("FABRIC") Then
                            strHTML = strHTML & "<TD>" & strFont & "X" & "&nbsp;</TD>"
                        ElseIf UCase(OldVal(i)) <> UCase(drRows("FABRIC")) Or blnNoSuppress Then
                            strHTML = strHTML & "<TD>" & strFont & Strings.Left(drRows("FABRIC"), 12) & "&nbsp;</TD>"
                            OldVal(i) = drRows("FABRIC")
                        Else
                            strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
                        End If

                    Case "COUNTS"

                        If ChkLstCol.CheckedItems.Contains("Counts") = True Then
                            strHTML = strHTML & "<TD>" & strFont
                            strValue = ""
                            ' Counts come from the separate FABRIC table, matched on the row's
                            ' OrderId; only the first match is used.
                            If BookDs.Tables.Contains("FABRIC") = True Then
                                ' The filter puts OrderId in quotes, so the comparison runs
                                ' against the detail table's OrderId column as text; the main
                                ' table must therefore have an OrderId column whenever this runs.
                                drDetail = BookDs.Tables("FABRIC").Select(" OrderId = '" & drRows("OrderId") & "'")
                                If drDetail.Length > 0 Then
                                    strValue = strValue & drDetail(0)("Counts") & "&nbsp;"
                                    ' Suppression here uses the single strCheck value, which
                                    ' includes the trailing "&nbsp;". An "X" never updates it, so
                                    ' an "X" is always printed.
                                    If UCase(strCheck) <> UCase(strValue) Or blnNoSuppress Then
                                        strCheck = strValue
                                    Else
                                        strValue = "&nbsp;"
                                    End If
                                Else
                                    strValue = strValue & "X"
                                End If
                            Else
                                strValue = strValue & "X"
                            End If
                            ' The 12-character cut is taken after "&nbsp;" has been added to a
                            ' found value, so those six characters count toward the 12.
                            strHTML = strHTML & Strings.Left(strValue, 12) & "&nbsp;</TD>"
                        End If

                    Case "WONO"
                        If ChkLstCol.CheckedItems.Contains("WoNo") = True Then
                            strHTML = strHTML & "<TD align = center>" & strFont
                            strValue = ""
                            If BookDs.Tables.Contains("WOQTY") = True Then
                                ' Every WOQTY row for this order is joined into one cell, not just
                                ' the first one.
                                drDetail = BookDs.Tables("WOQTY").Select(" OrderId = '" & drRows("OrderId") & "'")
                                If drDetail.Length > 0 Then
                                    ' Entries are joined as number "/-" quantity with commas
                                    ' between them; for example, two rows W1 with 500 and W2 with
                                    ' 300 give "W1/-500,W2/-300".
                                    For k As Integer = 0 To UBound(drDetail)
                                        If k > 0 Then
                                            strValue = strValue & ","
                                        End If
                                        strValue = strValue & drDetail(k)("wono") & "/-" & drDetail(k)("WWoQty")
                                    Next
                                    ' Kept in the second-to-last OldVal slot, apart from the
                                    ' per-position slots; the WONO text is not cut to 12
                                    ' characters when it is written below.
                                    If UCase(OldVal(UBound(OldVal) - 1)) <> UCase(strValue) Or blnNoSuppress Then
                                        OldVal(UBound(OldVal) - 1) = strValue
                                    Else
                                        strValue = "&nbsp;"
                                    End If
                                Else
                                    strValue = strValue & "X"
                                End If
                            Else
                                strValue = strValue & "X"
                            End If
                            strHTML = strHTML & strValue & "&nbsp;</TD>"
                        End If
                    Case "FACTORY"
                        If ChkLstCol.CheckedItems.Contains("Factory") = True Then
                            strHTML = strHTML & "<TD align = center>" & strFont
                            strValue = ""
                            If BookDs.Tables.Contains("WOQTY") = True Then
                                drDetail = BookDs.Tables("WOQTY").Select(" OrderId = '" & drRows("OrderId") & "'")
                                If drDetail.Length > 0 Then
                                    For k As Integer = 0 To UBound(drDetail)
                                        If k > 0 Then
                                            strValue = strValue & ","
                                        End If
                                        ' Factory names of all matching WOQTY rows are joined with
                                        ' commas, and the cell is cut to 12 characters when
                                        ' written, so a long list shows only its start.
                                        strValue = strValue & drDetail(k)("accname")
                                    Next

                                    ' Suppression compares the whole joined text, so a change in
                                    ' any one factory name prints the cell again.
                                    If UCase(OldVal(UBound(OldVal))) <> UCase(strValue) Or blnNoSuppress Then
                                        OldVal(UBound(OldVal)) = strValue
                                    Else
                                        strValue = "&nbsp;"
                                    End If
                                Else
                                    strValue = strValue & "X"
                                End If
                            Else
                                strValue = strValue & "X"
                            End If
                            strHTML = strHTML & Strings.Left(strValue, 12) & "&nbsp;</TD>"
                        End If
                    Case Else

                        ' Handles COMPANY, IPONO, ORDERNO, ORDERDT, Merchant, BSHCODE, BUYER,
                        ' SEASON, COUNTRY, DEST, SHIPMODE and GARMENT by reading the column named
                        ' by the upper-cased key. Each position is suppressed on its own, so a
                        ' repeated order number stays blank even when the company beside it
                        ' changes.
                        If UCase(OldVal(i)) <> UCase(drRows(UCase(strCompany(i)))) Or blnNoSuppress Then
                            strHTML = strHTML & "<TD>" & strFont & Strings.Left(drRows(UCase(strCompany(i))), 12) & " &nbsp;</TD>"
                            OldVal(i) = drRows(UCase(strCompany(i)))
                        Else
                            strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
                        End If

                End Select
            Next i

            strHTML = strHTML & "</TR>"
            ' Reads BUYERID on every row, so any non-empty table must carry a BUYERID column or
            ' the DataRow lookup fails.
            intbuyerid = Val(drRows("BUYERID"))
            drRows = Nothing
        Next j


        Dim drTemp As DataRow

        ' The subtotal row is written only when there are rows, and it takes its cells in the same
        ' order and under the same conditions as the QTY branch, so the totals stay under their
        ' columns.
        If BookDs.Tables(0).Rows.Count > 0 Then
            drTemp = BookDs.Tables(0).Rows(BookDs.Tables(0).Rows.Count - 1)
            strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
            ' The blank span lines the totals up under the quantity columns, because colCount is
            ' the number of displayed columns left of the quantity.
            strHTML = strHTML & "<TD COLSPAN = " & colCount.ToString & ">" & "&nbsp;" & "</TD>"
            ' Sums use the default ToString, with no rounding or fixed decimals, unlike the order
            ' value.
            If BookDs.Tables(0).Columns.Contains("QTY") = True Then
                strHTML = strHTML & "<TD ALIGN = RIGHT><B>" & strFont & dQty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("UNIT") = True Then
                strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
            End If
            ' Cancel and hold totals always use the red font, whatever their value.
            If BookDs.Tables(0).Columns.Contains("CANCELQTY") = True Then
                strHTML = strHTML & "<TD ALIGN = RIGHT><B>" & strFontB_Black & dCancelQty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("HOLDQTY") = True Then
                strHTML = strHTML & "<TD ALIGN = RIGHT><B>" & strFontB_Black & dHoldQty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("SHIPQTY") = True Then
                strHTML = strHTML & "<TD ALIGN = RIGHT><B>" & strFont & dShipQty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("BALQTY") = True Then
                strHTML = strHTML & "<TD ALIGN = RIGHT><B>" & strFont & dBalQty.ToString & "</B></TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("CURR") = True Then
                strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
            End If

            If BookDs.Tables(0).Columns.Contains("RATE") = True Then
                ' A blank cell under RATE comes first, then the order value total rounded once to
                ' two places.
                strHTML = strHTML & "<TD ALIGN = RIGHT>" & "&nbsp;</TD>" & "<TD align = right><b>" & strFont & Format(Math.Round(dOrdValue, 2), "#0.00") & "</b></TD>"
            End If

            If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then
                strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
            End If

            If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then
                strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
            End If
            If ChkLstCol.CheckedItems.Contains("WoNo") = True Then
                strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
            End If
            If ChkLstCol.CheckedItems.Contains("Factory") = True Then
                strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
            End If

            strHTML = strHTML & "</TR>"


            ' The group sums are added into the grand sums before they are zeroed just below; the
            ' order sum is not carried over.
            dGQty = dGQty + dQty
            dGBalQty = dGBalQty + dBalQty
            dGShipQty = dGShipQty + dShipQty
            dGCancelQty = dGCancelQty + dCancelQty
            dGHoldQty = dGHoldQty + dHoldQty

            dQty = 0 : dOrdValue = 0 : dShipQty = 0 : dBalQty = 0
            dCancelQty = 0 : dHoldQty = 0
            ' Clearing OldVal means the first row of any later group would print all its values
            ' again.
            Array.Clear(OldVal, 0, OldVal.Length)

        End If

        drTemp = Nothing

        ' The grand-total row is written even when the table has no rows, and then shows zeros.
        strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
        strHTML = strHTML & "<TD COLSPAN = " & colCount.ToString & ">" & "&nbsp;" & "</TD>"
        If BookDs.Tables(0).Columns.Contains("QTY") = True Then
            strHTML = strHTML & "<TD ALIGN = RIGHT><B>" & strFont & dGQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("UNIT") = True Then
            strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("CANCELQTY") = True Then
            strHTML = strHTML & "<TD ALIGN = RIGHT><B>" & strFontB_Black & dGCancelQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("HOLDQTY") = True Then
            strHTML = strHTML & "<TD ALIGN = RIGHT><B>" & strFontB_Black & dGHoldQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("SHIPQTY") = True Then
            strHTML = strHTML & "<TD ALIGN = RIGHT><B>" & strFont & dGShipQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("BALQTY") = True Then
            strHTML = strHTML & "<TD ALIGN = RIGHT><B>" & strFont & dGBalQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("CURR") = True Then
            strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("RATE") = True Then
            ' The grand-total row has no value total, so both cells under RATE and the value
            ' column stay blank.
            strHTML = strHTML & "<TD ALIGN = RIGHT>" & "&nbsp;</TD>" & "<TD align = right><b>" & "&nbsp;</b></TD>"

        End If

        If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then
            strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
        End If

        If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then
            strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
        End If

        If ChkLstCol.CheckedItems.Contains("WoNo") = True Then
            strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
        End If
        If ChkLstCol.CheckedItems.Contains("Factory") = True Then
            strHTML = strHTML & "<TD>" & "&nbsp;</TD>"
        End If

        strHTML = strHTML & "</TR>"

        dQty = 0 : dOrdValue = 0 : dShipQty = 0 : dBalQty = 0
        dCancelQty = 0 : dHoldQty = 0
        Array.Clear(OldVal, 0, OldVal.Length)

        strTemp = ""
        strCheck = ""

        strHTML = strHTML & "</TABLE>"

        strHTML = strHTML & "</BODY></HTML>"

        ' The caller receives the whole page as a single string.
        Return strHTML

    End Function


#End Region


End Class
