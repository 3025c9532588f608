' Builds order reports from the filter form and shows them. The projected profit report fetches a
' DataSet for the current filter condition, checks it, and hands it with the trimmed filter values
' to an order status form. The booked order report renders its DataSet to HTML and passes the
' markup to ShowRep, which writes a shared Report.html file and opens it in a report browser
' window. GetSubTableString1CountryWise builds one HTML table for a buyer and size set, turning
' per-size quantity rows into one row per order line and color, with a row total and a closing
' column-total row.
Imports System.IO
Imports System.Text
Imports VB = Microsoft.VisualBasic
Imports System.Web.Mail
Imports System.Drawing
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Math
Partial Public Class frmFilters
  Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

#Region " Projected Profit Report "

  ''' <summary>
  ''' Fetches projected profit data for the filter condition and opens it in a new FrmOrderStatus
  ''' window. Any exception, including one raised while that form builds its report, is caught below
  ''' and shown as a message box, so nothing reaches the caller.
  ''' </summary>
  Private Function ProjectedProfitReport()
    Try
      Dim ds As New DataSet
      Dim strCompany As String
      Dim strBuyer As String
      Dim strBGroup As String
      Dim strSeason As String
      Dim strStyle As String
      Dim strGarment As String

      strCompany = Trim(Me.txtCompany.Text)
      strBuyer = Trim(txtBuyer.Text)
      strBGroup = Trim(txtBGroup.Text)
      strSeason = Trim(txtSeason.Text)
      strStyle = Trim(txtStyle.Text)
      strGarment = Trim(txtGarment.Text)

      Dim arr() As String

      ' GetCondition is called with the "O." prefix, and only its first two elements are used,
      ' passed straight on as the two arguments of the data call.
      arr = GetCondition("O.")

      ds = GetProjectedProfitDS(arr(0), arr(1))

      ' The checks run in a fixed order. A DataSet with no tables is reported as empty first, so
      ' Tables(0) is never read when it does not exist.
      If ds.Tables.Count = 0 Then
        MsgBox("Records not found", MsgBoxStyle.Information, Text)
        Exit Function
      End If

      ' The Error table is checked before the row count because it holds at least one row (row 0
      ' is read here). If it were the first table, it would pass the empty-row test and be shown
      ' as report data.
      If ds.Tables.Contains("Error") Then
        MsgBox(ds.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, Text)
        Exit Function
      End If
      If ds.Tables(0).Rows.Count = 0 Then
        MsgBox("Records not found", MsgBoxStyle.Information, Text)
        Exit Function
      End If

      ' Dim para(7) gives eight slots, 0 to 7; slot 7 is never assigned and stays Nothing. Slot 0
      ' holds the report name and slots 1 to 6 hold the trimmed filter values, and the whole array
      ' travels to the new form through its Tag.
      Dim para(7) As String
      para(0) = "ProjectedProfitReport"
      para(1) = strCompany
      para(2) = strBuyer
      para(3) = strBGroup
      para(4) = strSeason
      para(5) = strStyle
      para(6) = strGarment


      Dim frmOrder As New FrmOrderStatus
      frmOrder.Tag = para
      ' The processing window opens before the form builds its report. The Finally below closes it
      ' whether or not ProjectedProfitReport throws.
      Common.ShowProcessingWindow()
      Try
        frmOrder.ProjectedProfitReport(ds)
        frmOrder.Text = "Projected Profit Report"
        frmOrder.lblTitle.Text = "Projected Profit Report"
        frmOrder.PanelScreen.BringToFront()

      Finally
        Common.CloseProcessingWindow(PleaseWait)
      End Try
      ' Show is reached only when the build succeeded. On an exception, control jumps from the
      ' Finally to the outer Catch and the form is never shown.
      frmOrder.Show()

    Catch Ex As Exception
      ' The exception text is appended directly after the fixed message, with no separator between
      ' them.
      MsgBox("Unable to prepare document." + Ex.Message, MsgBoxStyle.Critical, Text)
    End Try

  End Function
#End Region

  ''' <summary>
  ''' Same fetch-and-check sequence as the projected profit report, but the result is rendered to
  ''' HTML by PrintHtml and displayed through ShowRep instead of a form.
  ''' </summary>
  Private Function BookedOrderReport()
    Try
      Dim ds As New DataSet
      Dim arr() As String

      arr = GetCondition("O.")

      ds = GetBookedDS(arr(0), arr(1))

      If ds.Tables.Count = 0 Then
        MsgBox("Records not found", MsgBoxStyle.Information, Text)
        Exit Function
      End If

      If ds.Tables.Contains("Error") Then
        MsgBox(ds.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, Text)
        Exit Function
      End If
      If ds.Tables(0).Rows.Count = 0 Then
        MsgBox("Records not found", MsgBoxStyle.Information, Text)
        Exit Function
      End If


      Dim strHtml As String

      ' PrintHtml receives the condition array as well as the data.
      strHtml = PrintHtml(ds, arr)

      ShowRep(strHtml)


    Catch Ex As Exception
      MsgBox("Unable to prepare document." + Ex.Message, MsgBoxStyle.Critical, Text)
    End Try

  End Function

  ''' <summary>
  ''' Writes the given markup to Report.html under the common application data folder and opens that
  ''' file in a new frmReports window. Every call reuses the same path, so each report overwrites
  ''' the file from the previous call.
  ''' </summary>
  Private Function ShowRep(ByVal Html As String)
    ' Dir returns the file name when the file exists, so a non-zero length means an earlier report
    ' file is present and is deleted before it is recreated.
    If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")
    Dim f2 As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
    Dim w As New StreamWriter(f2)
    w.Write(Html)
    ' The writer is closed before navigation so that the buffered HTML is flushed to disk before
    ' the browser control loads the file.
    w.Close()
    f2.Close()

    ' A new report window is created on each call; earlier windows stay open.
    With New frmReports
      .WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
      .Show()
    End With
  End Function


  ''' <summary>
  ''' Returns the HTML for one table covering the rows of tbl whose buyerID equals buyerid and whose
  ''' Sizes column equals the whole sizes string. Each output row carries the descriptive columns
  ''' present in tbl, one quantity cell per size and a row total. A final row holds the per-size
  ''' totals and the grand total. When no row matches, an empty StringBuilder is returned.
  ''' </summary>
  Public Function GetSubTableString1CountryWise(ByVal tbl As DataTable, ByVal sizes As String, ByVal buyerid As Integer) As StringBuilder
    Dim strHtml As New StringBuilder("")
    Dim Colcnt As Integer
    Dim Ptr As Integer
    Dim lngOrderId As Long
    Dim lngConSlno As Long
    Dim lngOrderSlno As Long
    Dim n As Integer
    Dim strComparable As String
    Dim strColorequal As String
    Dim s() As Char = {","}
    ' The comma-separated size list becomes the size columns. For example, "S,M,L" gives three
    ' size columns in that order. Split always returns at least one element, so arr is never
    ' empty.
    Dim arr() As String = sizes.Split(s)
    Dim dr1 As DataRow
    Dim dr() As DataRow
    Dim dblTot As Double
    Dim Total() As Double
    Dim i As Integer
    Dim TmpTot As Double
    Dim str1, str2 As String
    Dim strstizes As String
    Dim dblVal As Double

    Dim drCMT() As DataRow
    Dim ColCmt As Integer
    Dim ColcntPtr As Integer
    Dim ColcntPtr2 As Integer
    ' Single quotes in the size string are doubled so the value stays a valid literal inside the
    ' DataTable.Select filter expression.
    dr = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "'")
    If dr.Length > 0 Then
      strstizes = "<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white >"
      strHtml.Append(strstizes)
      strstizes = "<TR bordercolordark=White  bordercolorlight=Gray>"
      strHtml.Append(strstizes)
      ' Colcnt counts the descriptive header cells except COLOR. Continuation rows use it to emit
      ' the same number of blank cells.
      Colcnt = 0
      If tbl.Columns.Contains("COMPANY") Then
        strstizes = "<TD><B><font face=verdana size=2>COMPANY</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If
      If tbl.Columns.Contains("IPONO") Then
        strstizes = "<TD><B><font face=verdana size=2>IPONO</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If
      If tbl.Columns.Contains("ORDERNO") Then
        strstizes = "<TD><B><font face=verdana size=2>ORDERNO</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If
      If tbl.Columns.Contains("ORDERDT") Then
        strstizes = "<TD><B><font face=verdana size=2>ORDERDT</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If

      ' The BSHCODE column is shown under the heading BUYER.
      If tbl.Columns.Contains("BSHCODE") Then
        strstizes = "<TD><B><font face=verdana size=2>BUYER</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If
      If tbl.Columns.Contains("SEASON") Then
        strstizes = "<TD><B><font face=verdana size=2>SEASON</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If
      If tbl.Columns.Contains("STYLE") Then
        strstizes = "<TD><B><font face=verdana size=2>STYLE</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If
      If tbl.Columns.Contains("ARTNO") Then
        strstizes = "<TD><B><font face=verdana size=2>ARTNO</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If

      If tbl.Columns.Contains("GARMENT") Then
        strstizes = "<TD><B><font face=verdana size=2>GARMENT</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If

      If tbl.Columns.Contains("COUNTRY") Then
        strstizes = "<TD><B><font face=verdana size=2>COUNTRY</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If

      If tbl.Columns.Contains("DEST") Then
        strstizes = "<TD><B><font face=verdana size=2>DEST</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If

      If tbl.Columns.Contains("SHIPMODE") Then
        strstizes = "<TD><B><font face=verdana size=2>SHIPMODE</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If

      If tbl.Columns.Contains("UNIT") Then
        strstizes = "<TD><B><font face=verdana size=2>UNIT</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If

      If tbl.Columns.Contains("SHIPQTY") Then
        strstizes = "<TD><B><font face=verdana size=2>SHIPQTY</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If
      If tbl.Columns.Contains("CURR") Then
        strstizes = "<TD><B><font face=verdana size=2>CURR</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If
      If tbl.Columns.Contains("RATE") Then
        strstizes = "<TD><B><font face=verdana size=2>RATE</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If
      If tbl.Columns.Contains("SHIPDATE") Then
        strstizes = "<TD><B><font face=verdana size=2>SHIPDATE</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If
      If tbl.Columns.Contains("FACDELDT") Then
        strstizes = "<TD><B><font face=verdana size=2>FACDELDT</font></B></TD>"
        strHtml.Append(strstizes)
        Colcnt = Colcnt + 1
      End If
      ' COLOR is left out of Colcnt because continuation rows print the color value instead of a
      ' blank cell.
      If tbl.Columns.Contains("COLOR") Then
        strstizes = "<TD><B><font face=verdana size=2>COLOR</font></B></TD>"
        strHtml.Append(strstizes)
      End If

      'end of heading line 1

      For Each str1 In arr
        strstizes = "<TD align=Center><font face=verdana size=2><b>" & str1 & "</b></font></TD>"
        strHtml.Append(strstizes)
      Next
      ' Total gets arr.Length + 1 slots: one per size, plus a last slot for the grand total. With
      ' "S,M,L" it has indexes 0 to 3, and index 3 collects the row totals.
      ReDim Total(arr.Length)
      strstizes = "<TD align=Center><font face=verdana size=2><b>Total</b></font></TD>"
      strHtml.Append(strstizes)
      strstizes = "</TR>"
      strHtml.Append(strstizes)

      ' These values track the previous order line and color. They start at zero and empty so that
      ' the first row always counts as new.
      strColorequal = ""
      lngOrderId = 0
      lngOrderSlno = 0
      lngConSlno = 0
      str2 = ""


      ' n is the position of the Color column, and the columns before it form the key used to
      ' decide whether a row repeats the previous row's descriptive values.
      n = tbl.Columns.IndexOf("Color")
      For Each dr1 In dr
        ' Rows with the same OrderId, color, OrderSlno and ConSlno as the last handled row are
        ' skipped. That way, the several per-size rows of one order line and color produce a
        ' single output row, whose size cells are looked up separately below. This relies on such
        ' rows being adjacent in the selected order.
        If Val(dr1.Item("OrderId")) <> lngOrderId Or Trim(dr1.Item("color")) <> Trim(strColorequal) Or Val(dr1.Item("OrderSlno")) <> lngOrderSlno Or Trim(dr1.Item("ConSlno")) <> Trim(lngConSlno) Then
          strComparable = ""
          ' Concatenates the trimmed values of every column before Color, to compare with str2
          ' from the previous written row.
          For Ptr = 0 To n - 1
            strComparable = strComparable + Trim(dr1.Item(Ptr))
          Next
          'str2 for previous row of string
          If str2 <> strComparable Then
            'first compare with previous string
            strHtml.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            ' When the leading columns differ from the previous row, a full row is written with
            ' every descriptive column present in tbl.
            If tbl.Columns.Contains("COMPANY") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("COMPANY")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("IPONO") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("IPONO")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("ORDERNO") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("ORDERNO")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("ORDERDT") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("ORDERDT")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("BSHCODE") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("BSHCODE")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("SEASON") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("SEASON")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("STYLE") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("STYLE")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("ARTNO") Then
              ' The trailing non-breaking space keeps the cell from collapsing when ARTNO is
              ' empty.
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("ARTNO")) & "&nbsp;</font></TD>")
            End If

            If tbl.Columns.Contains("GARMENT") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("GARMENT")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("COUNTRY") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("COUNTRY")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("DEST") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("DEST")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("SHIPMODE") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("SHIPMODE")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("UNIT") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("UNIT")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("SHIPQTY") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("SHIPQTY")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("CURR") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("CURR")) & "</font></TD>")
            End If

            If tbl.Columns.Contains("RATE") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("RATE")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("SHIPDATE") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("SHIPDATE")) & "</font></TD>")
            End If
            If tbl.Columns.Contains("FACDELDT") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("FACDELDT")) & "</font></TD>")
            End If

            If tbl.Columns.Contains("COLOR") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("COLOR")) & "</font></TD>")
            End If

            ' For each size, the matching quantity is added to this row's total and to that size's
            ' column total.
            dblTot = 0
            For i = 0 To arr.Length - 1
              ' The lookup narrows to one size of this order line and color. Only the first match
              ' is read, so any further rows with the same keys are ignored.
              drCMT = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "' and ASize='" & Replace(arr(i), "'", "''") & "' and Color='" & Replace(Trim(dr1.Item("COLOR")), "'", "''") & "' and OrderID=" & Val(dr1.Item("OrderID")).ToString & " and OrderSlno=" & Val(dr1.Item("OrderSlno")).ToString & " and ConSlno=" & Val(dr1.Item("ConSlno")).ToString)
              If drCMT.Length > 0 Then
                strHtml.Append("<TD align=Right><font face=verdana size=2>" & Val(drCMT(0).Item("OrderAQty")).ToString & "</font></TD>")
                dblTot = dblTot + (Val(drCMT(0).Item("OrderAQty")))
                Total(i) = Total(i) + (Val(drCMT(0).Item("OrderAQty")))
                ColcntPtr = i
              Else
                ' A size with no matching row is shown as 0 and leaves the totals unchanged.
                strHtml.Append("<TD align=Right><font face=verdana size=2>" & 0 & "</font></TD>")
                dblTot = dblTot + 0
                Total(i) = Total(i) + 0
                ColcntPtr = i
              End If
            Next i
            strHtml.Append("<TD align=Right><font face=verdana size=2>" & dblTot.ToString & "</font></TD>")
            ' After the loop, ColcntPtr equals arr.Length - 1, so ColcntPtr + 1 is the grand total
            ' slot. For example, with sizes S=10 and L=5 and no M row, the row shows 10, 0, 5 and
            ' 15, and 15 is added to Total(3).
            Total(ColcntPtr + 1) = Total(ColcntPtr + 1) + dblTot
            strstizes = "</TR>"
            strHtml.Append(strstizes)

            ' Only OrderId and color are refreshed here. All four tracking values are set again
            ' after the If, so the later assignment is the one that counts.
            lngOrderId = CType(Val(dr1.Item("OrderId")), Long)
            strColorequal = Trim(dr1.Item("color"))

            ' str2 keeps this row's leading-column key, so the next order line with the same
            ' values is printed as a continuation row.
            str2 = ""
            For Ptr = 0 To n - 1
              str2 = str2 + Trim(dr1.Item(Ptr))
            Next
          Else
            'in case of string same continue
            strstizes = "<TR bordercolordark=White  bordercolorlight=Gray>"
            ' A continuation row repeats the previous row's descriptive values, so those cells are
            ' left blank and only the color and the quantities are printed.
            strHtml.Append(strstizes)
            ' Colcnt blank cells line up with the descriptive headings, because COLOR is excluded
            ' from the count and printed next.
            For ColCmt = 1 To Colcnt
              strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
              strHtml.Append(strstizes)
            Next
            If tbl.Columns.Contains("COLOR") Then
              strHtml.Append("<TD><font face=verdana size=2>" & Trim(dr1.Item("COLOR")) & "</font></TD>")
            End If

            dblVal = 0
            For i = 0 To arr.Length - 1
              ' Same per-size lookup as in the full-row branch, with the same totals arithmetic.
              drCMT = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "' and ASize='" & Replace(arr(i), "'", "''") & "' and Color='" & Replace(Trim(dr1.Item("COLOR")), "'", "''") & "' and OrderID=" & Val(dr1.Item("OrderID")).ToString & " and OrderSlno=" & Val(dr1.Item("OrderSlno")).ToString & " and ConSlno=" & Val(dr1.Item("ConSlno")).ToString)
              If drCMT.Length > 0 Then
                strHtml.Append("<TD align=Right><font face=verdana size=2>" & Val(drCMT(0).Item("OrderAQty")).ToString & "</font></TD>")
                dblVal = dblVal + (Val(drCMT(0).Item("OrderAQty")))
                Total(i) = Total(i) + (Val(drCMT(0).Item("OrderAQty")))
                ColcntPtr2 = i
              Else
                strHtml.Append("<TD align=Right><font face=verdana size=2>" & 0 & "</font></TD>")
              End If
            Next i
            strHtml.Append("<TD align=Right><font face=verdana size=2>" & dblVal.ToString & "</font></TD>")
            ' The row total is added to Total(arr.Length), the grand total slot after the size
            ' columns.
            Total(arr.Length) = Total(arr.Length) + dblVal
            strstizes = "</TR>"
            strHtml.Append(strstizes)
          End If
          ' The tracking values are updated after either kind of row, so the skip test at the top
          ' of the loop compares the next row with this one.
          lngOrderId = CType(Val(dr1.Item("OrderId")), Long)
          strColorequal = Trim(dr1.Item("color"))
          lngOrderSlno = CType(Val(dr1.Item("OrderSlno")), Long)
          lngConSlno = CType(Val(dr1.Item("ConSlno")), Long)
        End If
      Next dr1

      ' The totals row emits one blank cell per descriptive column, including COLOR. This puts the
      ' totals directly under the size and Total headings.
      strstizes = "<TR bordercolordark=White  bordercolorlight=Gray>"
      strHtml.Append(strstizes)
      If tbl.Columns.Contains("COMPANY") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("IPONO") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("ORDERNO") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("ORDERDT") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("BSHCODE") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("SEASON") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("STYLE") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("ARTNO") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If

      If tbl.Columns.Contains("GARMENT") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("COUNTRY") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("DEST") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("SHIPMODE") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("UNIT") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("SHIPQTY") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("CURR") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("RATE") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("SHIPDATE") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("FACDELDT") Then
        strstizes = "<TD><font face=verdana size=2>&nbsp;</font></TD>"
        strHtml.Append(strstizes)
      End If
      If tbl.Columns.Contains("COLOR") Then
              strHtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
      End If
      ' Total holds the per-size sums in size order followed by the grand total, which fills the
      ' remaining cells of the row in bold.
      For Each TmpTot In Total
        strstizes = "<TD align=Right><font face=verdana size=2><b>" & TmpTot.ToString & "</B></font></TD>"
        strHtml.Append(strstizes)
      Next
      strstizes = "</TR></TABLE>"
      strHtml.Append(strstizes)

    End If
    ' The builder is returned unconverted so the caller can append it to a larger document.
    Return strHtml
  End Function

End Class
