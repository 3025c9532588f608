' Builds the booked order report as one HTML string from the first table of a DataSet, optionally
' preceded by a table of label/value pairs describing the report criteria. Columns are chosen by
' which fields the table carries plus the Fabric, WoNo and Factory items ticked in ChkLstCol, and
' that chosen list drives both the header row and each data row. Rows are grouped by consecutive
' BUYERID values: each change of buyer emits a subtotal row, the last group is closed after the
' loop, and a grand total row ends the table. Repeated values in a column are blanked until the
' buyer changes unless blnNoSuppress is set.
Partial Public Class frmProjectedProfitReport
  Inherits System.Windows.Forms.Form

#Region "CustomPrintTOHTML"

  ''' <summary>
  ''' Returns the finished HTML text. Header entries from index 2 on are read as label/value pairs;
  ''' indexes 0 and 1 are not used here. BookDs.Tables(0) must hold a BUYERID column, and its rows
  ''' should already be ordered by buyer, since a subtotal is written each time BUYERID differs from
  ''' the row before.
  ''' </summary>
  Private Function PrintHTMLstyle(ByVal BookDs As DataSet, ByVal Header() As String) As Object
    ' Holds the BUYERID of the previous data row, converted with Val; it starts at 0, and the
    ' first row never triggers a subtotal because of the i > 0 check.
    Dim strBuyer As Integer
    ' Grand totals are only fed at buyer breaks and after the last group, by adding each finished
    ' subtotal.
    Dim sGrandQty, sGrandBalQty, sGrandHoldQty, sGrandCanQty As Double
    Dim sSubBalQty, sSubQty, sSubHoldQty, sSubShipQty, sSubCanQty As Double
    Dim sGrandShipOVQty As Double
    ' Sum of quantity times rate for the current buyer; it is reset at each break and never rolled
    ' into a grand total, so the grand row leaves the value cell blank.
    Dim sTotValue As Double
    Dim drOWO() As DataRow
    Dim strWOQty As String
    Dim i, j, k As Integer

    Dim strBASICFONT As String = "<Font Face = verdana size = 1.4>"
    Dim strREDFONT As String = "<Font Face = verdana size = 1.4 Color=Red>"

    Dim strHTML As String
    Dim strStartHTML As String
    Dim dcol() As String
    strHTML += "<HTML><BODY>"

    ' The form's Tag picks the title: "BOR" gives the plain report, anything else the countrywise
    ' one.
    If Me.Tag = "BOR" Then
      strHTML += "<H4 align = center> BOOKED ORDER REPORT </H4>"
    Else
      strHTML += "<H4 align = center> BOOKED ORDER REPORT-(Countrywise) </H4>"
    End If

    Try
      ' Criteria are laid out four cells per row, as label, value, label, value, each cut to 25
      ' characters. With UBound(Header) = 5, j = 2 prints Header(2) to Header(5) and the loop
      ' stops; with UBound = 3 the second pair is padded with blank cells. Fewer than three
      ' entries give no criteria table.
      If UBound(Header) > 1 Then
        strStartHTML += "<TABLE Align = center BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white WIDTH = 700>"
        For j = 2 To UBound(Header) Step 4
          strStartHTML += "<TR bordercolordark=White  bordercolorlight=Gray>"
          strStartHTML += "<TD width = 25%><B>" & strBASICFONT & Microsoft.VisualBasic.Left(Header(j), 25) & "</td>"
          strStartHTML += "<TD width = 25%>" & strBASICFONT & Microsoft.VisualBasic.Left(Header(j + 1), 25) & "</td>"
          If UBound(Header) > j + 2 Then
            strStartHTML += "<TD width = 25%><B>" & strBASICFONT & Microsoft.VisualBasic.Left(Header(j + 2), 25) & "</td>"
            strStartHTML += "<TD width = 25%>" & strBASICFONT & Microsoft.VisualBasic.Left(Header(j + 3), 25) & "</td>"
          Else
            strStartHTML += "<TD width = 25%><B>&nbsp;</td>"
            strStartHTML += "<TD width = 25%><B>&nbsp;</td>"
          End If
          strStartHTML += "</TR>"
        Next
        strStartHTML += "</TABLE><BR>"
      End If
      ' strStartHTML is only appended after the whole loop succeeds, so an out-of-range index
      ' inside the Try drops the criteria table and the report goes on without it.
      strHTML += strStartHTML
    Catch ex As Exception

    End Try

    strHTML += "<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white WIDTH = 1000>"
    strHTML += "<TR bordercolordark=White  bordercolorlight=Gray>"
    Dim intQtyCol As Integer
    ' Width of the blank span that sits in front of the quantity totals in subtotal and grand
    ' total rows: the position of Qty in the table plus one, widened by one more when the Fabric
    ' column is ticked.
    intQtyCol = BookDs.Tables(0).Columns.IndexOf("Qty") + 1
    ' One slot per table column, holding the last value printed at each display position so a
    ' repeated value can be shown as a blank cell; the last two slots are kept for the work order
    ' and factory text.
    Dim arrCellVAL(BookDs.Tables(0).Columns.Count - 1) As String

    ' dcol(0) stays empty and the row loop starts at 1, so each display column sits at its own
    ' index from 1 up. Each check below appends a header cell and its key in the same step, so the
    ' header order is the order in which the row loop later walks dcol.
    ReDim dcol(0)
    If BookDs.Tables(0).Columns.Contains("COMPANY") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "COMPANY</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "COMPANY"
    End If

    If BookDs.Tables(0).Columns.Contains("IPONO") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "IPONO</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "IPONO"
    End If

    If BookDs.Tables(0).Columns.Contains("ORDERNO") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "ORDER NO</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "ORDERNO"
    End If
    If BookDs.Tables(0).Columns.Contains("ORDERDT") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "ORDER DATE</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "ORDERDT"
    End If

    If BookDs.Tables(0).Columns.Contains("Merchant") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "Merchant</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "Merchant"
    End If
    If BookDs.Tables(0).Columns.Contains("BSHCODE") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "BUYER</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "BSHCODE"
    End If
    If BookDs.Tables(0).Columns.Contains("BUYER") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "BUYER</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "BUYER"
    End If
    If BookDs.Tables(0).Columns.Contains("SEASON") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "SEASON</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "SEASON"
    End If
    If BookDs.Tables(0).Columns.Contains("STYLE") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "STYLE</B></TD>"

      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "STYLE"
    End If

    ' Fabric depends on the user's ticked columns, not on the table, and is read from the row by
    ' the generic case, so the row must carry a FABRIC field when it is ticked.
    If ChkLstCol.CheckedItems.Contains("Fabric") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "FABRIC</B></TD>"

      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "FABRIC"
      intQtyCol = intQtyCol + 1
    End If

    If BookDs.Tables(0).Columns.Contains("ARTNO") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "ART NO</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "ARTNO"
    End If
    If BookDs.Tables(0).Columns.Contains("GARMENT") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "GARMENT</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "GARMENT"
    End If
    If BookDs.Tables(0).Columns.Contains("COUNTRY") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "COUNTRY</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "COUNTRY"
    End If
    If BookDs.Tables(0).Columns.Contains("DEST") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "DESTINATION</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "DEST"
    End If
    If BookDs.Tables(0).Columns.Contains("SHIPMODE") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "SHIP MODE</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "SHIPMODE"
    End If
    If BookDs.Tables(0).Columns.Contains("UNIT") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "UOM</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "UNIT"
    End If
    If BookDs.Tables(0).Columns.Contains("QTY") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "Order QUANTITY</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "QTY"
    End If
    If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "CANCEL QUANTITY</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "CANCELQTY"
    End If

    If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "HOLD QUANTITY</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "HOLDQTY"
    End If
    If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "SHIPPED QUANTITY</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "SHIPQTY"
    End If
    If BookDs.Tables(0).Columns.Contains("BALQTY") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "BALANCE QUANTITY</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "BALQTY"
    End If
    If BookDs.Tables(0).Columns.Contains("CURR") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "CURRENCY</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "CURR"
    End If
    If BookDs.Tables(0).Columns.Contains("RATE") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "RATE</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "RATE"
    End If
    ' TOTALVALUE has no field of its own; it is added whenever RATE exists and its cell is
    ' computed inside the QTY case.
    If BookDs.Tables(0).Columns.Contains("RATE") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "TOTAL VALUE</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "TOTALVALUE"
    End If
    If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "DEL DT</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "FACDELDT"
    End If
    If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "SHIP DATE</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "SHIPDATE"
    End If
    ' WONO and FACTORY are ticked columns whose text comes from the WOQTY table, not from the row
    ' itself.
    If ChkLstCol.CheckedItems.Contains("WoNo") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "WONO</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "WONO"
    End If
    If ChkLstCol.CheckedItems.Contains("Factory") Then
      strHTML = strHTML & "<TD><B>" & strBASICFONT & "FACTORY</B></TD>"
      ReDim Preserve dcol(UBound(dcol) + 1)
      dcol(UBound(dcol)) = "FACTORY"
    End If

    strHTML += "</TR>"
    strHTML += "<TR bordercolordark=White  bordercolorlight=Gray>"
    Dim drprev As String
    Dim strRowSpanVal As String
    For i = 0 To BookDs.Tables(0).Rows.Count - 1
      Dim drCurrent As DataRow = BookDs.Tables(0).Rows(i)

      ' A new buyer closes the previous group: write its subtotal row, fold the subtotals into the
      ' grand totals, then reset them and clear arrCellVAL so the first row of the next buyer
      ' shows every value.
      If strBuyer <> Val(drCurrent("BUYERID")) And i > 0 Then
        strHTML += "<TR bordercolordark=White  bordercolorlight=Gray>"
        ' Blank span so the subtotals line up under the quantity headings.
        strHTML = strHTML & "<TD COLSPAN = " & intQtyCol.ToString & ">&nbsp;</TD>"
        If BookDs.Tables(0).Columns.Contains("QTY") Then
          strHTML += "<TD ALIGN = RIGHT><B>" & strBASICFONT & sSubQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
          strHTML += "<TD ALIGN = RIGHT><B>" & strREDFONT & sSubCanQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
          strHTML += "<TD ALIGN = RIGHT><B>" & strREDFONT & sSubHoldQty.ToString & "</B></TD>"
        End If

        If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
          strHTML += "<TD ALIGN = RIGHT><B>" & strBASICFONT & sSubShipQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("BALQTY") Then
          strHTML += "<TD ALIGN = RIGHT><B>" & strBASICFONT & sSubBalQty.ToString & "</B></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("CURR") Then
          strHTML += "<TD>&nbsp;</TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("RATE") Then
          ' Rate cell left blank, followed by the group's summed value rounded to two places.
          strHTML += "<TD ALIGN = RIGHT>&nbsp;</TD><TD align = right><b>" & strBASICFONT & Format(Math.Round(sTotValue, 2), "#0.00") & "</b></TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
          strHTML += "<TD>&nbsp;</TD>"
        End If
        If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
          strHTML += "<TD>&nbsp;</TD>"
        End If
        If ChkLstCol.CheckedItems.Contains("WoNo") Then
          strHTML += "<TD>&nbsp;</TD>"
        End If
        If ChkLstCol.CheckedItems.Contains("Factory") Then
          strHTML += "<TD>&nbsp;</TD>"
        End If
        strHTML += "</TR>"
        sGrandQty = sGrandQty + sSubQty
        sGrandBalQty = sGrandBalQty + sSubBalQty
        sGrandShipOVQty = sGrandShipOVQty + sSubShipQty
        sGrandCanQty = sGrandCanQty + sSubCanQty
        sGrandHoldQty = sGrandHoldQty + sSubHoldQty
        sSubQty = 0
        sTotValue = 0
        sSubBalQty = 0
        sSubShipQty = 0
        sSubCanQty = 0
        sSubHoldQty = 0

        System.Array.Clear(arrCellVAL, 0, arrCellVAL.Length)
        strRowSpanVal = ""
        drprev = ""
      End If

      ' Each data row walks dcol in order, one Select case per display column.
      strHTML += "<TR bordercolordark=White  bordercolorlight=Gray>"
      For j = 1 To UBound(dcol)

        Select Case UCase(dcol(j))
          ' The QTY case writes the whole numeric block at once: quantity, cancel, hold, shipped,
          ' balance, currency, rate and the row value, adding each quantity to its subtotal. The
          ' later dcol entries for those fields fall into the empty case below, so they are not
          ' written twice.
          Case "QTY"
            strHTML = strHTML & "<TD ALIGN = RIGHT>" & strBASICFONT & drCurrent("Qty") & "</TD>"
            If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
              ' Any positive cancel quantity is shown in red; zero, or text that Val reads as 0,
              ' uses the basic font.
              If Val(drCurrent("CANCELQTY")) > 0 Then
                strHTML = strHTML & "<TD align = right>" & strREDFONT & drCurrent("CANCELQTY") & "</TD>"
              Else
                strHTML = strHTML & "<TD align = right>" & strBASICFONT & drCurrent("CANCELQTY") & "</TD>"
              End If
              sSubCanQty = sSubCanQty + Val(drCurrent("CANCELQTY"))
            End If

            If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
              If Val(drCurrent("HOLDQTY")) > 0 Then
                strHTML = strHTML & "<TD align = right>" & strREDFONT & drCurrent("HOLDQTY") & "</TD>"
              Else
                strHTML = strHTML & "<TD align = right>" & strBASICFONT & drCurrent("HOLDQTY") & "</TD>"
              End If
              sSubHoldQty = sSubHoldQty + Val(drCurrent("HOLDQTY"))
            End If

            If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
              strHTML = strHTML & "<TD align = right>" & strBASICFONT & drCurrent("SHIPQTY") & "</TD>"
              sSubShipQty = sSubShipQty + Val(drCurrent("SHIPQTY"))
            End If
            If BookDs.Tables(0).Columns.Contains("BALQTY") Then
              strHTML = strHTML & "<TD align = right>" & strBASICFONT & drCurrent("BALQTY") & "</TD>"
              ' The balance cell shows every value, but only positive balances add to the
              ' subtotal; a row with BALQTY -5 prints -5 and leaves the sum unchanged.
              If Val(drCurrent("BALQTY")) > 0 Then
                sSubBalQty = sSubBalQty + Val(drCurrent("BALQTY"))
              End If
            End If

            If BookDs.Tables(0).Columns.Contains("CURR") Then
              strHTML = strHTML & "<TD ALIGN = RIGHT>" & strBASICFONT & drCurrent("Curr") & "</TD>"
            End If
            If BookDs.Tables(0).Columns.Contains("RATE") Then
              strHTML = strHTML & "<TD ALIGN = RIGHT>" & strBASICFONT & drCurrent("Rate") & "</TD>"
              ' Row value is quantity times rate, rounded to two places: QTY 120 and Rate 2.5 give
              ' 300.00, and the unrounded product is what is added to sTotValue.
              strHTML += "<TD ALIGN = RIGHT>" & strBASICFONT & Format(Math.Round(Val(drCurrent("QTY")) * Val(drCurrent("Rate")), 2), "#0.00") & "</TD>"
              sTotValue += Val(drCurrent("QTY")) * Val(drCurrent("Rate"))
            End If
            sSubQty = sSubQty + Val(drCurrent("QTY"))

          ' Already written by the QTY case.
          Case "SHIPQTY", "BALQTY", "CANCELQTY", "HOLDQTY", "CURR", "RATE", "TOTALVALUE"
          Case "SHIPDATE"
            If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
              strHTML = strHTML & "<TD ALIGN = Center>" & strBASICFONT & drCurrent("SHIPDATE") & "</TD>"
            End If
          Case "FACDELDT"
            If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
              strHTML = strHTML & "<TD ALIGN = Center>" & strBASICFONT & drCurrent("FACDELDT") & "</TD>"
            End If
          Case "BUYERID", "ORDERID"
          Case "ARTNO"
            ' Art numbers are cut to 12 characters and blanked when equal, ignoring case, to the
            ' previous art number shown for this buyer, unless blnNoSuppress is set.
            If UCase(arrCellVAL(j)) <> UCase(drCurrent("ARTNO")) Or blnNoSuppress Then
              strHTML = strHTML & "<TD>" & strBASICFONT & Microsoft.VisualBasic.Left(drCurrent("ARTNO"), 12) & "&nbsp;</TD>"
              arrCellVAL(j) = drCurrent("ARTNO")
            Else
              strHTML += "<TD>&nbsp;</TD>"
            End If
          Case "STYLE"
            ' Style is printed in full on every row, with no suppression or truncation.
            strHTML = strHTML & "<TD>" & strBASICFONT & drCurrent("STYLE") & "&nbsp;</TD>"

          Case "WONO"
            If ChkLstCol.CheckedItems.Contains("WoNo") Then
              strHTML += "<TD align = center>" & strBASICFONT
              strWOQty = ""
              If BookDs.Tables.Contains("WOQTY") Then
                ' Work orders for the row are matched on OrderId as text; matches are joined with
                ' commas as wono/-WWoQty, so two work orders give text such as A/-50,B/-30.
                drOWO = BookDs.Tables("WOQTY").Select(" OrderId = '" & drCurrent("OrderId") & "'")
                If drOWO.Length > 0 Then
                  For k = 0 To UBound(drOWO)
                    If k > 0 Then strWOQty += ","
                    strWOQty = strWOQty & drOWO(k).Item("wono") & "/-" & drOWO(k).Item("WWoQty")
                  Next
                  ' The joined text is compared with the one kept in the second to last arrCellVAL
                  ' slot; a repeat prints as a blank cell.
                  If UCase(arrCellVAL(UBound(arrCellVAL) - 1)) <> UCase(strWOQty) Or blnNoSuppress Then
                    arrCellVAL(UBound(arrCellVAL) - 1) = strWOQty
                  Else : strWOQty = "&nbsp;"
                  End If
                Else : strWOQty = strWOQty & "X"
                End If
              Else
                ' X marks a row with no work order data, either because WOQTY is absent or no row
                ' matches.
                strWOQty = strWOQty & "X"
              End If
              strHTML = strHTML & strWOQty & "&nbsp;</TD>"
            End If
          Case "FACTORY"
            If ChkLstCol.CheckedItems.Contains("Factory") Then
              strHTML += "<TD align = center>" & strBASICFONT
              strWOQty = ""
              If BookDs.Tables.Contains("WOQTY") Then
                ' Factory names come from accname on the same OrderId match, joined with commas
                ' and compared against the last arrCellVAL slot.
                drOWO = BookDs.Tables("WOQTY").Select(" OrderId = '" & drCurrent("OrderId") & "'")
                If drOWO.Length > 0 Then
                  For k = 0 To UBound(drOWO)
                    If k > 0 Then strWOQty += ","
                    strWOQty = strWOQty & drOWO(k).Item("accname")
                  Next
                  If UCase(arrCellVAL(UBound(arrCellVAL))) <> UCase(strWOQty) Or blnNoSuppress Then
                    arrCellVAL(UBound(arrCellVAL)) = strWOQty
                  Else : strWOQty = "&nbsp;"
                  End If
                Else
                  strWOQty = strWOQty & "X"
                End If
              Else
                strWOQty = strWOQty & "X"
              End If
              ' Only the factory text is cut to 12 characters; the work order text is printed in
              ' full.
              strHTML = strHTML & Microsoft.VisualBasic.Left(strWOQty, 12) & "&nbsp;</TD>"
            End If
          Case Else
            ' Every other column prints its row field, cut to 12 characters, and is blanked when
            ' it repeats, ignoring case, the previous value at this position within the buyer.
            If UCase(arrCellVAL(j)) <> UCase(drCurrent(UCase(dcol(j)))) Or blnNoSuppress Then
              strHTML = strHTML & "<TD>" & strBASICFONT & Microsoft.VisualBasic.Left(drCurrent(UCase(dcol(j))), 12) & " &nbsp;</TD>"
              arrCellVAL(j) = drCurrent(UCase(dcol(j)))
            Else
              strHTML += "<TD>&nbsp;</TD>"
            End If
        End Select
      Next
      strHTML += "</TR>"
      ' Remember this row's buyer for the break check on the next row.
      strBuyer = Val(drCurrent("BUYERID"))
      drCurrent = Nothing
    Next
    Dim drBookL As DataRow
    ' The loop only closes a group when the next buyer appears, so the last group's subtotal is
    ' written here; an empty table skips it and the grand row then shows zeros.
    If BookDs.Tables(0).Rows.Count > 0 Then
      drBookL = BookDs.Tables(0).Rows(BookDs.Tables(0).Rows.Count - 1)
      strHTML += "<TR bordercolordark=White  bordercolorlight=Gray>"
      strHTML = strHTML & "<TD COLSPAN = " & intQtyCol.ToString & ">&nbsp;</TD>"
      If BookDs.Tables(0).Columns.Contains("QTY") Then
        strHTML += "<TD ALIGN = RIGHT><B>" & strBASICFONT & sSubQty.ToString & "</B></TD>"
      End If
      If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
        strHTML += "<TD ALIGN = RIGHT><B>" & strREDFONT & sSubCanQty.ToString & "</B></TD>"
      End If
      If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
        strHTML += "<TD ALIGN = RIGHT><B>" & strREDFONT & sSubHoldQty.ToString & "</B></TD>"
      End If
      If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
        strHTML += "<TD ALIGN = RIGHT><B>" & strBASICFONT & sSubShipQty.ToString & "</B></TD>"
      End If
      If BookDs.Tables(0).Columns.Contains("BALQTY") Then
        strHTML += "<TD ALIGN = RIGHT><B>" & strBASICFONT & sSubBalQty.ToString & "</B></TD>"
      End If
      If BookDs.Tables(0).Columns.Contains("CURR") Then
        strHTML += "<TD>&nbsp;</TD>"
      End If
      If BookDs.Tables(0).Columns.Contains("RATE") Then
        strHTML += "<TD ALIGN = RIGHT>&nbsp;</TD><TD align = right><b>" & strBASICFONT & Format(Math.Round(sTotValue, 2), "#0.00") & "</b></TD>"
      End If
      If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
        strHTML += "<TD>&nbsp;</TD>"
      End If
      If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
        strHTML += "<TD>&nbsp;</TD>"
      End If
      If ChkLstCol.CheckedItems.Contains("WoNo") Then
        strHTML += "<TD>&nbsp;</TD>"
      End If
      If ChkLstCol.CheckedItems.Contains("Factory") Then
        strHTML += "<TD>&nbsp;</TD>"
      End If
      strHTML += "</TR>"
      sGrandQty = sGrandQty + sSubQty
      sGrandShipOVQty = sGrandShipOVQty + sSubShipQty
      sGrandBalQty = sGrandBalQty + sSubBalQty
      sGrandCanQty = sGrandCanQty + sSubCanQty
      sGrandHoldQty = sGrandHoldQty + sSubHoldQty
      sSubQty = 0
      sSubCanQty = 0
      sSubHoldQty = 0
      sTotValue = 0
      sSubShipQty = 0
      sSubBalQty = 0
      System.Array.Clear(arrCellVAL, 0, arrCellVAL.Length)
    End If
    ' Empty row between the last subtotal and the grand total.
    strHTML += "<TR bordercolordark=White  bordercolorlight=Gray></TR>"
    drBookL = Nothing
    strHTML += "<TR bordercolordark=White  bordercolorlight=Gray>"
    strHTML = strHTML & "<TD COLSPAN = " & intQtyCol.ToString & ">&nbsp;</TD>"
    ' The grand total row uses the same blank span and column checks as the subtotal rows.
    If BookDs.Tables(0).Columns.Contains("QTY") Then
      strHTML += "<TD ALIGN = RIGHT><B>" & strBASICFONT & sGrandQty.ToString & "</B></TD>"
    End If
    If BookDs.Tables(0).Columns.Contains("CANCELQTY") Then
      strHTML += "<TD ALIGN = RIGHT><B>" & strREDFONT & sGrandCanQty.ToString & "</B></TD>"
    End If
    If BookDs.Tables(0).Columns.Contains("HOLDQTY") Then
      strHTML += "<TD ALIGN = RIGHT><B>" & strREDFONT & sGrandHoldQty.ToString & "</B></TD>"
    End If
    If BookDs.Tables(0).Columns.Contains("SHIPQTY") Then
      strHTML += "<TD ALIGN = RIGHT><B>" & strBASICFONT & sGrandShipOVQty.ToString & "</B></TD>"
    End If
    If BookDs.Tables(0).Columns.Contains("BALQTY") Then
      strHTML += "<TD ALIGN = RIGHT><B>" & strBASICFONT & sGrandBalQty.ToString & "</B></TD>"
    End If

    If BookDs.Tables(0).Columns.Contains("CURR") Then
      strHTML += "<TD>&nbsp;</TD>"
    End If
    If BookDs.Tables(0).Columns.Contains("RATE") Then
      ' No grand value is kept, so the value cell stays blank.
      strHTML += "<TD ALIGN = RIGHT>&nbsp;</TD><TD align = right><b>&nbsp;</b></TD>"
    End If
    If BookDs.Tables(0).Columns.Contains("SHIPDATE") Then
      strHTML += "<TD>&nbsp;</TD>"
    End If
    If BookDs.Tables(0).Columns.Contains("FACDELDT") Then
      strHTML += "<TD>&nbsp;</TD>"
    End If
    If ChkLstCol.CheckedItems.Contains("WoNo") Then
      strHTML += "<TD>&nbsp;</TD>"
    End If
    If ChkLstCol.CheckedItems.Contains("Factory") Then
      strHTML += "<TD>&nbsp;</TD>"
    End If
    strHTML += "</TR>"
    sSubQty = 0
    sTotValue = 0
    sSubShipQty = 0
    sSubBalQty = 0
    sSubCanQty = 0
    sSubHoldQty = 0
    System.Array.Clear(arrCellVAL, 0, arrCellVAL.Length)
    strRowSpanVal = ""
    drprev = ""
    strHTML += "</TABLE>"
    strHTML += "</BODY></HTML>"
    ' The text is returned as Object; callers receive the HTML string.
    Return strHTML
  End Function
#End Region

End Class
