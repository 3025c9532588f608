' Builds the HTML body of a booked-order report in which order quantities are broken down by size
' for each buyer. PrintHTMLSize writes a heading and an optional label/value grid taken from
' Header(). It then walks BookDs.Tables(1), where each row names a buyer and a comma-separated
' size list, and appends one sub-table per row. The sub-table comes from one of four builders,
' chosen by the supress checkbox and by whether the form's Tag is "BOR". GetSubTableString builds
' such a sub-table from BookDs.Tables(0): one line per order and colour, one column per size, a
' Total column and a closing totals line.
Imports Microsoft.Office.Interop
Imports System.Text
Imports System.Web.Mail
Imports System.Drawing.Printing

Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Header is read from index 2 in steps of 4 as label/value pairs, so entries 0 and 1 never
  ''' appear. For example, with UBound 7 the first row shows Header(2) to Header(5), and the second
  ''' shows Header(6) and Header(7) followed by two blank cells.
  ''' </summary>
  Private Function PrintHTMLSize(ByVal BookDs As DataSet, ByVal Header() As String) As String
    Dim mHTML As New System.Text.StringBuilder
    Dim Font As String
    ' This font tag is prefixed to every header-grid cell so the whole grid uses the same small
    ' Verdana face.
    Font = "<Font Face = verdana size = 1.4>"

    mHTML.Append("<HTML><BODY>")

    mHTML.Append("<H4 align = center> BOOKED ORDER REPORT </H4>")

    Dim larray As System.Text.StringBuilder, rarray As New System.Text.StringBuilder
    Dim tmpstr() As String
    Dim index As Integer
    Try
      ' The grid needs at least three entries (UBound above 1), because the first cell it reads is
      ' Header(2).
      If UBound(Header) > 1 Then
        mHTML.Append("<TABLE Align = center BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white width=700>") 'CELLSPACING = 75%
        For index = 2 To UBound(Header) Step 4
          mHTML.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
          ' Each header value is cut to its first 25 characters so that the fixed 700-pixel,
          ' four-column grid keeps its layout.
          mHTML.Append("<TD width = 25%><B>" & Font & Strings.Left(Header(index), 25) & "</td>")
          mHTML.Append("<TD width = 25%>" & Font & Strings.Left(Header(index + 1), 25) & "</td>")
          ' The second pair is written only when UBound exceeds index+2; otherwise the row is
          ' padded with two empty cells so it still has four columns.
          If UBound(Header) > index + 2 Then
            mHTML.Append("<TD width = 25%><B>" & Font & Strings.Left(Header(index + 2), 25) & "</td>")
            mHTML.Append("<TD width = 25%>" & Font & Strings.Left(Header(index + 3), 25) & "</td>")
          Else
            mHTML.Append("<TD width = 25%><B>" & "&nbsp;" & "</td>")
            mHTML.Append("<TD width = 25%><B>" & "&nbsp;" & "</td>")
          End If
          mHTML.Append("</TR>")
        Next index
        mHTML.Append("</TABLE><BR>")
      End If
    Catch ex As Exception
    End Try

    ' When supress is unchecked, GetSubTableString or GetSubTableStringCountrywise is used; when
    ' checked, the "1" variants are used. In both branches, a Tag of "BOR" selects the variant
    ' without "Country" in its name.
    If supress.Checked = False Then
      ' custindex holds the previous row's BuyerID, so a buyer heading is written only when the ID
      ' changes. Rows for the same buyer must therefore be adjacent in Tables(1) to share one
      ' heading. Because custindex starts at 0, a first row whose BuyerID evaluates to 0 gets no
      ' heading.
      Dim custindex As Integer = 0
      For Each dr As DataRow In BookDs.Tables(1).Rows
        If custindex <> Val(dr("BuyerID")) Then
          If Me.Tag = "BOR" Then
            larray = Me.GetSubTableString(BookDs.Tables(0), Trim(dr("Sizes")), Val(dr("BuyerID")))
          Else
            larray = Me.GetSubTableStringCountrywise(BookDs.Tables(0), Trim(dr("Sizes")), Val(dr("BuyerID")))
          End If
          ' An empty fragment means Tables(0) had no matching rows, so neither a heading nor a
          ' table is written. custindex is still updated at the next step, so a later non-empty
          ' row for the same buyer is appended without a heading.
          If larray.Length > 0 Then
            mHTML.Append("<H4 align=left></b><font face=verdana size=2>" & Trim(dr("Buyer")) & "</font></b>&nbsp;</H4>")
            mHTML.Append(larray)
          End If
          custindex = Val(dr("BuyerID"))
        Else
          If Me.Tag = "BOR" Then
            larray = Me.GetSubTableString(BookDs.Tables(0), Trim(dr("Sizes")), Val(dr("BuyerID")))
          Else
            larray = Me.GetSubTableStringCountrywise(BookDs.Tables(0), Trim(dr("Sizes")), Val(dr("BuyerID")))
          End If
          If larray.Length > 0 Then
            mHTML.Append(larray)
          End If
        End If
      Next
    Else
      ' This branch uses the same buyer-heading logic as above, applied to the alternate builders.
      Dim custindex As Integer = 0
      For Each dr As DataRow In BookDs.Tables(1).Rows
        If custindex <> Val(dr("BuyerID")) Then
          If Me.Tag = "BOR" Then
            larray = Me.GetSubTableString1(BookDs.Tables(0), Trim(dr("Sizes")), Val(dr("BuyerID")))
          Else
            larray = Me.GetSubTableString1CountryWise(BookDs.Tables(0), Trim(dr("Sizes")), Val(dr("BuyerID")))
          End If

          If larray.Length > 0 Then
            mHTML.Append("<H4 align=left></b><font face=verdana size=2>" & Trim(dr("Buyer")) & "</font></b>&nbsp;</H4>")
            mHTML.Append(larray)
          End If
          custindex = Val(dr("BuyerID"))
        Else
          If Me.Tag = "BOR" Then
            larray = Me.GetSubTableString1(BookDs.Tables(0), Trim(dr("Sizes")), Val(dr("BuyerID")))
          Else
            larray = Me.GetSubTableString1CountryWise(BookDs.Tables(0), Trim(dr("Sizes")), Val(dr("BuyerID")))
          End If

          If larray.Length > 0 Then
            mHTML.Append(larray)
          End If
        End If
      Next
    End If
    Return mHTML.ToString
  End Function
  ''' <summary>
  ''' Returns an empty StringBuilder when no row of tbl matches the buyer and size list.
  ''' PrintHTMLSize tests for this by checking the length of the result.
  ''' </summary>
  Public Function GetSubTableString(ByVal tbl As DataTable, ByVal sizes As String, ByVal buyerid As Integer) As System.Text.StringBuilder

    Dim mhtml As New System.Text.StringBuilder("")
    ' Size names are split on commas without trimming, so they must match ASize exactly. For
    ' example, "S, M" yields " M" with a leading space.
    Dim arr() As String = sizes.Split(",")
    Dim rows() As DataRow
    Dim totsize() As Double
    Dim color, popcolor As String
    Dim OrderID, popOrderID As Long
    Dim dr As DataRow
    Dim Qty As Double
    Dim rowsQty() As DataRow
    Dim tmpindex, j, placecol As Integer
    Dim tmpasize As String
    Dim tmpQty, grandTotal As Double
    ' Single quotes in the size list are doubled so that the DataTable.Select filter literal stays
    ' valid.
    rows = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "'")
    If rows.Length > 0 Then
      mhtml.Append("<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white>")
      mhtml.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
      ' A column is emitted only for fields present in tbl. The same field order is repeated for
      ' the data lines and the totals line so that all columns line up.
      If tbl.Columns.Contains("COMPANY") Then mhtml.Append("<TD><B><font face=verdana size=2>COMPANY</font></B></TD>")
      If tbl.Columns.Contains("IPONO") Then mhtml.Append("<TD><B><font face=verdana size=2>IPONO</font></B></TD>")
      If tbl.Columns.Contains("ORDERNO") Then mhtml.Append("<TD><B><font face=verdana size=2>ORDERNO</font></B></TD>")
      If tbl.Columns.Contains("ORDERDT") Then mhtml.Append("<TD><B><font face=verdana size=2>ORDERDT</font></B></TD>")
      If tbl.Columns.Contains("BSHCODE") Then mhtml.Append("<TD><B><font face=verdana size=2>BUYER</font></B></TD>")
      If tbl.Columns.Contains("SEASON") Then mhtml.Append("<TD><B><font face=verdana size=2>SEASON</font></B></TD>")
      If tbl.Columns.Contains("STYLE") Then mhtml.Append("<TD><B><font face=verdana size=2>STYLE</font></B></TD>")
      If tbl.Columns.Contains("ARTNO") Then mhtml.Append("<TD><B><font face=verdana size=2>ARTNO</font></B></TD>")
      If tbl.Columns.Contains("GARMENT") Then mhtml.Append("<TD><B><font face=verdana size=2>GARMENT</font></B></TD>")
      If tbl.Columns.Contains("COUNTRY") Then mhtml.Append("<TD><B><font face=verdana size=2>COUNTRY</font></B></TD>")
      If tbl.Columns.Contains("DEST") Then mhtml.Append("<TD><B><font face=verdana size=2>DEST</font></B></TD>")
      If tbl.Columns.Contains("SHIPMODE") Then mhtml.Append("<TD><B><font face=verdana size=2>SHIPMODE</font></B></TD>")
      If tbl.Columns.Contains("UNIT") Then mhtml.Append("<TD><B><font face=verdana size=2>UNIT</font></B></TD>")
      If tbl.Columns.Contains("SHIPQTY") Then mhtml.Append("<TD><B><font face=verdana size=2>SHIPQTY</font></B></TD>")
      If tbl.Columns.Contains("CURR") Then mhtml.Append("<TD><B><font face=verdana size=2>CURR</font></B></TD>")
      If tbl.Columns.Contains("RATE") Then mhtml.Append("<TD><B><font face=verdana size=2>RATE</font></B></TD>")
      If tbl.Columns.Contains("SHIPDATE") Then mhtml.Append("<TD><B><font face=verdana size=2>SHIPDATE</font></B></TD>")
      If tbl.Columns.Contains("FACDELDT") Then mhtml.Append("<TD><B><font face=verdana size=2>DEL Dt</font></B></TD>")
      If tbl.Columns.Contains("COLOR") Then mhtml.Append("<TD><B><font face=verdana size=2>COLOR</font></B></TD>")

      For Each tmpasize In arr
        mhtml.Append("<TD align=Center><font face=verdana size=2><b>" & tmpasize & "</b></font></TD>")
      Next
      ' ReDim gives arr.Length+1 slots: one running total per size, plus the last slot for the sum
      ' of all line totals. For example, three sizes give indices 0 to 3.
      ReDim totsize(arr.Length)
      mhtml.Append("<TD align=Center><font face=verdana size=2><b>Total</b></font></TD>")
      mhtml.Append("</TR>")
      ' An empty colour and an OrderID of 0 make the first row open a new line unless its OrderId
      ' is 0 and its colour is blank.
      color = ""
      OrderID = 0
      For Each dr In rows
        ' A new line is written only when OrderId or colour differs from the previous row. This
        ' collapses consecutive per-size rows of one order and colour into a single line; the same
        ' pair reappearing after a different one would produce a repeated line.
        If Val(dr("OrderId")) <> OrderID Or Trim(dr("color")) <> Trim(color) Then
          mhtml.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
          If tbl.Columns.Contains("COMPANY") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("COMPANY")) & "</font></TD>")
          If tbl.Columns.Contains("IPONO") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("IPONO")) & "</font></TD>")
          If tbl.Columns.Contains("ORDERNO") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("ORDERNO")) & "</font></TD>")
          If tbl.Columns.Contains("ORDERDT") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("ORDERDT")) & "</font></TD>")
          If tbl.Columns.Contains("BSHCODE") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("BSHCODE")) & "</font></TD>")
          If tbl.Columns.Contains("SEASON") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("SEASON")) & "</font></TD>")
          If tbl.Columns.Contains("STYLE") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("STYLE")) & "</font></TD>")
          If tbl.Columns.Contains("ARTNO") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("ARTNO")) & "&nbsp;</font></TD>")
          If tbl.Columns.Contains("GARMENT") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("GARMENT")) & "</font></TD>")
          If tbl.Columns.Contains("COUNTRY") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("COUNTRY")) & "</font></TD>")
          If tbl.Columns.Contains("DEST") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("DEST")) & "</font></TD>")
          If tbl.Columns.Contains("SHIPMODE") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("SHIPMODE")) & "</font></TD>")
          If tbl.Columns.Contains("UNIT") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("UNIT")) & "</font></TD>")
          If tbl.Columns.Contains("SHIPQTY") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("SHIPQTY")) & "</font></TD>")
          If tbl.Columns.Contains("CURR") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("CURR")) & "</font></TD>")
          If tbl.Columns.Contains("RATE") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("RATE")) & "</font></TD>")
          If tbl.Columns.Contains("SHIPDATE") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("SHIPDATE")) & "</font></TD>")
          If tbl.Columns.Contains("FACDELDT") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("FACDELDT")) & "</font></TD>")
          If tbl.Columns.Contains("COLOR") Then mhtml.Append("<TD><font face=verdana size=2>" & Trim(dr("COLOR")) & "</font></TD>")
          grandTotal = 0
          For j = 0 To arr.Length - 1
            ' Each size cell runs its own Select for buyer, size list, ASize, colour and OrderID,
            ' and only the first match is used.
            rowsQty = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "' and ASize='" & Replace(arr(j), "'", "''") & "' and Color='" & Replace(Trim(dr("COLOR")), "'", "''") & "' and OrderID=" & Val(dr("OrderID")).ToString)
            If rowsQty.Length > 0 Then
              mhtml.Append("<TD align=Right><font face=verdana size=2>" & Val(rowsQty(0)("OrderAQty")).ToString & "</font></TD>")
              grandTotal = grandTotal + Val(rowsQty(0)("OrderAQty"))
              totsize(j) = totsize(j) + Val(rowsQty(0)("OrderAQty"))
              tmpindex = j
            Else
              ' A missing size still gets a 0 cell so that every line has one cell per size
              ' column.
              mhtml.Append("<TD align=Right><font face=verdana size=2>0</font></TD>")
              grandTotal = grandTotal + 0
              totsize(j) = totsize(j) + 0
              tmpindex = j
            End If
          Next
          mhtml.Append("<TD align=Right><font face=verdana size=2>" & grandTotal.ToString & "</font></TD>")
          ' After the loop, tmpindex is arr.Length-1, so tmpindex+1 is the grand-total slot. For
          ' example, sizes S, M and L with quantities 10, 0 and 5 produce a line total of 15, and
          ' 15 is added to totsize(3).
          totsize(tmpindex + 1) = totsize(tmpindex + 1) + grandTotal
          mhtml.Append("</TR>")
        End If
        ' The previous order and colour are updated on every row, including rows that did not open
        ' a new line, so the comparison is always against the row just before.
        OrderID = Val(dr("OrderId"))
        color = Trim(dr("color"))
      Next

      ' The totals line leaves the descriptive columns blank and then writes every totsize entry.
      ' Its last cell, the sum of all line totals, falls under the Total header.
      mhtml.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
      If tbl.Columns.Contains("COMPANY") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("IPONO") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("ORDERNO") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("ORDERDT") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("BSHCODE") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("SEASON") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("STYLE") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("ARTNO") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("GARMENT") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("COUNTRY") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("DEST") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("SHIPMODE") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("UNIT") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("SHIPQTY") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("CURR") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("RATE") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("SHIPDATE") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("FACDELDT") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      If tbl.Columns.Contains("COLOR") Then mhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      For Each tmpQty In totsize
        mhtml.Append("<TD align=Right><font face=verdana size=2><b>" & tmpQty.ToString & "</B></font></TD>")
      Next
      mhtml.Append("</TR></TABLE>")
    End If
    Return mhtml
  End Function

End Class
