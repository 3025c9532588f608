' Builds an HTML size-breakdown table for one buyer and one size set from an order DataTable, and
' returns it as a StringBuilder for a purchase-order report. Rows are first filtered on buyerID
' and the exact Sizes string. Each run of rows sharing order, order serial, consignment serial and
' color then becomes one table row, with a quantity cell per size and a row total. Each quantity
' comes from its own DataTable.Select. An array keeps running column totals, which are written out
' as a final footer row.
#Region " Imports "

Imports System.Data.SqlClient

#End Region 'End of Imports

Partial Public Class frmFilters
	Inherits System.Windows.Forms.Form

#Region " PO Reports "
	''' <summary>
	''' Returns an empty builder when no row matches the buyer and size set, so the caller gets
	''' markup only when there is data. tbl needs buyerID, Sizes, ASize, Color, OrderID, OrderSlno,
	''' ConSlno and OrderAQty columns for the filters and lookups below.
	''' </summary>
	Function GetSubTableStringCountrywise(ByVal tbl As DataTable, ByVal sizes As String, ByVal buyerid As Integer) As System.Text.StringBuilder
		Dim returnTable As New System.Text.StringBuilder("")

		Dim strsizes() As String
		Dim dr() As DataRow
		Dim grndTotal() As Double

		Dim OrdId As Long
		Dim OrdSlno As Long
		Dim ConsNo As Long
		Dim color As String
		Dim i As Integer
		Dim ColorTot As Double
		Dim x As Integer
		Dim ss As String

		' Split always yields at least one element, so strsizes is never empty. For example,
		' "S,M,L" gives three size columns in that order.
		strsizes = sizes.Split(CChar(","))

		' Sizes is compared to the whole comma string, so only rows carrying exactly this size set
		' are chosen. Single quotes are doubled so the value stays a valid literal inside the
		' Select filter.
		dr = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "'")
		If dr.Length > 0 Then
			returnTable.Append("<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white>")
			'Add Column Headings
			returnTable.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
			' Each descriptive column is written only if tbl has it. The header, body and footer
			' repeat the same checks in the same order so their cells line up, and a new column
			' must be added to all three lists.
			If tbl.Columns.Contains("COMPANY") Then returnTable.Append("<TD><B><font face=verdana size=2>COMPANY</font></B></TD>")
			If tbl.Columns.Contains("IPONO") Then returnTable.Append("<TD><B><font face=verdana size=2>IPONO</font></B></TD>")
			If tbl.Columns.Contains("ORDERNO") Then returnTable.Append("<TD><B><font face=verdana size=2>ORDERNO</font></B></TD>")
			If tbl.Columns.Contains("ORDERDT") Then returnTable.Append("<TD><B><font face=verdana size=2>ORDERDT</font></B></TD>")
			If tbl.Columns.Contains("BSHCODE") Then returnTable.Append("<TD><B><font face=verdana size=2>BUYER</font></B></TD>")
			If tbl.Columns.Contains("SEASON") Then returnTable.Append("<TD><B><font face=verdana size=2>SEASON</font></B></TD>")
			If tbl.Columns.Contains("STYLE") Then returnTable.Append("<TD><B><font face=verdana size=2>STYLE</font></B></TD>")
			If tbl.Columns.Contains("ARTNO") Then returnTable.Append("<TD><B><font face=verdana size=2>ARTNO</font></B></TD>")
			If tbl.Columns.Contains("GARMENT") Then returnTable.Append("<TD><B><font face=verdana size=2>GARMENT</font></B></TD>")
			If tbl.Columns.Contains("COUNTRY") Then returnTable.Append("<TD><B><font face=verdana size=2>COUNTRY</font></B></TD>")
			If tbl.Columns.Contains("DEST") Then returnTable.Append("<TD><B><font face=verdana size=2>DEST</font></B></TD>")
			If tbl.Columns.Contains("SHIPMODE") Then returnTable.Append("<TD><B><font face=verdana size=2>SHIPMODE</font></B></TD>")
			If tbl.Columns.Contains("UNIT") Then returnTable.Append("<TD><B><font face=verdana size=2>UNIT</font></B></TD>")
			If tbl.Columns.Contains("SHIPQTY") Then returnTable.Append("<TD><B><font face=verdana size=2>SHIPQTY</font></B></TD>")
			If tbl.Columns.Contains("CURR") Then returnTable.Append("<TD><B><font face=verdana size=2>CURR</font></B></TD>")
			If tbl.Columns.Contains("RATE") Then returnTable.Append("<TD><B><font face=verdana size=2>RATE</font></B></TD>")
			If tbl.Columns.Contains("SHIPDATE") Then returnTable.Append("<TD><B><font face=verdana size=2>SHIPDATE</font></B></TD>")
			If tbl.Columns.Contains("FACDELDT") Then returnTable.Append("<TD><B><font face=verdana size=2>DEL Dt</font></B></TD>")
			If tbl.Columns.Contains("COLOR") Then returnTable.Append("<TD><B><font face=verdana size=2>COLOR</font></B></TD>")

			For Each ss In strsizes
				returnTable.Append("<TD align=Center><font face=verdana size=2><b>" & ss & "</b></font></TD>")
			Next
			' ReDim takes an upper bound, so grndTotal gets strsizes.Length + 1 slots: one per
			' size plus a last slot for the grand total. For S,M,L that is indices 0 to 3.
			ReDim grndTotal(strsizes.Length)
			returnTable.Append("<TD align=Center><font face=verdana size=2><b>Total</b></font></TD>")
			returnTable.Append("</TR>")

			' The previous-row key starts at zero and an empty color, so the first row normally
			' differs from it and is printed.
			color = ""
			OrdId = 0
			OrdSlno = 0
			ConsNo = 0
			' For Each reads dr once when the loop starts, so reassigning dr inside the loop for
			' the cell lookups does not change the rows being walked.
			For Each dRow As DataRow In dr
				' A table row is written only when order, color, order serial or consignment
				' serial differs from the row just before it. Adjacent rows with the same key,
				' such as one row per size, therefore collapse into one table row. ConSlno is
				' compared as trimmed text.
				If Val(dRow("OrderId")) <> OrdId Or Trim(dRow("color")) <> Trim(color) Or Val(dRow("OrderSlno")) <> OrdSlno Or Trim(dRow("ConSlno")) <> Trim(ConsNo) Then
					returnTable.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
					If tbl.Columns.Contains("COMPANY") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("COMPANY")) & "</font></TD>")
					If tbl.Columns.Contains("IPONO") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("IPONO")) & "</font></TD>")
					If tbl.Columns.Contains("ORDERNO") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("ORDERNO")) & "</font></TD>")
					If tbl.Columns.Contains("ORDERDT") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("ORDERDT")) & "</font></TD>")
					If tbl.Columns.Contains("BSHCODE") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("BSHCODE")) & "</font></TD>")
					If tbl.Columns.Contains("SEASON") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("SEASON")) & "</font></TD>")
					If tbl.Columns.Contains("STYLE") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("STYLE")) & "</font></TD>")
					' The appended &nbsp; keeps the article cell non-empty even when the value is
					' blank.
					If tbl.Columns.Contains("ARTNO") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("ARTNO")) & "&nbsp;</font></TD>")
					If tbl.Columns.Contains("GARMENT") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("GARMENT")) & "</font></TD>")
					If tbl.Columns.Contains("COUNTRY") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("COUNTRY")) & "</font></TD>")
					If tbl.Columns.Contains("DEST") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("DEST")) & "</font></TD>")
					If tbl.Columns.Contains("SHIPMODE") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("SHIPMODE")) & "</font></TD>")
					If tbl.Columns.Contains("UNIT") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("UNIT")) & "</font></TD>")
					If tbl.Columns.Contains("SHIPQTY") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("SHIPQTY")) & "</font></TD>")
					If tbl.Columns.Contains("CURR") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("CURR")) & "</font></TD>")
					If tbl.Columns.Contains("RATE") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("RATE")) & "</font></TD>")
					If tbl.Columns.Contains("SHIPDATE") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("SHIPDATE")) & "</font></TD>")
					If tbl.Columns.Contains("FACDELDT") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("FACDELDT")) & "</font></TD>")
					If tbl.Columns.Contains("COLOR") Then returnTable.Append("<TD><font face=verdana size=2>" & Trim(dRow("COLOR")) & "</font></TD>")
					' ColorTot restarts for each printed row and sums only that row's size cells.
					ColorTot = 0
					For i = 0 To strsizes.Length - 1
						' Each size cell runs its own Select, narrowed to this size, color, order,
						' order serial and consignment serial. Only the first match's OrderAQty is
						' used.
						dr = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "' and ASize='" & Replace(strsizes(i), "'", "''") & "' and Color='" & Replace(Trim(dRow("COLOR")), "'", "''") & "' and OrderID=" & Val(dRow("OrderID")).ToString & " and OrderSlno=" & Val(dRow("OrderSlno")).ToString & " and ConSlno=" & Val(dRow("ConSlno")).ToString)
						If dr.Length > 0 Then
							' Example with sizes S,M,L: S=10, no M row and L=5 give cells 10, 0
							' and 5 and a row total of 15. If grndTotal started at zero, it
							' becomes 10, 0, 5, 15 after this row.
							returnTable.Append("<TD align=Right><font face=verdana size=2>" & Val(dr(0)("OrderAQty")).ToString & "</font></TD>")
							ColorTot = ColorTot + Val(dr(0)("OrderAQty"))
							grndTotal(i) = grndTotal(i) + Val(dr(0)("OrderAQty"))
						Else
							' A size with no matching row shows 0, so every row has the same
							' number of cells as the header.
							returnTable.Append("<TD align=Right><font face=verdana size=2>0</font></TD>")
							ColorTot = ColorTot + 0
							grndTotal(i) = grndTotal(i) + 0
						End If
						' x ends the loop at strsizes.Length - 1, so x + 1 below addresses the
						' grand-total slot.
						x = i
					Next
					returnTable.Append("<TD align=Right><font face=verdana size=2>" & ColorTot.ToString & "</font></TD>")
					grndTotal(x + 1) = grndTotal(x + 1) + ColorTot
					returnTable.Append("</TR>")
				End If
				' The key is updated after every row, printed or not, so each comparison is
				' against the row just before.
				OrdId = Val(dRow("OrderId"))
				color = Trim(dRow("color"))
				OrdSlno = Val(dRow("OrderSlno"))

				ConsNo = Val(dRow("ConSlno"))
			Next
			' In the footer row, blank cells under each descriptive column keep the totals under
			' their size columns.
			returnTable.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
			If tbl.Columns.Contains("COMPANY") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("IPONO") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("ORDERNO") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("ORDERDT") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("BSHCODE") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("SEASON") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("STYLE") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("ARTNO") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("GARMENT") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("COUNTRY") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("DEST") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("SHIPMODE") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("UNIT") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("SHIPQTY") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("CURR") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("RATE") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("SHIPDATE") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("FACDELDT") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			If tbl.Columns.Contains("COLOR") Then returnTable.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
			Dim D As Double
			' Writes every grndTotal slot in index order: the per-size column totals, then the
			' grand total under the Total header.
			For Each D In grndTotal
				returnTable.Append("<TD align=Right><font face=verdana size=2><b>" & D.ToString & "</B></font></TD>")
			Next
			returnTable.Append("</TR></TABLE>")
		End If
		Return returnTable
	End Function
#End Region 'PO Reports

   End Class
