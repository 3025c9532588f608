' Builds an HTML order sheet from a four-table DataSet: one table row per order and color, a group
' of columns per size, page totals and grand totals. The data comes from Format3Ds when sizes are
' listed in lstSizes, and from GetF3Ds otherwise. Table 0 holds the sizes (ASize), table 1 the
' orders (OrderId), table 2 one row per order and color (with Total), and table 3 the quantities
' per order, color and size. chkSizeWise chooses between four columns per size (Order, Cancel,
' Hold, Current) and a single order-quantity column per size. Rows are split into pages of txtsize
' rows, or 27 when that box reads as zero, and each page ends with a Page Total row followed by a
' call to Heading with the next page number.
Imports System.Data.SqlClient
Imports System.text
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports elveLix.Isst
Imports elveLix.Isst.Utilities
Imports System.web.UI.WebControls
Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form


#Region "Order_Sheet_F3"
    ''' <summary>
    ''' Returns the whole sheet as one HTML string, or Nothing when a message box has been shown
    ''' instead. Ds and TOTALQTY are not read here; they are only passed on to Heading at each page
    ''' break.
    ''' </summary>
    Private Function OrderSheetF3(ByVal Ds As DataSet, ByVal TOTALQTY As String) As String
        Dim ObjStrBuil As New StringBuilder
        Dim mStrFontSize As String
        Dim mStrColor As String
        ' Incremented once per printed color row, but overwritten with the txtsize value before
        ' each page check when that value is non-zero, so in that mode it holds the page length
        ' rather than a count.
        Dim Total_Of_One_OrderNo As Integer = 0
        Dim OrderQty As Integer = 0
        Dim CancelQty As Integer = 0
        Dim HoldQty As Integer = 0
        Dim CurrentQty As Integer = 0
        Dim StrQty() As String
        Dim Form3NewDs As New DataSet
        Dim SizeStr As String
        Dim RowCount As Integer
        Dim i, j, k, l As Integer
        Dim SizeWiseOrderQty() As Integer
        Dim SizeWiseCancelQty() As Integer
        Dim SizeWiseHoldQty() As Integer

        Dim GrandTotSizeWiseOrderQty() As Integer
        Dim GrandTotSizeWiseCancelQty() As Integer
        Dim GrandTotSizeWiseHoldQty() As Integer

        Dim Found() As DataRow
        Dim Found2() As DataRow
        Dim FoundF3() As DataRow
        Dim Found1() As DataRow
        Dim Found3() As DataRow
        Dim Found4() As DataRow
        Dim Found5() As DataRow
        Dim DsForPrint As New DataSet
        Dim TempPO As String
        Dim GrandTotal As Double
        Dim OrderTotal As Double
        Dim PageNo As Integer
        Dim Temp_OrderTotal As Integer
        Dim GrandPageTotal As Double
        Dim PageTotal() As Integer
        Dim TempStrng As String
        Dim TotalPage As Integer
        Dim TotalOrderQty As Integer
        Dim TempTotalPage As Double
        Dim CurrentQtydvd As Double
        ' Page length used only when txtsize reads as zero through Val, for example when it is
        ' blank or non-numeric.
        Const RecordsPerPage As Integer = 27
        Dim CurrentTotalOrderQty As Integer
        Dim TotalCurrentQty As Integer

        'opens the Format3(set by user view) and Unit Dataset
        If lstSizes.Items.Count > 0 Then
            ' When sizes are listed, the size loops below read lstSizes.Items(k) for every k over
            ' the rows of table 0, so the list needs at least as many entries as table 0 has rows.
            DsForPrint = Format3Ds
        Else
            DsForPrint = GetF3Ds()
        End If
        PageNo = 1
        ' A returned "Error" table carries its text in the Message column of its first row; Exit
        ' Function then returns Nothing for this String function.
        If DsForPrint.Tables.Contains("Error") Then
            MsgBox(DsForPrint.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Function
        End If
        ' With no tables at all there is nothing to index below, so the method stops before
        ' touching Tables(0) to Tables(3).
        If DsForPrint.Tables.Count = 0 Then
            MsgBox("Records not found.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Exit Function
        End If


        ' The quantity and row counters start at zero before either layout begins; TotalCurrentQty
        ' and Temp_OrderTotal rely on the Integer default of 0.
        OrderQty = 0
        CancelQty = 0
        HoldQty = 0
        CurrentTotalOrderQty = 0
        CurrentQty = 0
        ' Checked gives the detailed layout with four columns per size and a computed Current
        ' column; unchecked gives order quantities only, with the row total taken from table 2.
        If chkSizeWise.Checked = True Then
            mStrFontSize = "<font size = 2 face = verdana>"
            ' Opens the outer table. It is closed again at each page break and once more after the
            ' Grand Total row.
            ObjStrBuil.Append("<Table border = 1 width = 650 cellspacing = 0 bordercolordark = white bordercolorlight = gray>")
            ObjStrBuil.Append("<TR bordercolordark=White  bordercolorlight=Gray>") '(1)

            ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "OrderNo</b></td>")
            ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "Season</b></td>")
            ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "Style</b></td>")
            ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "ShipDate</b></td>")
            ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "Color</b></td>")
            ' Each size heading spans four columns (colspan=4) so it sits over the Order, Cancel,
            ' Hold and Current cells that the second header row places under it.
            If lstSizes.Items.Count > 0 Then
                For i = 0 To lstSizes.Items.Count - 1
                    ObjStrBuil.Append("<td align=center colspan=4><b>" & mStrFontSize & lstSizes.Items(i).Text & "</b></td>")
                Next
            Else
                For i = 0 To DsForPrint.Tables(0).Rows.Count - 1
                    ObjStrBuil.Append("<td align=center colspan=4><b>" & mStrFontSize & DsForPrint.Tables(0).Rows(i).Item("ASize") & "</b></td>")
                Next
            End If
            ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & " Current Total</b></td>")
            ObjStrBuil.Append("</tr>")  '(1)

            ' The second header row leaves the five fixed columns blank and writes the four
            ' sub-labels once per row of table 0, matching the k loop used for the data rows.
            ObjStrBuil.Append("<TR bordercolordark=White  bordercolorlight=Gray>") '(1)

            ObjStrBuil.Append("<td Width=50><b>&nbsp;</b></td>")
            ObjStrBuil.Append("<td Width=50><b>&nbsp;</b></td>")
            ObjStrBuil.Append("<td Width=50><b>&nbsp;</b></td>")
            ObjStrBuil.Append("<td Width=50><b>&nbsp;</b></td>")
            ObjStrBuil.Append("<td Width=50><b>&nbsp;</b></td>")
            For Each drRow As DataRow In DsForPrint.Tables(0).Rows
                ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "Order</b></td>")
                ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "Cancel</b></td>")
                ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "Hold</b></td>")
                ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "Current</b></td>")
            Next
            ObjStrBuil.Append("<td Width=50><b>&nbsp;</b></td>")
            ObjStrBuil.Append("</tr>")  '(1)


            '***total of Each Size     
            ReDim SizeWiseOrderQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count))) '(SizeWiseOrderQty)
            ' These arrays, together with SizeWiseOrderQty above them, are the per-page sums by
            ' size position k. "0 To Count" gives Count+1 slots, and the loops fill and print
            ' indexes 0 to Count-1.
            ReDim SizeWiseCancelQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
            ReDim SizeWiseHoldQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))

            ' The grand-total arrays are sized the same way but are never re-dimmed, so they keep
            ' adding across every page until the Grand Total row.
            ReDim GrandTotSizeWiseOrderQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count))) '(SizeWiseOrderQty)
            ReDim GrandTotSizeWiseCancelQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
            ReDim GrandTotSizeWiseHoldQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))

            '****
            TempPO = ""
            ' Outer walk over the orders in table 1; each order is expanded into its colors from
            ' table 2 and then into its sizes from table 3.
            For i = 0 To DsForPrint.Tables(1).Rows.Count - 1
                ' Found gets every table 2 row for this order, one per color. An order with no
                ' color rows prints nothing and adds to no total.
                Found = DsForPrint.Tables(2).Select(" OrderId = '" & DsForPrint.Tables(1).Rows(i).Item("OrderId") & "'")
                If Found.Length > 0 Then
                    For j = 0 To Found.Length - 1
                        ' Both counters count color rows, not garment quantities. They go up only
                        ' for a color that has size rows and so prints a row; a color without
                        ' size rows is not counted.
                        FoundF3 = DsForPrint.Tables(2).Select(" OrderId = '" & DsForPrint.Tables(1).Rows(i).Item("OrderId") & "'" & " and Color = '" & Found(j).Item("Color").ToString.Replace("'", "''") & "'")
                        ' Doubling a single quote keeps a color name that contains an apostrophe
                        ' inside the string literal of the Select filter. The first row of Found2
                        ' also supplies the order number, season, style and ship date printed
                        ' below.
                        Found2 = DsForPrint.Tables(3).Select(" OrderId = '" & DsForPrint.Tables(1).Rows(i).Item("OrderId") & "' and Color = '" & Found(j).Item("Color").ToString.Replace("'", "''") & "'") 'shows Ordered Size Base On its Qty

                        If Found2.Length > 0 Then
                            Total_Of_One_OrderNo += 1
                            TotalCurrentQty += 1
                            ObjStrBuil.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                            ' The order fields print only for the first color of an order, and
                            ' later colors get blank cells, so each order reads as one block of
                            ' rows.
                            If j = 0 Then
                                ObjStrBuil.Append("<td nowrap>" & mStrFontSize & Trim(Found2(0).Item("OrderNO")) & "</td>")
                                ObjStrBuil.Append("<td nowrap>" & mStrFontSize & Trim(Found2(0).Item("Season")) & "</td>")
                                ObjStrBuil.Append("<td nowrap>" & mStrFontSize & Trim(Found2(0).Item("Style")) & "</td>")
                                ObjStrBuil.Append("<td nowrap>" & mStrFontSize & Trim(Found2(0).Item("ShipDt")) & "</td>")
                            Else
                                ObjStrBuil.Append("<td>" & mStrFontSize & "&nbsp;</td>")
                                ObjStrBuil.Append("<td>" & mStrFontSize & "&nbsp;</td>")
                                ObjStrBuil.Append("<td>" & mStrFontSize & "&nbsp;</td>")
                                ObjStrBuil.Append("<td>" & mStrFontSize & "&nbsp;</td>")
                            End If
                            ObjStrBuil.Append("<td nowrap>" & mStrFontSize & Found(j).Item("Color") & "</td>")
                            ' The column position k ties each cell to the k-th row of table 0 or
                            ' to the k-th lstSizes entry. The same position indexes the sum
                            ' arrays, so page and grand totals line up under the right size
                            ' heading.
                            For k = 0 To DsForPrint.Tables(0).Rows.Count - 1
                                If lstSizes.Items.Count > 0 Then
                                    Found3 = DsForPrint.Tables(3).Select(" OrderId = '" & DsForPrint.Tables(1).Rows(i).Item("OrderId") & "' and Color = '" & Found(j).Item("Color").ToString.Replace("'", "''") & "' and ASize = '" & lstSizes.Items(k).Text & "'")
                                Else
                                    Found3 = DsForPrint.Tables(3).Select(" OrderId = '" & DsForPrint.Tables(1).Rows(i).Item("OrderId") & "' and Color = '" & Found(j).Item("Color").ToString.Replace("'", "''") & "' and ASize = '" & DsForPrint.Tables(0).Rows(k).Item("ASize") & "'")
                                End If
                                ' A size missing for this order and color gets four blank cells and
                                ' adds nothing to any total.
                                If Found3.Length > 0 Then
                                    ObjStrBuil.Append("<td align = right>" & mStrFontSize & Found3(0).Item("OrderQty") & "</td>")
                                    ObjStrBuil.Append("<td align = right>" & mStrFontSize & Found3(0).Item("CancelQty") & "</td>")
                                    ObjStrBuil.Append("<td align = right>" & mStrFontSize & Found3(0).Item("HoldQty") & "</td>")
                                    OrderQty = Found3(0).Item("OrderQty")
                                    CancelQty = Found3(0).Item("CancelQty")
                                    HoldQty = Found3(0).Item("HoldQty")
                                    ' Current is ordered minus the sum of cancelled and held. For
                                    ' example, OrderQty 10, CancelQty 2 and HoldQty 1 give 10 - 3
                                    ' = 7 in the Current cell.
                                    CurrentQty = Val(OrderQty) - Val(CancelQty + HoldQty)
                                    ObjStrBuil.Append("<td align=Right width=50><font size=2>" & CurrentQty.ToString & "</font></td>")
                                    ' Temp_OrderTotal sums the Current values across all sizes of
                                    ' this color row and becomes the row's Current Total cell. It
                                    ' is cleared after each color.
                                    Temp_OrderTotal += CurrentQty
                                    ' The page sums by size add raw order, cancel and hold
                                    ' quantities, not Current. The Page Total row therefore shows
                                    ' those three and leaves the Current column blank.
                                    SizeWiseOrderQty(k) += Val(Found3(0).Item("OrderQty"))
                                    SizeWiseCancelQty(k) += Val(Found3(0).Item("CancelQty"))
                                    SizeWiseHoldQty(k) += Val(Found3(0).Item("HoldQty"))

                                    ' The same quantities go into the grand arrays, which survive
                                    ' page breaks.
                                    GrandTotSizeWiseOrderQty(k) += Val(Found3(0).Item("OrderQty"))
                                    GrandTotSizeWiseCancelQty(k) += Val(Found3(0).Item("CancelQty"))
                                    GrandTotSizeWiseHoldQty(k) += Val(Found3(0).Item("HoldQty"))
                                    ' Clearing the per-cell values keeps a missing size in the
                                    ' next position from showing leftovers from this one.
                                    OrderQty = 0
                                    CancelQty = 0
                                    HoldQty = 0
                                    CurrentQty = 0
                                Else
                                    ObjStrBuil.Append("<td algn =right>" & mStrFontSize & "&nbsp;</td>")
                                    ObjStrBuil.Append("<td algn =right>" & mStrFontSize & "&nbsp;</td>")
                                    ObjStrBuil.Append("<td algn =right>" & mStrFontSize & "&nbsp;</td>")
                                    ObjStrBuil.Append("<td algn =right>" & mStrFontSize & "&nbsp;</td>")
                                End If
                            Next
                            ' The row total is added both to OrderTotal, which is cleared at each
                            ' page break, and to GrandTotal, which is never cleared.
                            ObjStrBuil.Append("<td align=Right width=50><font size=2>" & Temp_OrderTotal.ToString & "</font></td>")
                            OrderTotal += Temp_OrderTotal
                            GrandTotal += Temp_OrderTotal
                            ObjStrBuil.Append("</tr>")
                            ' The page length is read again from txtsize after every printed row.
                            ' Val("12") gives 12, and a blank or non-numeric entry gives 0, which
                            ' selects the fixed 27-row branch.
                            TotalOrderQty = Val(txtsize.Text)
                            If TotalOrderQty <> 0 Then
                                ' Since TotalCurrentQty is reset at each break, a txtsize of 5
                                ' ends a page after every fifth printed color row: rows 5, 10, 15
                                ' and so on overall.
                                Total_Of_One_OrderNo = Val(txtsize.Text)
                                '**** is used for shows the order as record per Page
                                If TotalCurrentQty = Total_Of_One_OrderNo Then
                                    ' The Page Total row spans the five fixed columns, then shows
                                    ' this page's order, cancel and hold sums per size with a
                                    ' blank under Current, then OrderTotal, which is the sum of
                                    ' this page's Current totals.
                                    ObjStrBuil.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                                    TempTotalPage = SizeWiseOrderQty.Length
                                    ObjStrBuil.Append("<td align =center colspan= 5><Font size=2 face = verdana><b>Page Total</font></td>")
                                    For k = 0 To DsForPrint.Tables(0).Rows.Count - 1
                                        ObjStrBuil.Append("<td align = right><b><Font size=2 face = verdana>" & SizeWiseOrderQty(k).ToString & "</b></font></td>")
                                        ObjStrBuil.Append("<td align = right><b><Font size=2 face = verdana>" & SizeWiseCancelQty(k).ToString & "</b></font></td>")
                                        ObjStrBuil.Append("<td align = right><b><Font size=2 face = verdana>" & SizeWiseHoldQty(k).ToString & "</b></font></td>")
                                        ObjStrBuil.Append("<td algn =right>" & mStrFontSize & "&nbsp;</td>")
                                    Next
                                    ObjStrBuil.Append("<td Align=Right><b><Font size=2 face = verdana>" & OrderTotal & "</b></font></td>")
                                    ObjStrBuil.Append("</tr>")
                                    ' The current table is closed before Heading runs. PageNo
                                    ' starts at 1, so the first break passes 2.
                                    ObjStrBuil.Append("</table>")
                                    ObjStrBuil.Append("<BR>")
                                    PageNo += 1
                                    Call Heading(ObjStrBuil, DsForPrint, Ds, TOTALQTY, PageNo)
                                    ' ReDim without Preserve gives new zero-filled arrays, so the
                                    ' next page's sums start at zero while the grand arrays keep
                                    ' their values.
                                    ReDim SizeWiseOrderQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
                                    ReDim SizeWiseCancelQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
                                    ReDim SizeWiseHoldQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
                                    Total_Of_One_OrderNo = 0
                                    TotalCurrentQty = 0
                                    OrderTotal = 0
                                End If
                            Else
                                'to print total pageNo for 27 rows
                                If TotalCurrentQty = RecordsPerPage Then
                                    ' Same page-closing sequence as the txtsize branch, triggered
                                    ' once 27 color rows have printed on the current page.
                                    ObjStrBuil.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                                    TempTotalPage = SizeWiseOrderQty.Length
                                    ObjStrBuil.Append("<td align =center colspan= 5><Font size=2 face = verdana><b>Page Total</font></td>")
                                    For k = 0 To DsForPrint.Tables(0).Rows.Count - 1
                                        ObjStrBuil.Append("<td align = right><b><Font size=2 face = verdana>" & SizeWiseOrderQty(k).ToString & "</b></font></td>")
                                        ObjStrBuil.Append("<td align = right><b><Font size=2 face = verdana>" & SizeWiseCancelQty(k).ToString & "</b></font></td>")
                                        ObjStrBuil.Append("<td align = right><b><Font size=2 face = verdana>" & SizeWiseHoldQty(k).ToString & "</b></font></td>")
                                        ObjStrBuil.Append("<td algn =right>" & mStrFontSize & "&nbsp;</td>")
                                    Next
                                    ObjStrBuil.Append("<td Align=Right><b><Font size=2 face = verdana>" & OrderTotal & "</b></font></td>")
                                    ObjStrBuil.Append("</tr>")
                                    ObjStrBuil.Append("</table>")
                                    ObjStrBuil.Append("<BR>")
                                    PageNo += 1
                                    Call Heading(ObjStrBuil, DsForPrint, Ds, TOTALQTY, PageNo)
                                    ReDim SizeWiseOrderQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
                                    ReDim SizeWiseCancelQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
                                    ReDim SizeWiseHoldQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
                                    OrderTotal = 0
                                    Total_Of_One_OrderNo = 0
                                    TotalCurrentQty = 0
                                End If
                            End If
                        End If
                        ' Cleared after every color, including one skipped for having no size
                        ' rows, so no amount carries into the next color row.
                        Temp_OrderTotal = 0
                    Next
                End If
            Next
            ' This Page Total covers the rows printed since the last break. If the last data row
            ' itself closed a page, these sums and OrderTotal are all zero.
            ObjStrBuil.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            ObjStrBuil.Append("<td align =center colspan= 5><Font size=2 face = verdana><b>Page Total</font></td>")
            For k = 0 To DsForPrint.Tables(0).Rows.Count - 1
                ObjStrBuil.Append("<td align=right><b><Font size=2 face = verdana>" & SizeWiseOrderQty(k).ToString & "</b></font></td>")
                ObjStrBuil.Append("<td align=right><b><Font size=2 face = verdana>" & SizeWiseCancelQty(k).ToString & "</b></font></td>")
                ObjStrBuil.Append("<td align=right><b><Font size=2 face = verdana>" & SizeWiseHoldQty(k).ToString & "</b></font></td>")
                ObjStrBuil.Append("<td algn =right>" & mStrFontSize & "&nbsp;</td>")
            Next
            ObjStrBuil.Append("<td align=right><b><Font size=2 face = verdana>" & OrderTotal & "</b></font></td>")
            ObjStrBuil.Append("</tr>")
            ' The Grand Total row uses the arrays and the total that were never reset, so it
            ' covers every printed row across all pages.
            ObjStrBuil.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            ObjStrBuil.Append("<td align =center colspan= 5><Font size=2 face = verdana><b>Grand Total</font></td>")
            For k = 0 To DsForPrint.Tables(0).Rows.Count - 1
                ObjStrBuil.Append("<td align=right><b><Font size=2 face = verdana>" & GrandTotSizeWiseOrderQty(k).ToString & "</b></font></td>")
                ObjStrBuil.Append("<td align=right><b><Font size=2 face = verdana>" & GrandTotSizeWiseCancelQty(k).ToString & "</b></font></td>")
                ObjStrBuil.Append("<td align=right><b><Font size=2 face = verdana>" & GrandTotSizeWiseHoldQty(k).ToString & "</b></font></td>")
                ObjStrBuil.Append("<td algn =right>" & mStrFontSize & "&nbsp;</td>")
            Next
            ObjStrBuil.Append("<td align =right><Font size=2 face = verdana><b>" & GrandTotal & "</b></font></td>")
            ObjStrBuil.Append("</tr>")
            ObjStrBuil.Append("</table>")
            ' The size-wise layout returns here and never reaches the order-only branch.
            TempStrng = ObjStrBuil.ToString
            Return TempStrng
        Else
            ' The order-only layout uses the same order, color and size walk and the same
            ' pagination, but it shows one order-quantity cell per size and takes the row total
            ' from table 2.
            mStrFontSize = "<font size = 2 face = verdana>"
            ObjStrBuil.Append("<Table border = 1 width = 650 cellspacing = 0 bordercolordark = white bordercolorlight = gray>")
            ObjStrBuil.Append("<TR bordercolordark=White  bordercolorlight=Gray>") '(1)

            ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "OrderNo</b></td>")
            ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "Season</b></td>")
            ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "Style</b></td>")
            ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "ShipDate</b></td>")
            ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "Color</b></td>")

            ' Here each size heading is a single cell and there is no second header row, because
            ' each size has only one data column.
            If lstSizes.Items.Count > 0 Then
                For i = 0 To lstSizes.Items.Count - 1
                    ObjStrBuil.Append("<td nowrap><b>" & mStrFontSize & lstSizes.Items(i).Text & "</b></td>")
                Next
            Else
                For i = 0 To DsForPrint.Tables(0).Rows.Count - 1
                    ObjStrBuil.Append("<td nowrap><b>" & mStrFontSize & DsForPrint.Tables(0).Rows(i).Item("ASize") & "</b></td>")
                Next
            End If
            ObjStrBuil.Append("<td Width=50><b>" & mStrFontSize & "Total</b></td>")
            ObjStrBuil.Append("</tr>")  '(1)

            '***total of Each Size     
            ReDim SizeWiseOrderQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count))) '(SizeWiseOrderQty)
            ReDim SizeWiseCancelQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
            ReDim SizeWiseHoldQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))

            ' The grand arrays are allocated the same way as in the size-wise layout and are never
            ' re-dimmed during the walk.
            ReDim GrandTotSizeWiseOrderQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count))) '(SizeWiseOrderQty)
            ReDim GrandTotSizeWiseCancelQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
            ReDim GrandTotSizeWiseHoldQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))

            '****
            TempPO = ""
            ' Same walk as the size-wise layout: orders from table 1, then colors from table 2,
            ' then sizes from table 3.
            For i = 0 To DsForPrint.Tables(1).Rows.Count - 1
                Found = DsForPrint.Tables(2).Select(" OrderId = '" & DsForPrint.Tables(1).Rows(i).Item("OrderId") & "'")
                If Found.Length > 0 Then
                    For j = 0 To Found.Length - 1
                        FoundF3 = DsForPrint.Tables(2).Select(" OrderId = '" & DsForPrint.Tables(1).Rows(i).Item("OrderId") & "'" & " and Color = '" & Found(j).Item("Color").ToString.Replace("'", "''") & "'")
                        Found2 = DsForPrint.Tables(3).Select(" OrderId = '" & DsForPrint.Tables(1).Rows(i).Item("OrderId") & "' and Color = '" & Found(j).Item("Color").ToString.Replace("'", "''") & "'") 'shows Ordered Size Base On its Qty
                        ' As in the size-wise layout, a color with no size rows in table 3 prints
                        ' nothing and does not count toward the page length.
                        If Found2.Length > 0 Then
                            Total_Of_One_OrderNo += 1
                            TotalCurrentQty += 1
                            ObjStrBuil.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                            If j = 0 Then
                                ObjStrBuil.Append("<td nowrap>" & mStrFontSize & Trim(Found2(0).Item("OrderNO")) & "</td>")
                                ObjStrBuil.Append("<td nowrap>" & mStrFontSize & Trim(Found2(0).Item("Season")) & "</td>")
                                ObjStrBuil.Append("<td nowrap>" & mStrFontSize & Trim(Found2(0).Item("Style")) & "</td>")
                                ObjStrBuil.Append("<td nowrap>" & mStrFontSize & Trim(Found2(0).Item("ShipDt")) & "</td>")
                            Else
                                ObjStrBuil.Append("<td>" & mStrFontSize & "&nbsp;</td>")
                                ObjStrBuil.Append("<td>" & mStrFontSize & "&nbsp;</td>")
                                ObjStrBuil.Append("<td>" & mStrFontSize & "&nbsp;</td>")
                                ObjStrBuil.Append("<td>" & mStrFontSize & "&nbsp;</td>")
                            End If
                            ObjStrBuil.Append("<td nowrap>" & mStrFontSize & Found(j).Item("Color") & "</td>")
                            For k = 0 To DsForPrint.Tables(0).Rows.Count - 1
                                If lstSizes.Items.Count > 0 Then
                                    Found3 = DsForPrint.Tables(3).Select(" OrderId = '" & DsForPrint.Tables(1).Rows(i).Item("OrderId") & "' and Color = '" & Found(j).Item("Color").ToString.Replace("'", "''") & "' and ASize = '" & lstSizes.Items(k).Text & "'")
                                Else
                                    Found3 = DsForPrint.Tables(3).Select(" OrderId = '" & DsForPrint.Tables(1).Rows(i).Item("OrderId") & "' and Color = '" & Found(j).Item("Color").ToString.Replace("'", "''") & "' and ASize = '" & DsForPrint.Tables(0).Rows(k).Item("ASize") & "'")
                                End If
                                ' Only OrderQty is shown and summed in this layout; cancelled and
                                ' held quantities do not appear.
                                If Found3.Length > 0 Then
                                    ObjStrBuil.Append("<td align = right>" & mStrFontSize & Found3(0).Item("OrderQty") & "</td>")
                                    SizeWiseOrderQty(k) += Val(Found3(0).Item("OrderQty"))
                                    GrandTotSizeWiseOrderQty(k) += Val(Found3(0).Item("OrderQty"))
                                Else
                                    ObjStrBuil.Append("<td algn =right>" & mStrFontSize & "&nbsp;</td>")
                                End If
                            Next
                            ' The row total is not summed from the size cells; it is the Total
                            ' column of the first table 2 row for this order and color. The same
                            ' value feeds the page total (OrderTotal) and GrandTotal.
                            ObjStrBuil.Append("<td align =right><b>" & mStrFontSize & FoundF3(0).Item("Total") & "</b></td>")
                            OrderTotal += Val(FoundF3(0).Item("Total"))
                            GrandTotal += Val(FoundF3(0).Item("Total"))

                            ObjStrBuil.Append("</tr>")
                            TotalOrderQty = Val(txtsize.Text)
                            ' The page length works as in the size-wise layout: the txtsize value
                            ' when it is non-zero, otherwise 27.
                            If TotalOrderQty <> 0 Then
                                Total_Of_One_OrderNo = Val(txtsize.Text)
                                '**** is used for shows the order as record per Page
                                If TotalCurrentQty = Total_Of_One_OrderNo Then
                                    ' This Page Total row carries one order-quantity sum per size
                                    ' plus OrderTotal; it has no cancel, hold or blank Current
                                    ' cells.
                                    ObjStrBuil.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                                    Dim l_LngTemp As Double
                                    l_LngTemp = SizeWiseOrderQty.Length

                                    ObjStrBuil.Append("<td align =center colspan= 5><Font size=2 face = verdana><b>Page Total</font></td>")
                                    For k = 0 To DsForPrint.Tables(0).Rows.Count - 1
                                        ObjStrBuil.Append("<td align = right><b><Font size=2 face = verdana>" & SizeWiseOrderQty(k).ToString & "</b></font></td>")
                                    Next
                                    ObjStrBuil.Append("<td Align=Right><b><Font size=2 face = verdana>" & OrderTotal & "</b></font></td>")
                                    ObjStrBuil.Append("</tr>")
                                    ObjStrBuil.Append("</table>")
                                    ObjStrBuil.Append("<BR>")
                                    PageNo += 1
                                    Call Heading(ObjStrBuil, DsForPrint, Ds, TOTALQTY, PageNo)
                                    ReDim SizeWiseOrderQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
                                    ReDim SizeWiseCancelQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
                                    ReDim SizeWiseHoldQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
                                    Total_Of_One_OrderNo = 0
                                    TotalCurrentQty = 0
                                    OrderTotal = 0
                                End If
                            Else
                                'to print total pageNo for 27 rows
                                If TotalCurrentQty = RecordsPerPage Then
                                    ' Closes the page after 27 printed color rows, with the same
                                    ' reset of page sums and counters as the txtsize branch.
                                    ObjStrBuil.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                                    CurrentQtydvd = SizeWiseOrderQty.Length
                                    ObjStrBuil.Append("<td align =center colspan= 5><Font size=2 face = verdana><b>Page Total</font></td>")
                                    For k = 0 To DsForPrint.Tables(0).Rows.Count - 1
                                        ObjStrBuil.Append("<td align = right><b><Font size=2 face = verdana>" & SizeWiseOrderQty(k).ToString & "</b></font></td>")
                                    Next
                                    ObjStrBuil.Append("<td><b><Font size=2 face = verdana>" & OrderTotal & "</b></font></td>")
                                    ObjStrBuil.Append("</tr>")
                                    ObjStrBuil.Append("</table>")
                                    ObjStrBuil.Append("<BR>")
                                    PageNo += 1
                                    Call Heading(ObjStrBuil, DsForPrint, Ds, TOTALQTY, PageNo)
                                    ReDim SizeWiseOrderQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
                                    ReDim SizeWiseCancelQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
                                    ReDim SizeWiseHoldQty(0 To CInt(Val(DsForPrint.Tables(0).Rows.Count)))
                                    OrderTotal = 0
                                    Total_Of_One_OrderNo = 0
                                    TotalCurrentQty = 0
                                End If
                            End If
                        End If
                    Next
                End If
            Next
            ' The last Page Total covers the rows since the last break, and the Grand Total row
            ' that follows uses the arrays that were never reset.
            ObjStrBuil.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            ObjStrBuil.Append("<td align =center colspan= 5><Font size=2 face = verdana><b>Page Total</font></td>")
            For k = 0 To DsForPrint.Tables(0).Rows.Count - 1
                ObjStrBuil.Append("<td align = right><b><Font size=2 face = verdana>" & SizeWiseOrderQty(k).ToString & "</b></font></td>")
            Next
            ObjStrBuil.Append("<td align = right><b><Font size=2 face = verdana>" & OrderTotal & "</b></font></td>")
            ObjStrBuil.Append("</tr>")
            ObjStrBuil.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            ObjStrBuil.Append("<td align =center colspan= 5><Font size=2 face = verdana><b>Grand Total</font></td>")
            For k = 0 To DsForPrint.Tables(0).Rows.Count - 1
                ObjStrBuil.Append("<td align = right><b><Font size=2 face = verdana>" & GrandTotSizeWiseOrderQty(k).ToString & "</b></font></td>")
            Next
            ObjStrBuil.Append("<td align =right><Font size=2 face = verdana><b>" & GrandTotal & "</b></font></td>")
            ObjStrBuil.Append("</tr>")
            ObjStrBuil.Append("</table>")
            ' Returns the order-only sheet; both layouts end with the Grand Total row and a
            ' closing table tag.
            TempStrng = ObjStrBuil.ToString
            Return TempStrng
        End If
    End Function
#End Region

End Class
