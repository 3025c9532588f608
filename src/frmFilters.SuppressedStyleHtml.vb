' Renders a booked-order report as a single HTML string built from the first table of a DataSet,
' with rows grouped by buyer. A small table of caption/value pairs heads the page, followed by a
' grid whose columns depend on which fields the table carries and which items are ticked in
' ChkLstCol. Each buyer group ends in a subtotal row, and the grid ends in a grand-total row.
' Repeated text values are blanked unless blnNoSuppress is set. Work-order and factory cells are
' looked up per order in an optional "WOQTY" table of the same DataSet.
#Region "Namespace"
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Core
Imports ADODB
Imports zxing
#End Region

Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

#Region " PrintHTMLstyle(Openxml) "
    ''' <summary>
    ''' Returns the whole HTML document. Header is read from index 2 onward, in caption/value pairs,
    ''' two pairs per table row; indexes 0 and 1 are never shown. The method also reads form state
    ''' (Tag, ChkLstCol, blnNoSuppress), so those must be set before it is called.
    ''' </summary>
    Private Function PrintHTMLstyle(ByVal BookDs As DataSet, ByVal Header() As String)
        ' Tblstr is the normal cell font; Tblstr1 is the red variant, used for cancel and hold
        ' quantities above zero and for their subtotals.
        Dim Tblstr As String = "<Font Face = verdana size = 1.4>"
        Dim Tblstr1 As String = "<Font Face = verdana size = 1.4 Color=Red>"

        Dim j As Integer
        Dim HeadColmnCount As Integer

        Dim RowDs As DataRow

        Dim OrderIdRowDs() As DataRow
        Dim strtmp1 As String, strtmp2 As String

        ' OrdQty, ShipQty and BalQty are per-buyer subtotals, as are ActRowSubTotal (cancel),
        ' RowRem (hold) and RowSubTotal (value); all are reset after each subtotal row is written.
        Dim OrdQty, ShipQty, BalQty As Double
        ' PrevBuyerId holds the buyer of the previous row and starts at 0.
        Dim PrevBuyerId As Integer, RowSubTotal, ActRowSubTotal As Double

        ' Grand totals are fed only when a buyer subtotal row is written, so each is a sum of
        ' subtotals rather than of raw rows.
        Dim TotOrd, TotBal, TotShip, TotCan, TotHQty As Double

        Dim RowRem As Double

        Dim WoNoStr, FactoryStr, tmpWoNoStr As String

        ' strtmp2 starts as Nothing, which the & operator treats as an empty string.
        strtmp2 = strtmp2 & "<HTML><BODY>"
        ' A Tag of "BOR" selects the plain title; any other Tag gets the country-wise title.
        If Me.Tag = "BOR" Then
            strtmp2 = strtmp2 & "<H4 align = center> BOOKED ORDER REPORT </H4>"

        Else
            strtmp2 = strtmp2 & "<H4 align = center> BOOKED ORDER REPORT-(Countrywise) </H4>"
        End If

        Try
            ' At least three entries (UBound 2) are needed for the caption table. For example,
            ' UBound 7 gives one row from indexes 2 to 5, then a row from indexes 6 and 7 padded
            ' with two blank cells.
            If UBound(Header) > 1 Then
                strtmp1 = strtmp1 & "<TABLE Align = center BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white WIDTH = 700>"
                For i As Integer = 2 To UBound(Header) Step 4
                    strtmp1 = strtmp1 & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    ' Every caption and value is cut to 25 characters.
                    strtmp1 = strtmp1 & "<TD width = 25%><B>" & Tblstr & Microsoft.VisualBasic.Left(Header(i), 25) & "</td>"
                    strtmp1 = strtmp1 & "<TD width = 25%>" & Tblstr & Microsoft.VisualBasic.Left(Header(i + 1), 25) & "</td>"
                    ' When fewer than four entries remain, the right-hand pair is left blank. If
                    ' the array ends on a caption with no value, Header(i + 1) throws, the Catch
                    ' skips the append below, and the report goes on without any caption table.
                    If UBound(Header) > i + 2 Then
                        strtmp1 = strtmp1 & "<TD width = 25%><B>" & Tblstr & Microsoft.VisualBasic.Left(Header(i + 2), 25) & "</td>"
                        strtmp1 = strtmp1 & "<TD width = 25%>" & Tblstr & Microsoft.VisualBasic.Left(Header(i + 3), 25) & "</td>"
                    Else
                        strtmp1 = strtmp1 & "<TD width = 25%><B>&nbsp;</td>"
                        strtmp1 = strtmp1 & "<TD width = 25%><B>&nbsp;</td>"
                    End If

                    strtmp1 = strtmp1 & "</TR>"
                Next
                strtmp1 = strtmp1 & "</TABLE><BR>"
            End If
            strtmp2 = strtmp2 & strtmp1
        Catch ex As Exception
        End Try

        strtmp2 = strtmp2 & "<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white WIDTH = 1000>"
        strtmp2 = strtmp2 & "<TR bordercolordark=White  bordercolorlight=Gray>"

        ' HeadColmnCount is the colspan of the blank cell that opens every total row, so the
        ' figures line up from the quantity columns onward. It is Qty's position in the DataTable
        ' plus one, and one more when Fabric is ticked. For example, Qty at index 6 gives a span
        ' of 7. IndexOf returns -1 when Qty is absent, giving a span of 0.
        HeadColmnCount = BookDs.Tables(0).Columns.IndexOf("Qty") + 1

        ' PrevRowStr keeps the last shown text for each grid column for suppression, indexed by
        ' Label position. Its last two slots are taken by the work-order and factory cells
        ' whatever their position.
        Dim PrevRowStr((BookDs.Tables(0).Columns.Count) - 1) As String
        ' Label(0) stays empty. Names start at index 1, and the row loop also starts at 1, so
        ' Label order is the order of both header cells and data cells.
        Dim Label((0)) As String

        ' Each block below adds a header cell only when its field exists and records the field
        ' name in Label. The order of these blocks fixes the column order of the grid.
        If BookDs.Tables(0).Columns.Contains("COMPANY") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "COMPANY</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "COMPANY"
        End If

        If BookDs.Tables(0).Columns.Contains("IPONO") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "IPONO</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "IPONO"
        End If

        If BookDs.Tables(0).Columns.Contains("ORDERNO") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "ORDER NO</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "ORDERNO"
        End If

        If BookDs.Tables(0).Columns.Contains("ORDERDT") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "ORDER DATE</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "ORDERDT"
        End If

        If BookDs.Tables(0).Columns.Contains("Merchant") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "Merchant</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "Merchant"
        End If

        If BookDs.Tables(0).Columns.Contains("BSHCODE") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "BUYER</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "BSHCODE"
        End If

        ' BSHCODE and BUYER are both headed "BUYER"; if the table has both, two such columns
        ' appear.
        If BookDs.Tables(0).Columns.Contains("BUYER") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "BUYER</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "BUYER"
        End If

        If BookDs.Tables(0).Columns.Contains("SEASON") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "SEASON</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "SEASON"
        End If

        If BookDs.Tables(0).Columns.Contains("STYLE") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "STYLE</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "STYLE"
        End If

        ' Fabric, WoNo and Factory follow the checklist, not the table's columns. Fabric's value
        ' is still read from the row field FABRIC by the Case Else branch.
        If ChkLstCol.CheckedItems.Contains("Fabric") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "FABRIC</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "FABRIC"
            HeadColmnCount = HeadColmnCount + 1
        End If

        If BookDs.Tables(0).Columns.Contains("ARTNO") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "ART NO</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "ARTNO"
        End If

        If BookDs.Tables(0).Columns.Contains("GARMENT") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "GARMENT</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "GARMENT"
        End If

        If BookDs.Tables(0).Columns.Contains("COUNTRY") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "COUNTRY</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "COUNTRY"
        End If

        If BookDs.Tables(0).Columns.Contains("DEST") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "DESTINATION</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "DEST"
        End If

        If BookDs.Tables(0).Columns.Contains("SHIPMODE") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "SHIP MODE</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "SHIPMODE"
        End If

        If BookDs.Tables(0).Columns.Contains("UNIT") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "UOM</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "UNIT"
        End If

        ' Only the QTY label writes data cells for quantity, currency, rate and value; see Case
        ' "QTY" in the row loop.
        If BookDs.Tables(0).Columns.Contains("QTY") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "Order QUANTITY</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "QTY"
        End If

        If BookDs.Tables(0).Columns.Contains("CANCELQTY") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "CANCEL QUANTITY</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "CANCELQTY"
        End If

        If BookDs.Tables(0).Columns.Contains("HOLDQTY") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "HOLD QUANTITY</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "HOLDQTY"
        End If

        If BookDs.Tables(0).Columns.Contains("SHIPQTY") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "SHIPPED QUANTITY</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "SHIPQTY"
        End If

        If BookDs.Tables(0).Columns.Contains("BALQTY") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "BALANCE QUANTITY</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "BALQTY"
        End If

        If BookDs.Tables(0).Columns.Contains("CURR") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "CURRENCY</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "CURR"
        End If

        If BookDs.Tables(0).Columns.Contains("RATE") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "RATE</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "RATE"
        End If

        ' This second RATE check adds the computed TOTAL VALUE column, so it is present exactly
        ' when RATE is. No field named TOTALVALUE is ever read.
        If BookDs.Tables(0).Columns.Contains("RATE") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "TOTAL VALUE</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "TOTALVALUE"
        End If

        If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "DEL DT</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "FACDELDT"
        End If

        If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "SHIP DATE</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "SHIPDATE"
        End If
        If ChkLstCol.CheckedItems.Contains("WoNo") Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "WONO</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "WONO"
        End If

        If ChkLstCol.CheckedItems.Contains("Factory") Then
            strtmp2 = strtmp2 & "<TD><B>" & Tblstr & "FACTORY</B></TD>"
            ReDim Preserve Label(UBound(Label) + 1)
            Label(UBound(Label)) = "FACTORY"
        End If
        strtmp2 = strtmp2 & "</TR>"
        strtmp2 = strtmp2 & "<TR bordercolordark=White  bordercolorlight=Gray>"

        ' Each change of BUYERID closes a group. Rows should therefore arrive with each buyer's
        ' rows together; a buyer appearing in two separate runs gets two subtotals.
        For i As Integer = 0 To BookDs.Tables(0).Rows.Count - 1

            RowDs = BookDs.Tables(0).Rows(i)

            ' The i > 0 test stops the initial PrevBuyerId of 0 from producing a subtotal before
            ' the first row. Val turns a non-numeric BUYERID into 0.
            If (PrevBuyerId <> Val(RowDs.Item("BUYERID"))) And i > 0 Then

                strtmp2 = strtmp2 & "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' A blank span sits under the descriptive columns, followed by the group totals in
                ' the same order as the header cells from QTY onward.
                strtmp2 = strtmp2 & "<TD COLSPAN = " & HeadColmnCount.ToString & ">&nbsp;</TD>"

                If BookDs.Tables(0).Columns.Contains("QTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr & OrdQty.ToString & "</B></TD>"
                If BookDs.Tables(0).Columns.Contains("CANCELQTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr1 & ActRowSubTotal.ToString & "</B></TD>"
                If BookDs.Tables(0).Columns.Contains("HOLDQTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr1 & RowRem.ToString & "</B></TD>"
                If BookDs.Tables(0).Columns.Contains("SHIPQTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr & ShipQty.ToString & "</B></TD>"
                If BookDs.Tables(0).Columns.Contains("BALQTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr & BalQty.ToString & "</B></TD>"

                If BookDs.Tables(0).Columns.Contains("CURR") = True Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
                ' RATE contributes two cells: a blank one under the rate and the group value,
                ' rounded to two decimals.
                If BookDs.Tables(0).Columns.Contains("RATE") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT>&nbsp;</TD><TD align = right><b>" & Tblstr & Format(Math.Round(RowSubTotal, 2), "#0.00") & "</b></TD>"

                If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
                If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
                If ChkLstCol.CheckedItems.Contains("WoNo") Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
                If ChkLstCol.CheckedItems.Contains("Factory") Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"

                strtmp2 = strtmp2 & "</TR>"

                ' Fold the finished group into the grand totals before its counters are reset.
                TotOrd = TotOrd + OrdQty
                TotBal = TotBal + BalQty
                TotShip = TotShip + ShipQty
                TotCan = TotCan + ActRowSubTotal
                TotHQty = TotHQty + RowRem

                OrdQty = 0
                RowSubTotal = 0
                BalQty = 0
                ShipQty = 0
                ActRowSubTotal = 0
                RowRem = 0
                ' Clearing PrevRowStr makes the first row of the next buyer show all its text
                ' values again, instead of blanks carried over from the last group.
                Array.Clear(PrevRowStr, 0, PrevRowStr.Length)
                WoNoStr = ""
                FactoryStr = ""
            End If

            strtmp2 = strtmp2 & "<TR bordercolordark=White  bordercolorlight=Gray>"

            ' Walk the labels in header order so each data cell lands under its own header.
            For j = 1 To UBound(Label)
                Select Case UCase(Label(j))
                    ' Writes the order quantity, then cancel, hold, shipped, balance, currency,
                    ' rate and value in the same fixed order as their header blocks. Each numeric
                    ' cell is also added to its group subtotal.
                    Case "QTY"
                        strtmp2 = strtmp2 & "<TD ALIGN = RIGHT>" & Tblstr & RowDs.Item("Qty") & "</TD>"
                        If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
                            ' A positive cancel quantity is shown in red; zero or less uses the
                            ' normal font.
                            If Val(RowDs.Item("CANCELQTY")) > 0 Then
                                strtmp2 = strtmp2 & "<TD align = right>" & Tblstr1 & RowDs.Item("CANCELQTY") & "</TD>"
                            Else
                                strtmp2 = strtmp2 & "<TD align = right>" & Tblstr & RowDs.Item("CANCELQTY") & "</TD>"
                            End If

                            ActRowSubTotal = ActRowSubTotal + Val(RowDs.Item("CANCELQTY"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
                            If Val(RowDs.Item("HOLDQTY")) > 0 Then
                                strtmp2 = strtmp2 & "<TD align = right>" & Tblstr1 & RowDs.Item("HOLDQTY") & "</TD>"
                            Else
                                strtmp2 = strtmp2 & "<TD align = right>" & Tblstr & RowDs.Item("HOLDQTY") & "</TD>"
                            End If
                            RowRem = RowRem + Val(RowDs.Item("HOLDQTY"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
                            strtmp2 = strtmp2 & "<TD align = right>" & Tblstr & RowDs.Item("SHIPQTY") & "</TD>"
                            ShipQty = ShipQty + Val(RowDs.Item("SHIPQTY"))
                        End If
                        If BookDs.Tables(0).Columns.Contains("BALQTY") Then
                            strtmp2 = strtmp2 & "<TD align = right>" & Tblstr & RowDs.Item("BALQTY") & "</TD>"
                            ' Only positive balances count toward BalQty. For example, balances of
                            ' 100 and -20 give a subtotal of 100, while both cells still show
                            ' their raw values.
                            If Val(RowDs.Item("BALQTY")) > 0 Then BalQty = BalQty + Val(RowDs.Item("BALQTY"))
                        End If

                        If BookDs.Tables(0).Columns.Contains("CURR") Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT>" & Tblstr & RowDs.Item("Curr") & "</TD>"

                        If BookDs.Tables(0).Columns.Contains("RATE") Then
                            strtmp2 = strtmp2 & "<TD ALIGN = RIGHT>" & Tblstr & RowDs.Item("Rate") & "</TD>"
                            ' Row value is QTY times Rate, rounded to two decimals for display;
                            ' for example, Qty 10 at Rate 2.5 shows 25.00. The subtotal below adds
                            ' the unrounded products and is rounded only when printed.
                            strtmp2 = strtmp2 & "<TD ALIGN = RIGHT>" & Tblstr & Format(Math.Round(Val(RowDs.Item("QTY")) * Val(RowDs.Item("Rate")), 2), "#0.00") & "</TD>"
                            RowSubTotal = RowSubTotal + (Val(RowDs.Item("QTY")) * Val(RowDs.Item("Rate")))
                        End If

                        OrdQty = OrdQty + Val(RowDs.Item("QTY"))

                    ' These labels write nothing here because Case "QTY" already wrote their
                    ' cells. Without this empty case, Case Else would add duplicate cells.
                    Case "SHIPQTY", "BALQTY", "CANCELQTY", "HOLDQTY", "CURR", "RATE", "TOTALVALUE"

                    Case "SHIPDATE"
                        If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then strtmp2 = strtmp2 & "<TD ALIGN = Center>" & Tblstr & RowDs.Item("SHIPDATE") & "</TD>"
                    Case "FACDELDT"
                        If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then strtmp2 = strtmp2 & "<TD ALIGN = Center>" & Tblstr & RowDs.Item("FACDELDT") & "</TD>"
                    ' BUYERID and ORDERID never produce a cell of their own.
                    Case "BUYERID", "ORDERID"
                    Case "ARTNO"
                        ' ARTNO is suppressed like other text. The full value is compared
                        ' case-insensitively, but only the first 12 characters are shown.
                        If UCase(PrevRowStr(j)) <> UCase(RowDs.Item("ARTNO")) Or blnNoSuppress = True Then
                            strtmp2 = strtmp2 & "<TD>" & Tblstr & Microsoft.VisualBasic.Left(RowDs.Item("ARTNO"), 12) & "&nbsp;</TD>"
                            PrevRowStr(j) = RowDs.Item("ARTNO")
                        Else
                            strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
                        End If
                    Case "STYLE"
                        ' STYLE is always shown in full and is never suppressed.
                        strtmp2 = strtmp2 & "<TD>" & Tblstr & RowDs.Item("STYLE") & "&nbsp;</TD>"

                    Case "WONO"
                        If ChkLstCol.CheckedItems.Contains("WoNo") Then
                            strtmp2 = strtmp2 & "<TD align = center>" & Tblstr

                            tmpWoNoStr = ""
                            If BookDs.Tables.Contains("WOQTY") Then
                                ' The filter quotes OrderId in single quotes. Each matching WOQTY
                                ' row stands for one work order of this order.
                                OrderIdRowDs = BookDs.Tables("WOQTY").Select(" OrderId = '" & RowDs.Item("OrderId") & "'")

                                If OrderIdRowDs.Length > 0 Then
                                    For Wi As Integer = 0 To UBound(OrderIdRowDs)
                                        If Wi > 0 Then tmpWoNoStr = tmpWoNoStr & ","
                                        ' Each entry is the work-order number, "/-", then its
                                        ' quantity, and entries are joined by commas. For example,
                                        ' two work orders with quantities 500 and 300 give
                                        ' "A/-500,B/-300".
                                        tmpWoNoStr = tmpWoNoStr & OrderIdRowDs(Wi).Item("wono") & "/-" & OrderIdRowDs(Wi).Item("WWoQty")
                                    Next
                                    ' Work-order suppression uses the second-to-last PrevRowStr
                                    ' slot. A list equal, ignoring case, to the previously shown
                                    ' one is blanked.
                                    If UCase(PrevRowStr(UBound(PrevRowStr) - 1)) <> UCase(tmpWoNoStr) Or blnNoSuppress = True Then
                                        PrevRowStr(UBound(PrevRowStr) - 1) = tmpWoNoStr

                                    Else
                                        tmpWoNoStr = "&nbsp;"
                                    End If
                                Else
                                    ' "X" marks an order with no work-order rows, or a dataset
                                    ' without WOQTY. It is never stored for suppression, so it
                                    ' repeats on every such row.
                                    tmpWoNoStr = tmpWoNoStr & "X"
                                End If
                            Else
                                tmpWoNoStr = tmpWoNoStr & "X"
                            End If

                            strtmp2 = strtmp2 & tmpWoNoStr & "&nbsp;</TD>"
                        End If

                    Case "FACTORY"
                        If ChkLstCol.CheckedItems.Contains("Factory") Then
                            strtmp2 = strtmp2 & "<TD align = center>" & Tblstr

                            tmpWoNoStr = ""
                            If BookDs.Tables.Contains("WOQTY") Then
                                OrderIdRowDs = BookDs.Tables("WOQTY").Select(" OrderId = '" & RowDs.Item("OrderId") & "'")

                                If OrderIdRowDs.Length > 0 Then
                                    For Wi As Integer = 0 To UBound(OrderIdRowDs)
                                        If Wi > 0 Then tmpWoNoStr = tmpWoNoStr & ","
                                        ' Factory names come from the accname field of the same
                                        ' WOQTY rows, joined by commas, and are suppressed via the
                                        ' last PrevRowStr slot.
                                        tmpWoNoStr = tmpWoNoStr & OrderIdRowDs(Wi).Item("accname")
                                    Next

                                    If UCase(PrevRowStr(UBound(PrevRowStr))) <> UCase(tmpWoNoStr) Or blnNoSuppress = True Then
                                        PrevRowStr(UBound(PrevRowStr)) = tmpWoNoStr

                                    Else
                                        tmpWoNoStr = "&nbsp;"
                                    End If
                                Else
                                    tmpWoNoStr = tmpWoNoStr & "X"
                                End If
                            Else
                                tmpWoNoStr = tmpWoNoStr & "X"
                            End If

                            ' The factory list is cut to 12 characters only after the suppression
                            ' check, which compares the full list.
                            strtmp2 = strtmp2 & Microsoft.VisualBasic.Left(tmpWoNoStr, 12) & "&nbsp;</TD>"
                        End If

                    Case Else
                        ' All other labels, FABRIC included, read the row field named by the
                        ' upper-cased label. The value is shown cut to 12 characters, unless it
                        ' matches, ignoring case, the last value shown in this column within the
                        ' current buyer group while blnNoSuppress is False.
                        If (UCase(PrevRowStr(j)) <> UCase(RowDs.Item(UCase(Label(j)))) Or blnNoSuppress = True) Then
                            strtmp2 = strtmp2 & "<TD>" & Tblstr & Microsoft.VisualBasic.Left(RowDs.Item(UCase(Label(j))), 12) & " &nbsp;</TD>"
                            PrevRowStr(j) = RowDs.Item(UCase(Label(j)))
                        Else
                            strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
                        End If

                End Select
            Next

            strtmp2 = strtmp2 & "</TR>"
            ' Remember this buyer for the group-change test on the next row.
            PrevBuyerId = Val(RowDs.Item("BUYERID"))
            RowDs = Nothing

        Next

        'Getting Total for the Country
        Dim TotRow As DataRow = If(BookDs.Tables(0).Rows.Count > 0, BookDs.Tables(0).Rows(BookDs.Tables(0).Rows.Count - 1), Nothing)

        ' After the loop, the last group's subtotal is still pending and is written here. With no
        ' rows at all, only the header row and an all-zero grand-total row appear.
        If BookDs.Tables(0).Rows.Count > 0 Then
            strtmp2 = strtmp2 & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strtmp2 = strtmp2 & "<TD COLSPAN = " & HeadColmnCount.ToString & ">&nbsp;</TD>"

            If BookDs.Tables(0).Columns.Contains("QTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr & OrdQty.ToString & "</B></TD>"
            If BookDs.Tables(0).Columns.Contains("CANCELQTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr1 & ActRowSubTotal.ToString & "</B></TD>"
            If BookDs.Tables(0).Columns.Contains("HOLDQTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr1 & RowRem.ToString & "</B></TD>"
            If BookDs.Tables(0).Columns.Contains("SHIPQTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr & ShipQty.ToString & "</B></TD>"
            If BookDs.Tables(0).Columns.Contains("BALQTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr & BalQty.ToString & "</B></TD>"

            If BookDs.Tables(0).Columns.Contains("CURR") = True Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
            If BookDs.Tables(0).Columns.Contains("RATE") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT>&nbsp;</TD><TD align = right><b>" & Tblstr & Format(Math.Round(RowSubTotal, 2), "#0.00") & "</b></TD>"

            If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
            If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
            If ChkLstCol.CheckedItems.Contains("WoNo") Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
            If ChkLstCol.CheckedItems.Contains("Factory") Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"

            strtmp2 = strtmp2 & "</TR>"

            ' The last group joins the grand totals the same way earlier groups did at each buyer
            ' change.
            TotOrd = TotOrd + OrdQty
            TotShip = TotShip + ShipQty
            TotBal = TotBal + BalQty
            TotCan = TotCan + ActRowSubTotal
            TotHQty = TotHQty + RowRem

            OrdQty = 0
            ActRowSubTotal = 0
            RowRem = 0
            RowSubTotal = 0
            ShipQty = 0
            BalQty = 0

            ' Clearing here leaves no suppression state behind for the grand-total row.
            Array.Clear(PrevRowStr, 0, PrevRowStr.Length)
        End If
        TotRow = Nothing

        strtmp2 = strtmp2 & "<TR bordercolordark=White  bordercolorlight=Gray>"
        strtmp2 = strtmp2 & "<TD COLSPAN = " & HeadColmnCount.ToString & ">&nbsp;</TD>"
        ' The grand-total row sums all subtotals. The value column is left blank, so there is no
        ' overall value figure.
        If BookDs.Tables(0).Columns.Contains("QTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr & TotOrd.ToString & "</B></TD>"
        If BookDs.Tables(0).Columns.Contains("CANCELQTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr1 & TotCan.ToString & "</B></TD>"
        If BookDs.Tables(0).Columns.Contains("HOLDQTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr1 & TotHQty.ToString & "</B></TD>"
        If BookDs.Tables(0).Columns.Contains("SHIPQTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr & TotShip.ToString & "</B></TD>"
        If BookDs.Tables(0).Columns.Contains("BALQTY") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT><B>" & Tblstr & TotBal.ToString & "</B></TD>"

        If BookDs.Tables(0).Columns.Contains("CURR") = True Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
        If BookDs.Tables(0).Columns.Contains("RATE") = True Then strtmp2 = strtmp2 & "<TD ALIGN = RIGHT>&nbsp;</TD><TD align = right><b>&nbsp;</b></TD>"

        If BookDs.Tables(0).Columns.Contains("SHIPDATE") = True Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
        If BookDs.Tables(0).Columns.Contains("FACDELDT") = True Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
        If ChkLstCol.CheckedItems.Contains("WoNo") Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"
        If ChkLstCol.CheckedItems.Contains("Factory") Then strtmp2 = strtmp2 & "<TD>&nbsp;</TD>"

        strtmp2 = strtmp2 & "</TR>"

        ' Counters are zeroed after the last output; nothing reads them afterwards.
        OrdQty = 0
        RowSubTotal = 0
        ShipQty = 0
        BalQty = 0
        ActRowSubTotal = 0
        RowRem = 0

        Array.Clear(PrevRowStr, 0, PrevRowStr.Length)
        WoNoStr = ""
        FactoryStr = ""

        ' Close the grid and the document; the caller receives one complete HTML page.
        strtmp2 = strtmp2 & "</TABLE>"
        strtmp2 = strtmp2 & "</BODY></HTML>"

        Return strtmp2

    End Function
#End Region


End Class
