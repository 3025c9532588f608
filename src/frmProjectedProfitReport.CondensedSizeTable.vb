' Builds an HTML table of order quantities by size for one buyer and one size list. The caller's
' DataTable holds one row per order, colour and size. Rows matching the buyer and the exact Sizes
' string are walked once. Each new order-and-colour pair becomes one table row, with a cell per
' size from the comma-separated list and a row total. Descriptive columns appear only when the
' table has them, and they are blanked when a row's leading columns repeat the previous full row.
' A running array gathers per-size and overall totals, which end the table as a bold row.
Imports System.Text
Imports System.Web.Mail
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Returns an empty builder when no row matches buyerid and sizes; otherwise the builder holds
    ''' one complete TABLE element. The sizes string is used twice: as the exact filter value for
    ''' the Sizes column, and, split on commas, as the ordered list of size columns.
    ''' </summary>
    Public Function GetSubTableString1(ByVal tbl As DataTable, ByVal sizes As String, ByVal buyerid As Integer) As System.Text.StringBuilder
        Dim str As New StringBuilder("")
        Dim s As String
        s = sizes
        Dim Delimeters As Char() = New Char(0) {}
        Delimeters(0) = ","
        ' Split keeps each part exactly as written, so a space after a comma stays in the size
        ' name and must also appear in ASize to match. An empty sizes string still yields one
        ' empty size column.
        Dim words As String() = s.Split(Delimeters)
        Dim MasterRows() As DataRow
        ' Single quotes in sizes are doubled so the value stays one literal inside the Select
        ' filter expression.
        MasterRows = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "'")
        Dim i As Integer
        Dim size As String
        Dim CName As Long
        Dim R As System.Data.DataRow
        Dim SortedRows() As DataRow
        ' CName and ColorID hold the order and colour of the last handled row. prevcolor holds the
        ' joined leading columns of the last fully printed row, and combined holds the same join
        ' for the current row.
        Dim ColorID, prevcolor, combined, prevcomb As String
        ' O and O2 end each size loop at the last size index, so O + 1 and O2 + 1 point at the
        ' total slot of the quantity array.
        Dim O As Integer
        Dim O2 As Integer
        If MasterRows.Length > 0 Then
            str.Append("<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white >")
            str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            ' col counts the header cells before COLOR, so continuation rows can pad exactly that
            ' many blanks. COLOR is not counted because those rows still print the colour.
            Dim col As Integer = 0
            ' Optional columns are written only if present, in a fixed order. The header here, the
            ' data cells and the closing blank row must keep that same order, or values shift
            ' under the wrong headings.
            If tbl.Columns.Contains("COMPANY") Then
                str.Append("<TD><B><font face=verdana size=2>COMPANY</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("IPONO") Then
                str.Append("<TD><B><font face=verdana size=2>IPONO</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("ORDERNO") Then
                str.Append("<TD><B><font face=verdana size=2>ORDERNO</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("ORDERDT") Then
                str.Append("<TD><B><font face=verdana size=2>ORDERDT</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("BSHCODE") Then
                ' The BSHCODE column is shown under the heading BUYER.
                str.Append("<TD><B><font face=verdana size=2>BUYER</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("SEASON") Then
                str.Append("<TD><B><font face=verdana size=2>SEASON</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("STYLE") Then
                str.Append("<TD><B><font face=verdana size=2>STYLE</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("ARTNO") Then
                str.Append("<TD><B><font face=verdana size=2>ARTNO</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("GARMENT") Then
                str.Append("<TD><B><font face=verdana size=2>GARMENT</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("COUNTRY") Then
                str.Append("<TD><B><font face=verdana size=2>COUNTRY</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("DEST") Then
                str.Append("<TD><B><font face=verdana size=2>DEST</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("SHIPMODE") Then
                str.Append("<TD><B><font face=verdana size=2>SHIPMODE</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("UNIT") Then
                str.Append("<TD><B><font face=verdana size=2>UNIT</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("SHIPQTY") Then
                str.Append("<TD><B><font face=verdana size=2>SHIPQTY</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("CURR") Then
                str.Append("<TD><B><font face=verdana size=2>CURR</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("RATE") Then
                str.Append("<TD><B><font face=verdana size=2>RATE</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("SHIPDATE") Then
                str.Append("<TD><B><font face=verdana size=2>SHIPDATE</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("FACDELDT") Then
                str.Append("<TD><B><font face=verdana size=2>FACDELDT</font></B></TD>")
                col = col + 1
            End If
            If tbl.Columns.Contains("COLOR") Then
                str.Append("<TD><B><font face=verdana size=2>COLOR</font></B></TD>")
            End If
            ' Size headers follow the split order, which is also the order of the size cells and
            ' of the quantity slots.
            For Each size In words
                str.Append("<TD align=Center><font face=verdana size=2><b>" & size & "</b></font></TD>")
            Next
            ' In VB the bound given is the upper index, so there are words.Length + 1 slots: one
            ' per size and a last one for the grand total. With "S,M,L" the slots are 0 to 3, and
            ' slot 3 takes the totals.
            Dim quantity(words.Length) As Double
            str.Append("<TD align=Center><font face=verdana size=2><b>Total</b></font></TD>")
            str.Append("</TR>")
            CName = 0
            ColorID = ""
            prevcolor = ""
            ' Every column placed before Color in the table forms the key compared between rows,
            ' so the DataTable's column order decides which fields mark a repeated row.
            Dim columncolor As Integer = tbl.Columns.IndexOf("Color")
            For Each R In MasterRows
                ' A row is handled only when its order id or trimmed colour differs from the last
                ' handled row. Later rows for the same pair, which are its other sizes, are
                ' skipped because every size cell is looked up separately below. The check looks
                ' only at the previous handled row, so the same pair appearing again later, not
                ' adjacent, prints a second time.
                If Val(R.Item("OrderId")) <> CName Or Trim(R.Item("color")) <> Trim(ColorID) Then
                    combined = ""
                    ' Joins the trimmed values of all columns before Color into one string, with
                    ' no separator, for comparison with the previous full row.
                    For i = 0 To columncolor - 1
                        'ONLY COMBINE THE VARIABLES THAT ARE UNIQUE TO THE STYLE
                        combined = combined & Trim(R.Item(i))
                    Next
                    ' Different leading values start a full row with every descriptive cell. Equal
                    ' values print a continuation row that shows only the colour and quantities.
                    If prevcolor <> combined Then
                        str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                        If tbl.Columns.Contains("COMPANY") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("COMPANY")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("IPONO") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("IPONO")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("ORDERNO") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("ORDERNO")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("ORDERDT") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("ORDERDT")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("BSHCODE") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("BSHCODE")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("SEASON") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("SEASON")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("STYLE") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("STYLE")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("ARTNO") Then
                            ' A trailing non-breaking space keeps the ARTNO cell from being empty
                            ' when the value is blank.
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("ARTNO")) & "&nbsp;</font></TD>")
                        End If
                        If tbl.Columns.Contains("GARMENT") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("GARMENT")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("COUNTRY") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("COUNTRY")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("DEST") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("DEST")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("SHIPMODE") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("SHIPMODE")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("UNIT") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("UNIT")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("SHIPQTY") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("SHIPQTY")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("CURR") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("CURR")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("RATE") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("RATE")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("SHIPDATE") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("SHIPDATE")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("FACDELDT") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("FACDELDT")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("COLOR") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("COLOR")) & "</font></TD>")
                        End If
                        Dim RS() As DataRow
                        Dim i1 As Integer
                        Dim tot As Double = 0
                        For i1 = 0 To words.Length - 1
                            ' Each size is looked up by buyer, size list, size, colour and order.
                            ' Only the first match's OrderAQty is used, and a size with no row
                            ' prints 0. Val turns non-numeric text into 0.
                            RS = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "' and ASize='" & Replace(words(i1), "'", "''") & "' and Color='" & Replace(Trim(R.Item("COLOR")), "'", "''") & "' and OrderID=" & Val(R.Item("OrderID")).ToString)
                            If RS.Length > 0 Then
                                str.Append("<TD align=Right><font face=verdana size=2>" & Val(RS(0).Item("OrderAQty")).ToString & "</font></TD>")
                                tot = tot + Val(RS(0).Item("OrderAQty"))
                                ' Adds to the column total for this size. The 0 branch below
                                ' leaves all totals unchanged.
                                quantity(i1) = quantity(i1) + Val(RS(0).Item("OrderAQty"))
                                O = i1
                            Else
                                str.Append("<TD align=Right><font face=verdana size=2>" & 0 & "</font></TD>")
                                tot = tot + 0
                                quantity(i1) = quantity(i1) + 0
                                O = i1
                            End If
                        Next
                        ' Example: with sizes "S,M,L" and quantities 10, none and 5, the cells
                        ' read 10, 0, 5 and the total 15. Because O ends at 2, slot 3 of quantity
                        ' gains 15.
                        str.Append("<TD align=Right><font face=verdana size=2>" & tot.ToString & "</font></TD>")
                        quantity(O + 1) = quantity(O + 1) + tot
                        str.Append("</TR>")
                        CName = Val(R.Item("OrderId"))
                        ColorID = Trim(R.Item("color"))
                        ' Rebuilt from the same columns as combined, so the next row with equal
                        ' leading values becomes a continuation row.
                        prevcolor = ""
                        For i = 0 To columncolor - 1
                            'ONLY COMBINE THE VARIABLES THAT ARE UNIQUE TO THE STYLE
                            prevcolor = prevcolor & Trim(R.Item(i))
                        Next

                    Else
                        ' Continuation row: col blank cells place the colour under the COLOR
                        ' header.
                        str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                        For ss = 1 To col
                            str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
                        Next
                        If tbl.Columns.Contains("COLOR") Then
                            str.Append("<TD><font face=verdana size=2>" & Trim(R.Item("COLOR")) & "</font></TD>")
                        End If
                        Dim RS() As DataRow
                        Dim i1 As Integer
                        Dim tot As Double = 0
                        ' Same lookup as in the full row, so both kinds of row fill their size
                        ' cells and totals the same way.
                        For i1 = 0 To words.Length - 1
                            RS = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "' and ASize='" & Replace(words(i1), "'", "''") & "' and Color='" & Replace(Trim(R.Item("COLOR")), "'", "''") & "' and OrderID=" & Val(R.Item("OrderID")).ToString)
                            If RS.Length > 0 Then
                                str.Append("<TD align=Right><font face=verdana size=2>" & Val(RS(0).Item("OrderAQty")).ToString & "</font></TD>")
                                tot = tot + Val(RS(0).Item("OrderAQty"))
                                quantity(i1) = quantity(i1) + Val(RS(0).Item("OrderAQty"))
                                O2 = i1
                            Else
                                str.Append("<TD align=Right><font face=verdana size=2>" & 0 & "</font></TD>")
                                O2 = i1
                            End If
                        Next
                        str.Append("<TD align=Right><font face=verdana size=2>" & tot.ToString & "</font></TD>")
                        ' O2 + 1 is the grand-total slot, as in the full-row branch.
                        quantity(O2 + 1) = quantity(O2 + 1) + tot
                        str.Append("</TR>")
                    End If
                    ' Records the pair just printed for both kinds of row, so the skip test above
                    ' compares against it.
                    CName = Val(R.Item("OrderId"))
                    ColorID = Trim(R.Item("color"))
                End If

            Next
            ' The closing row puts one blank under each descriptive column, COLOR included, so the
            ' totals line up under the size and Total headers.
            str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            If tbl.Columns.Contains("COMPANY") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("IPONO") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("ORDERNO") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("ORDERDT") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("BSHCODE") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("SEASON") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("STYLE") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("ARTNO") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("GARMENT") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("COUNTRY") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("DEST") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("SHIPMODE") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("UNIT") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("SHIPQTY") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("CURR") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("RATE") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("SHIPDATE") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("FACDELDT") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            If tbl.Columns.Contains("COLOR") Then
                str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            End If
            Dim qty1 As Double
            ' Prints the per-size totals in header order, then the grand total, which equals the
            ' sum of all the row totals.
            For Each qty1 In quantity
                str.Append("<TD align=Right><font face=verdana size=2><b>" & qty1.ToString & "</B></font></TD>")
            Next
            str.Append("</TR></TABLE>")


        End If

        ' The caller receives the builder itself, which is still empty when no row matched.
        Return str
    End Function
End Class
