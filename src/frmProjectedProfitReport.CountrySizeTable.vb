' Builds an HTML table, as a StringBuilder, from the DataTable rows for one buyer and one
' comma-separated size set. Each output row holds descriptive columns, one quantity column per
' size and a row total. Source rows are read in order, and one output row is written per run of
' consecutive rows that share order id, color, order serial and con serial. Each size cell comes
' from a second filtered lookup. Column sums build up in an array as rows are written and form the
' closing footer row.
Imports System.Text
Imports System.Data.SqlClient
Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sizes string does two jobs: it is matched whole against the Sizes column, and it is
    ''' split to form the size columns. Besides the optional descriptive columns, tbl must contain
    ''' buyerID, Sizes, OrderId, color, OrderSlno, ConSlno, ASize and OrderAQty, because the row
    ''' loop reads these without checking. When no row matches, the returned StringBuilder is empty.
    ''' </summary>
    Public Function GetSubTableStringCountrywise(ByVal tbl As DataTable, ByVal sizes As String, ByVal buyerid As Integer) As StringBuilder
        Dim str As New StringBuilder("")

        Dim szs As String = sizes
        Dim dr() As DataRow
        ' Split entries are used as they stand, without trimming. For example, "S, M" yields "S"
        ' and " M", and the second one matches only ASize values of " M".
        Dim drsize() As String = szs.Split(",")
        ' Single quotes are doubled so that a quote inside the sizes text stays part of the Select
        ' string literal and does not end it early.
        dr = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & sizes.Replace("'", "''") & "'")
        Dim i As Integer
        Dim szcol As String
        Dim fdr() As DataRow
        Dim fdi As Integer
        Dim fcols As Double
        Dim fcolt() As Double
        Dim dscolt As Double
        Dim colrow As Integer

        If dr.Length > 0 Then
            str.Append("<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white>")
            str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            ' The same Contains checks run in the header, data and footer rows, so each row gets
            ' the same cell count. BSHCODE is headed BUYER and FACDELDT is headed "DEL Dt".
            If tbl.Columns.Contains("COMPANY") Then str.Append("<TD><B><font face=verdana size=2>" & "COMPANY" & "</font></B></TD>")
            If tbl.Columns.Contains("IPONO") Then str.Append("<TD><B><font face=verdana size=2>" & "IPONO" & "</font></B></TD>")
            If tbl.Columns.Contains("ORDERNO") Then str.Append("<TD><B><font face=verdana size=2>" & "ORDERNO" & "</font></B></TD>")
            If tbl.Columns.Contains("ORDERDT") Then str.Append("<TD><B><font face=verdana size=2>" & "ORDERDT" & "</font></B></TD>")
            If tbl.Columns.Contains("BSHCODE") Then str.Append("<TD><B><font face=verdana size=2>" & "BUYER" & "</font></B></TD>")
            If tbl.Columns.Contains("SEASON") Then str.Append("<TD><B><font face=verdana size=2>" & "SEASON" & "</font></B></TD>")
            If tbl.Columns.Contains("STYLE") Then str.Append("<TD><B><font face=verdana size=2>" & "STYLE" & "</font></B></TD>")
            If tbl.Columns.Contains("ARTNO") Then str.Append("<TD><B><font face=verdana size=2>" & "ARTNO" & "</font></B></TD>")
            If tbl.Columns.Contains("GARMENT") Then str.Append("<TD><B><font face=verdana size=2>" & "GARMENT" & "</font></B></TD>")
            If tbl.Columns.Contains("COUNTRY") Then str.Append("<TD><B><font face=verdana size=2>" & "COUNTRY" & "</font></B></TD>")
            If tbl.Columns.Contains("DEST") Then str.Append("<TD><B><font face=verdana size=2>" & "DEST" & "</font></B></TD>")
            If tbl.Columns.Contains("SHIPMODE") Then str.Append("<TD><B><font face=verdana size=2>" & "SHIPMODE" & "</font></B></TD>")
            If tbl.Columns.Contains("UNIT") Then str.Append("<TD><B><font face=verdana size=2>" & "UNIT" & "</font></B></TD>")
            If tbl.Columns.Contains("SHIPQTY") Then str.Append("<TD><B><font face=verdana size=2>" & "SHIPQTY" & "</font></B></TD>")
            If tbl.Columns.Contains("CURR") Then str.Append("<TD><B><font face=verdana size=2>" & "CURR" & "</font></B></TD>")
            If tbl.Columns.Contains("RATE") Then str.Append("<TD><B><font face=verdana size=2>" & "RATE" & "</font></B></TD>")
            If tbl.Columns.Contains("SHIPDATE") Then str.Append("<TD><B><font face=verdana size=2>" & "SHIPDATE" & "</font></B></TD>")
            If tbl.Columns.Contains("FACDELDT") Then str.Append("<TD><B><font face=verdana size=2>" & "DEL Dt" & "</font></B></TD>")
            If tbl.Columns.Contains("COLOR") Then str.Append("<TD><B><font face=verdana size=2>" & "COLOR" & "</font></B></TD>")
            ' The size headers follow the split order, and the size cells in the data rows and
            ' footer follow the same order.
            For Each szcol In drsize
                str.Append("<TD align=Center><font face=verdana size=2><b>" & szcol & "</b></font></TD>")
            Next
            ' ReDim takes an upper bound, so fcolt gets drsize.Length + 1 slots. For "S,M,L" that
            ' gives indices 0 to 2 for the size column sums and index 3 for the grand total under
            ' the Total column.
            ReDim fcolt(drsize.Length)
            str.Append("<TD align=Center><font face=verdana size=2><b>" & "Total" & "</b></font></TD>")
            str.Append("</TR>")

            ' These hold the key of the previous row. With the starting values 0, "", 0 and 0, the
            ' first row is written unless its key equals those values.
            Dim fo As String = ""
            Dim fod As Long = 0
            Dim fos As Long = 0
            Dim fc As Long = 0

            For fdi = 0 To dr.Length - 1
                ' A row is written only when its key differs from the row just before it. Rows
                ' with equal keys collapse into one output row only when they are next to each
                ' other in dr. The same key appearing later after a different key is written
                ' again. ConSlno is compared as trimmed text, with fc converted to a string.
                If Val(dr(fdi).Item("OrderId")) <> fod Or Trim(dr(fdi).Item("color")) <> Trim(fo) Or Val(dr(fdi).Item("OrderSlno")) <> fos Or Trim(dr(fdi).Item("ConSlno")) <> Trim(fc) Then
                    str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                    If tbl.Columns.Contains("COMPANY") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("COMPANY")) & "</font></TD>")
                    If tbl.Columns.Contains("IPONO") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("IPONO")) & "</font></TD>")
                    If tbl.Columns.Contains("ORDERNO") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("ORDERNO")) & "</font></TD>")
                    If tbl.Columns.Contains("ORDERDT") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("ORDERDT")) & "</font></TD>")
                    If tbl.Columns.Contains("BSHCODE") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("BSHCODE")) & "</font></TD>")
                    If tbl.Columns.Contains("SEASON") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("SEASON")) & "</font></TD>")
                    If tbl.Columns.Contains("STYLE") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("STYLE")) & "</font></TD>")
                    ' A non-breaking space is appended after ARTNO, so this cell always has
                    ' content even when the value is blank.
                    If tbl.Columns.Contains("ARTNO") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("ARTNO")) & "&nbsp;</font></TD>")
                    If tbl.Columns.Contains("GARMENT") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("GARMENT")) & "</font></TD>")
                    If tbl.Columns.Contains("COUNTRY") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("COUNTRY")) & "</font></TD>")
                    If tbl.Columns.Contains("DEST") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("DEST")) & "</font></TD>")
                    If tbl.Columns.Contains("SHIPMODE") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("SHIPMODE")) & "</font></TD>")
                    If tbl.Columns.Contains("UNIT") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("UNIT")) & "</font></TD>")
                    If tbl.Columns.Contains("SHIPQTY") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("SHIPQTY")) & "</font></TD>")
                    If tbl.Columns.Contains("CURR") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("CURR")) & "</font></TD>")
                    If tbl.Columns.Contains("RATE") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("RATE")) & "</font></TD>")
                    If tbl.Columns.Contains("SHIPDATE") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("SHIPDATE")) & "</font></TD>")
                    If tbl.Columns.Contains("FACDELDT") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("FACDELDT")) & "</font></TD>")
                    If tbl.Columns.Contains("COLOR") Then str.Append("<TD><font face=verdana size=2>" & Trim(dr(fdi).Item("COLOR")) & "</font></TD>")
                    ' fcols is the running row total across the size cells and is reset for each
                    ' output row.
                    fcols = 0
                    For colrow = 0 To drsize.Length - 1
                        ' Finds the quantity for one size of the current order, color and serials.
                        ' When several rows match, only fdr(0) is used.
                        fdr = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & sizes.Replace("'", "''") & "' and ASize='" & drsize(colrow).Replace("'", "''") & "' and Color='" & Trim(dr(fdi).Item("COLOR")).Replace("'", "''") & "' and OrderID=" & Val(dr(fdi).Item("OrderID")).ToString & " and OrderSlno=" & Val(dr(fdi).Item("OrderSlno")).ToString & " and ConSlno=" & Val(dr(fdi).Item("ConSlno")).ToString)
                        If fdr.Length > 0 Then
                            ' Val turns a non-numeric or blank OrderAQty into 0. The same value
                            ' goes into the cell, the row total and that size's column sum.
                            str.Append("<TD align=Right><font face=verdana size=2>" & Val(fdr(0).Item("OrderAQty")).ToString & "</font></TD>")
                            fcols = fcols + Val(fdr(0).Item("OrderAQty"))
                            fcolt(colrow) = fcolt(colrow) + Val(fdr(0).Item("OrderAQty"))
                            i = colrow
                        Else
                            str.Append("<TD align=Right><font face=verdana size=2>" & "0" & "</font></TD>")
                            fcols = fcols + 0
                            fcolt(colrow) = fcolt(colrow) + 0
                            i = colrow
                        End If
                    Next
                    str.Append("<TD align=Right><font face=verdana size=2>" & fcols.ToString & "</font></TD>")
                    ' After the size loop, i equals drsize.Length - 1, so i + 1 is the last fcolt
                    ' slot. For example, with sizes S=10, M missing and L=5, fcols is 15, and that
                    ' is added to fcolt(3) as the grand total.
                    fcolt(i + 1) = fcolt(i + 1) + fcols
                    str.Append("</TR>")

                End If
                ' The key is updated after every row, including rows that were not written, so
                ' each row is compared with the one just before it and not with the last row
                ' written.
                fod = Val(dr(fdi).Item("OrderId"))
                fo = Trim(dr(fdi).Item("color"))
                fos = Val(dr(fdi).Item("OrderSlno"))
                fc = Val(dr(fdi).Item("ConSlno"))

            Next
            ' In the footer row, each present descriptive column gets a blank cell so the sums
            ' line up under the size and Total headers.
            str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            If tbl.Columns.Contains("COMPANY") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("IPONO") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("ORDERNO") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("ORDERDT") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("BSHCODE") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("SEASON") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("STYLE") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("ARTNO") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("GARMENT") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("COUNTRY") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("DEST") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("SHIPMODE") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("UNIT") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("SHIPQTY") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("CURR") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("RATE") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("SHIPDATE") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("FACDELDT") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            If tbl.Columns.Contains("COLOR") Then str.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
            ' fcolt has one entry per size plus the grand total, matching the size headers
            ' followed by Total.
            For Each dscolt In fcolt

                str.Append("<TD align=Right><font face=verdana size=2><b>" & dscolt.ToString & "</B></font></TD>")
            Next
            str.Append("</TR></TABLE>")
        End If

        ' The caller gets either an empty builder, when no buyer and size rows match, or a
        ' complete table closed by the footer row.
        Return str
    End Function

End Class
