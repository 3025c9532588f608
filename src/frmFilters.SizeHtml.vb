' Builds the HTML text of a booked order report from a DataSet: a centred title, an optional grid
' of header label/value pairs, then the size tables for each buyer. PrintHTMLSize walks the rows
' of Tables(1). For each buyer and size range it asks one of four table builders, chosen by the
' supress checkbox and by whether the form's Tag is "BOR", to build a table from the detail rows
' in Tables(0). GetSubTableString returns an empty StringBuilder when no detail row matches, which
' is how the caller knows to leave out that buyer heading.
#Region "Imports "

Imports System.text

Imports Microsoft.Office.Interop


#End Region

Partial Public Class frmFilters
  Inherits System.Windows.Forms.Form

#Region "Grid to Html"


#Region " PRINTING TABLE WITH WIDTH PARAMETER "


  ''' <summary>
  ''' Returns the complete HTML document as one string. Header holds alternating label and value
  ''' entries from index 2 onward, and BookDs must hold the detail table at index 0 and the
  ''' buyer/size-range list at index 1.
  ''' </summary>
  Private Function PrintHTMLSize(ByVal BookDs As DataSet, ByVal Header As String()) As String

    Dim Sb As New StringBuilder
    ' This font tag is put in front of every header-grid cell so the label and value text share
    ' one small Verdana face.
    Dim Const1 As String = "<Font Face = verdana size = 1.4>"

    Sb.Append("<HTML><BODY>")
    Sb.Append("<H4 align = center> BOOKED ORDER REPORT </H4>")
    Dim sl, i As Integer
    Dim Subtable As New StringBuilder
    Try

      ' The header grid is written only when Header has entries past index 1. Entries 0 and 1 are
      ' never shown here.
      If UBound(Header) > 1 Then

        Sb.Append("<TABLE Align = center BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white width=700>")
        ' Each pass writes one table row holding two label/value pairs, so sl moves by 4. With
        ' UBound 9, rows start at indexes 2 and 6.
        For sl = 2 To UBound(Header) Step 4
          Sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
          ' Left keeps at most the first 25 characters, so long labels or values cannot widen the
          ' fixed 700-pixel grid.
          Sb.Append("<TD width = 25%><B>" & Const1 & Microsoft.VisualBasic.Left(Header(sl), 25) & "</td>")
          Sb.Append("<TD width = 25%>" & Const1 & Microsoft.VisualBasic.Left(Header(sl + 1), 25) & "</td>")
          ' The second pair is written only when its value index sl + 3 is within bounds.
          ' Otherwise the row is padded with two blank cells so it keeps four columns.
          If UBound(Header) > sl + 2 Then
            Sb.Append("<TD width = 25%><B>" & Const1 & Microsoft.VisualBasic.Left(Header(sl + 2), 25) & "</td>")
            Sb.Append("<TD width = 25%>" & Const1 & Microsoft.VisualBasic.Left(Header(sl + 3), 25) & "</td>")

          Else
            Sb.Append("<TD width = 25%><B>" & "&nbsp;" & "</td>")
            Sb.Append("<TD width = 25%><B>" & "&nbsp;" & "</td>")
          End If
          Sb.Append("</TR>")
        Next
        Sb.Append("</TABLE><BR>")

      End If

    Catch ex As Exception
    End Try

    ' The two branches differ only in which builder pair they call. When supress is checked, the
    ' ...1 variants are used.
    If Not supress.Checked Then
      Dim BuyerID As Integer = 0
      ' Body 

      For Each ROW As DataRow In BookDs.Tables(1).Rows
        ' BuyerID holds the last buyer whose heading was written. A heading appears only when the
        ' buyer changes between consecutive rows, so Tables(1) must be grouped by buyer to get one
        ' heading per buyer.
        If BuyerID <> Val(ROW("BuyerID")) Then

          ' Color Categories 
          If Me.Tag = "BOR" Then
            ' Each call looks up detail rows for this buyer and this exact Sizes string. A "BOR"
            ' Tag selects the plain builder, and any other Tag selects the countrywise one.
            Subtable = GetSubTableString(BookDs.Tables(0), Trim(ROW("Sizes")), Val(ROW("BuyerID")))
          Else
            Subtable = GetSubTableStringCountrywise(BookDs.Tables(0), Trim(ROW("Sizes")), Val(ROW("BuyerID")))
          End If

          ' An empty result means no detail rows matched, so neither the buyer name nor a table is
          ' written for this row.
          If Subtable.Length > 0 Then
            Sb.Append("<H4 align=left></b><font face=verdana size=2>" & Trim(ROW("Buyer")) & "</font></b>&nbsp;</H4>")
            ' Color Categories 
            Sb.Append(Subtable)
            ' This is updated only when a table was written, so a later size range of the same
            ' buyer still gets the heading when the first one came out empty.
            BuyerID = Val(ROW("BuyerID"))
          End If
        Else
          ' Color Categories 
          If Me.Tag = "BOR" Then
            Subtable = GetSubTableString(BookDs.Tables(0), Trim(ROW("Sizes")), Val(ROW("BuyerID")))
          Else
            Subtable = GetSubTableStringCountrywise(BookDs.Tables(0), Trim(ROW("Sizes")), Val(ROW("BuyerID")))
          End If
          If Subtable.Length > 0 Then
            Sb.Append(Subtable)
          End If
        End If
      Next
    Else
      Dim BuyerID As Integer = 0
      ' Body 

      For Each ROW As DataRow In BookDs.Tables(1).Rows
        ' Same heading logic as the branch above, applied to the ...1 builders.
        If BuyerID <> Val(ROW("BuyerID")) Then
          ' Color Categories 
          If Me.Tag = "BOR" Then
            Subtable = GetSubTableString1(BookDs.Tables(0), Trim(ROW("Sizes")), Val(ROW("BuyerID")))
          Else
            Subtable = GetSubTableString1CountryWise(BookDs.Tables(0), Trim(ROW("Sizes")), Val(ROW("BuyerID")))
          End If

          If Subtable.Length > 0 Then
            Sb.Append("<H4 align=left></b><font face=verdana size=2>" & Trim(ROW("Buyer")) & "</font></b>&nbsp;</H4>")
            ' Color Categories 
            Sb.Append(Subtable)
            BuyerID = Val(ROW("BuyerID"))
          End If
        Else
          ' Color Categories 
          If Me.Tag = "BOR" Then
            Subtable = GetSubTableString1(BookDs.Tables(0), Trim(ROW("Sizes")), Val(ROW("BuyerID")))
          Else
            Subtable = GetSubTableString1CountryWise(BookDs.Tables(0), Trim(ROW("Sizes")), Val(ROW("BuyerID")))
          End If
          If Subtable.Length > 0 Then
            Sb.Append(Subtable)
          End If
        End If
      Next
    End If
    ' The HTML and BODY tags opened at the start are not closed here. The string ends with the
    ' last table appended.
    Return Sb.ToString
  End Function

  ''' <summary>
  ''' Returns one bordered HTML table for a buyer and size range, or an empty builder when Tables(0)
  ''' has no row with that buyerID and that exact Sizes text. Callers rely on Length = 0 to skip the
  ''' heading.
  ''' </summary>
  Public Function GetSubTableString(ByVal tbl As DataTable, ByVal sizes As String, ByVal buyerid As Integer) As StringBuilder

    Dim Sb As New StringBuilder("")


    Dim Sts As String = sizes
    Dim Chars() As Char = New [Char](0) {","c}
    ' The comma-separated size range becomes the size columns. For example, "S,M,L" gives three
    ' columns in that order. Spaces are kept, because each part is matched exactly against ASize
    ' later.
    Dim ssizes As String() = Sts.Split(Chars)

    Dim ROWCount, ROWCount1, i As Integer
    ' Single quotes are doubled so that a size text containing a quote still forms a valid
    ' DataTable.Select filter literal.
    Dim ROWS() As DataRow = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "'")

    Dim SizeTotal() As Double
    Dim LastID As Long = 0
    Dim LastColor As String = ""
    Dim Currentsize, Total As Double
    Dim RowList() As DataRow

    If ROWS.Length > 0 Then
      Sb.Append("<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white>")
      Sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")

      ' The descriptive columns are optional and always appear in this fixed order. The same list
      ' is repeated for the header row, for each data row and for the totals row, so adding a
      ' column means changing all three places to keep the cells aligned.
      If tbl.Columns.Contains("COMPANY") Then
        Sb.Append("<TD><B><font face=verdana size=2>COMPANY</font></B></TD>")
      End If
      If tbl.Columns.Contains("IPONO") Then
        Sb.Append("<TD><B><font face=verdana size=2>IPONO</font></B></TD>")
      End If
      If tbl.Columns.Contains("ORDERNO") Then
        Sb.Append("<TD><B><font face=verdana size=2>ORDERNO</font></B></TD>")
      End If
      If tbl.Columns.Contains("ORDERDT") Then
        Sb.Append("<TD><B><font face=verdana size=2>ORDERDT</font></B></TD>")
      End If
      ' BSHCODE is shown under the caption BUYER, and FACDELDT further down under DEL Dt.
      If tbl.Columns.Contains("BSHCODE") Then
        Sb.Append("<TD><B><font face=verdana size=2>BUYER</font></B></TD>")
      End If
      If tbl.Columns.Contains("SEASON") Then
        Sb.Append("<TD><B><font face=verdana size=2>SEASON</font></B></TD>")
      End If
      If tbl.Columns.Contains("STYLE") Then
        Sb.Append("<TD><B><font face=verdana size=2>STYLE</font></B></TD>")
      End If
      If tbl.Columns.Contains("ARTNO") Then
        Sb.Append("<TD><B><font face=verdana size=2>ARTNO</font></B></TD>")
      End If
      If tbl.Columns.Contains("GARMENT") Then
        Sb.Append("<TD><B><font face=verdana size=2>GARMENT</font></B></TD>")
      End If
      If tbl.Columns.Contains("COUNTRY") Then
        Sb.Append("<TD><B><font face=verdana size=2>COUNTRY</font></B></TD>")
      End If
      If tbl.Columns.Contains("DEST") Then
        Sb.Append("<TD><B><font face=verdana size=2>DEST</font></B></TD>")
      End If
      If tbl.Columns.Contains("SHIPMODE") Then
        Sb.Append("<TD><B><font face=verdana size=2>SHIPMODE</font></B></TD>")
      End If
      If tbl.Columns.Contains("UNIT") Then
        Sb.Append("<TD><B><font face=verdana size=2>UNIT</font></B></TD>")
      End If
      If tbl.Columns.Contains("SHIPQTY") Then
        Sb.Append("<TD><B><font face=verdana size=2>SHIPQTY</font></B></TD>")
      End If
      If tbl.Columns.Contains("CURR") Then
        Sb.Append("<TD><B><font face=verdana size=2>CURR</font></B></TD>")
      End If
      If tbl.Columns.Contains("RATE") Then
        Sb.Append("<TD><B><font face=verdana size=2>RATE</font></B></TD>")
      End If
      If tbl.Columns.Contains("SHIPDATE") Then
        Sb.Append("<TD><B><font face=verdana size=2>SHIPDATE</font></B></TD>")
      End If
      If tbl.Columns.Contains("FACDELDT") Then
        Sb.Append("<TD><B><font face=verdana size=2>DEL Dt</font></B></TD>")
      End If
      If tbl.Columns.Contains("COLOR") Then
        Sb.Append("<TD><B><font face=verdana size=2>COLOR</font></B></TD>")
      End If

      For Each s As String In ssizes
        Sb.Append("<TD align=Center><font face=verdana size=2><b>" & s & "</b></font></TD>")
      Next
      ' ReDim with the size count gives one extra slot. For "S,M,L", SizeTotal has indexes 0 to 3:
      ' one running total per size column, plus index 3 for the grand total under Total.
      ReDim SizeTotal(ssizes.Length)
      Sb.Append("<TD align=Center><font face=verdana size=2><b>Total</b></font></TD>")
      Sb.Append("</TR>")
      Dim LastColors As String = ""
      Dim orderID As Long = 0
      For Each ROW As DataRow In ROWS
        ' Matching rows usually repeat for each size of an order and colour, so a line is written
        ' only when OrderId or the trimmed colour differs from the previous row. Only consecutive
        ' repeats are merged, so rows of one order and colour must come next to each other.
        If Val(ROW("OrderId")) <> orderID Or Trim(ROW("color")) <> Trim(LastColors) Then
          Sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")

          If tbl.Columns.Contains("COMPANY") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("COMPANY")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("IPONO") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("IPONO")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("ORDERNO") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("ORDERNO")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("ORDERDT") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("ORDERDT")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("BSHCODE") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("BSHCODE")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("SEASON") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("SEASON")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("STYLE") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("STYLE")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("ARTNO") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("ARTNO")) & "&nbsp;</font></TD>")
          End If
          If tbl.Columns.Contains("GARMENT") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("GARMENT")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("COUNTRY") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("COUNTRY")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("DEST") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("DEST")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("SHIPMODE") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("SHIPMODE")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("UNIT") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("UNIT")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("SHIPQTY") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("SHIPQTY")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("CURR") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("CURR")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("RATE") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("RATE")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("SHIPDATE") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("SHIPDATE")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("FACDELDT") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("FACDELDT")) & "</font></TD>")
          End If
          If tbl.Columns.Contains("COLOR") Then
            Sb.Append("<TD><font face=verdana size=2>" & Trim(ROW("COLOR")) & "</font></TD>")
          End If
          ' Holds the sum of this line's size cells, which becomes its Total cell.
          Dim GRandTotal As Double = 0
          For i = 0 To ssizes.Length - 1
            ' Looks up the quantity for one size of this order and colour. Only the first match is
            ' used, so duplicate detail rows for the same size are not added together.
            RowList = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "' and ASize='" & Replace(ssizes(i), "'", "''") & "' and Color='" & Replace(Trim(ROW("COLOR")), "'", "''") _
                                  & "' and OrderID=" & Val(ROW("OrderID")).ToString)
            If RowList.Length > 0 Then
              Sb.Append("<TD align=Right><font face=verdana size=2>" & Val(RowList(0)("OrderAQty")).ToString & "</font></TD>")
              GRandTotal += Val(RowList(0)("OrderAQty"))
              SizeTotal(i) = SizeTotal(i) + Val(RowList(0)("OrderAQty"))
              ROWCount1 = i
            Else
              ' A size with no detail row shows 0 and leaves the column total unchanged.
              Sb.Append("<TD align=Right><font face=verdana size=2>" & "0" & "</font></TD>")
              GRandTotal = GRandTotal + 0
              SizeTotal(i) = SizeTotal(i) + 0
              ROWCount1 = i

            End If
          Next
          Sb.Append("<TD align=Right><font face=verdana size=2>" & GRandTotal.ToString & "</font></TD>")
          ' After the loop, ROWCount1 is the last size index, so ROWCount1 + 1 is the extra Total
          ' slot. For example, S=10 and M missing gives cells 10 and 0, a line total of 10, and
          ' SizeTotal becomes {10, 0, 10}.
          SizeTotal(ROWCount1 + 1) = SizeTotal(ROWCount1 + 1) + GRandTotal

          Sb.Append("</TR>")
        End If
        ' These are updated for every matched row, not only the written ones, so the comparison
        ' above is always against the immediately preceding row.
        orderID = Val(ROW("OrderId"))
        LastColors = Trim(ROW("color"))
      Next

      ' The totals row pads each present descriptive column with a blank cell so the sums line up
      ' under the size and Total columns.
      Sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
      If tbl.Columns.Contains("COMPANY") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("IPONO") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("ORDERNO") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("ORDERDT") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("BSHCODE") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("SEASON") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("STYLE") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("ARTNO") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("GARMENT") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("COUNTRY") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("DEST") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("SHIPMODE") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("UNIT") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("SHIPQTY") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("CURR") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("RATE") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("SHIPDATE") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("FACDELDT") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      If tbl.Columns.Contains("COLOR") Then
        Sb.Append("<TD><font face=verdana size=2>" & "&nbsp;" & "</font></TD>")
      End If
      ' This loop includes the extra slot, so the last bold cell is the grand total under the
      ' Total column.
      For Each s1 As Double In SizeTotal
        Sb.Append("<TD align=Right><font face=verdana size=2><b>" & s1.ToString & "</B></font></TD>")
      Next
      Sb.Append("</TR></TABLE>")
    End If

    ' An empty builder is returned when ROWS was empty.
    Return Sb

  End Function


#End Region

#End Region


End Class
