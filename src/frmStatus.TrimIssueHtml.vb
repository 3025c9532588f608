' Builds the HTML text of a trim issue status report from the first table of a DataSet, as one
' string. A title and an optional subtitle chosen by cmbWise come first, then a bordered table.
' Its header, body and footer cells are each driven by the table's column names, matched in lower
' case. Body rows leave a text cell blank when it repeats the row above, and add the quantity
' columns into running totals. The footer cells show those totals. FormatReportDate turns the
' three date columns into short day/month/year text, or a blank cell when the value is null.
Imports System.Text
Imports System.Web

Partial Public Class frmStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only DS.Tables(0); PoNoDs is never used here. Each of the three column passes (header,
    ''' rows, footer) walks the columns in the same order and keeps the same rule for hiding the
    ''' style column, so the cells of each row line up under their headings. A column whose name
    ''' matches no Case gets no cell in any pass.
    ''' </summary>
    Private Function TrimIssuHtmlReport(ByVal DS As DataSet, ByVal PoNoDs As DataSet) As String
        Dim StrHead As String, strFilter As String
        Dim strPrevart As String, strPrevEx As String, strPrevDes As String, strPrevCol As String, i As Integer
        ' Despite the Str prefix these are Double running totals, zero at the start, so a table
        ' with no rows gives a footer of zeros.
        Dim StrBalQty As Double, StrFinQty As Double, StrIssuQty As Double, StrExQty As Double, j As Integer
        Dim strPrevsize As String, strPrevstyle As String, StrReturn As Double, Str As Double
        ' The StrPrev-style strings hold the previous row's value for each suppressible column.
        ' They start as Nothing, which VB's string comparison treats as "", so the first row
        ' prints any non-empty value.
        Dim StrPrev As String, StrPrevIpo As String, sb As StringBuilder, StrGarQty As Double
        ' Selected tags joined with commas. Only the three header checks below read this string,
        ' by substring search.
        Dim strSelFld As String = FldColumn.GetSelectedTagAsString(",")
        Dim StrStyle As String, StrOrderNo As String, StrWoNo As String
        Dim StrName As String = "Trim Issue Status"
        Dim StrWoQty As Double
        sb = New StringBuilder
        sb.Append("<Html><Body>")
        sb.Append("<center><Font Face='Verdana' size=4><b>" & StrName & "</b></font></center><BR>")
        ' Index 0 adds no subtitle. Indexes 1 to 3 add a centred label naming the grouping. Any
        ' other index also adds nothing.
        Select Case cmbWise.SelectedIndex
            Case 0
            Case 1
                sb.Append("<center><Font Face='Verdana' size=2><b>( IPO wise )</b></font></center><BR>")
            Case 2
                sb.Append("<center><Font Face='Verdana' size=2><b>( Style wise )</b></font></center><BR>")
            Case 3
                sb.Append("<center><Font Face='Verdana' size=2><b>( Item wise )</b></font></center><BR>")
        End Select
        ' The trimmed text from PrintHead goes in bold between the subtitle and the table.
        sb.Append(HtmlFont & "<b>" & Trim(PrintHead()) & "</b></font><BR>")
        sb.Append("<Table border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white>")
        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")

        ' Header pass: one bold cell per recognised column, labelled with a fixed caption rather
        ' than the raw column name, in the table's own column order.
        For i = 0 To DS.Tables(0).Columns.Count - 1
            Select Case LCase(DS.Tables(0).Columns(i).ColumnName)
                Case "ipono" : sb.Append("<td align = center ><b>" & HtmlFont & "IpoNo</b></Font></td>")
                Case "orderno" : sb.Append("<td align = center ><b>" & HtmlFont & "Orderno<b></Font></td>")
                ' The style heading appears only when Val(txtStyle.Tag) is 0. The row pass and the
                ' footer pass use the same test, so the column is either wholly shown or wholly
                ' hidden.
                Case "style" : If Val(txtStyle.Tag) = 0 Then sb.Append("<td align = center ><b>" & HtmlFont & "Style<b></Font></td>")
                Case "artno" : sb.Append("<td align = center ><b>" & HtmlFont & "ArtNo<b></Font></td>")
                Case "description" : sb.Append("<td align = center WIDTH = 160 ><b>" & HtmlFont & "Description<b></Font></td>")
                Case "itcolor" : sb.Append("<td align = center ><b>" & HtmlFont & "ItColor<b></Font></td>")
                Case "itsize" : sb.Append("<td align = center ><b>" & HtmlFont & "ItSize<b></Font></td>")
                Case "itstyle" : sb.Append("<td align = center ><b>" & HtmlFont & "ItStyle<b></Font></td>")
                Case "itemcode" : sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "ItemCode<b></Font></td>")
                Case "garqty" : sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "GarQty<b></Font></td>")
                Case "estcons" : sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "EstCons<b></Font></td>")
                Case "finalcons" : sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "FinalCons<b></Font></td>")
                Case "finalqty" : sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "FinalQty<b></Font></td>")
                Case "issued" : sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "Issued<b></Font></td>")
                Case "exfromsupp" : sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "ExFromSupp<b></Font></td>")
                Case "unitretqty" : sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "UnitRetQty<b></Font></td>")
                Case "balqty" : sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "BalQty<b></Font></td>")
                Case "unit" : sb.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "Unit<b></Font></td>")
                Case "wono" : sb.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "Wono<b></Font></td>")
                Case "woqty" : sb.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "WoQty<b></Font></td>")
                Case "deldt" : sb.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "WoDelDt<b></Font></td>")
                Case "shipdt" : sb.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "ShipDt<b></Font></td>")
                Case "facdeldt" : sb.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "FacDelDt<b></Font></td>")
                Case "wounit" : sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "WoUnit<b></Font></td>")
            End Select
        Next

        ' These headings depend on the selected tag text, not on DS columns. InStr finds the name
        ' anywhere in the joined string, so a tag that merely contains "DelDate" also matches.
        If InStr(strSelFld, "PoNo_Date") > 0 Then sb.Append("<td align = center WIDTH  = 70 ><B>" & HtmlFont & "PoDate</B></Font></td>")
        If InStr(strSelFld, "DelDate") > 0 Then sb.Append("<td align = center  WIDTH  = 70><B>" & HtmlFont & "DelDate</B></Font></td>")
        If InStr(strSelFld, "Supplier") > 0 Then sb.Append("<td align = center WIDHT = 120><B>" & HtmlFont & "Supplier</B></Font></td>")


        sb.Append("</tr>")
        ' Body pass: one table row per data row. The suppression strings and totals carry over
        ' from row to row and are never reset, so the whole table counts as a single group.
        For i = 0 To DS.Tables(0).Rows.Count - 1
            With DS.Tables(0).Rows(i)
                sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                For j = 0 To DS.Tables(0).Columns.Count - 1
                    Select Case LCase(DS.Tables(0).Columns(j).ColumnName)
                        Case "ipono"
                            ' A text cell is blanked when its value equals the same column in the
                            ' previous row, unless NoSuppress is True. Example with IpoNo A, A, B:
                            ' the cells read A, blank, B. Each column is compared on its own, so
                            ' an item code can stay blank even when the IpoNo above it changed.
                            sb.Append("<td align = left >" & HtmlFont & IIf(StrPrevIpo <> .Item("IpoNo").ToString Or NoSuppress = True, .Item("IpoNo"), "&nbsp;") & "<b></Font></td>") : StrPrevIpo = .Item("IpoNo").ToString
                        Case "orderno"
                            sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(StrOrderNo <> .Item("orderno").ToString Or NoSuppress = True, .Item("orderno"), " ") & "<b></Font></td>") : StrOrderNo = .Item("orderno").ToString
                        Case "style"
                            ' When the style column is hidden, StrStyle is not updated either, so
                            ' it stays unused for every row.
                            If Val(txtStyle.Tag) = 0 Then
                                sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(StrStyle <> .Item("style").ToString Or NoSuppress = True, .Item("style"), " ") & "<b></Font></td>")
                            End If
                            If Val(txtStyle.Tag) = 0 Then StrStyle = .Item("style").ToString
                        Case "artno" : sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(strPrevart <> .Item("artno").ToString Or NoSuppress = True, .Item("artno"), " ") & "<b></Font></td>") : strPrevart = .Item("artno").ToString
                        Case "description" : sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(strPrevDes <> .Item("description").ToString Or NoSuppress = True, .Item("description"), " ") & "<b></Font></td>") : strPrevDes = .Item("description").ToString
                        Case "itcolor" : sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(strPrevCol <> .Item("itcolor").ToString Or NoSuppress = True, .Item("itcolor"), " ") & "<b></Font></td>") : strPrevCol = .Item("itcolor").ToString
                        Case "itsize" : sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(strPrevsize <> .Item("itsize").ToString Or NoSuppress = True, .Item("itsize"), " ") & "<b></Font></td>") : strPrevsize = .Item("itsize").ToString
                        Case "itstyle" : sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(strPrevstyle <> .Item("itstyle").ToString Or NoSuppress = True, .Item("itstyle"), " ") & "<b></Font></td>") : strPrevstyle = .Item("itstyle").ToString
                        Case "itemcode" : sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(StrPrev <> .Item("itemcode").ToString Or NoSuppress = True, .Item("itemcode"), " ") & "<b></Font></td>") : StrPrev = .Item("itemcode").ToString
                        ' Quantity cells show the raw value, and Val of the same value is added to
                        ' its total. Val reads only the leading numeric part with "." as the
                        ' decimal mark, so "12.5 kg" adds 12.5 and text with no leading number
                        ' adds 0.
                        Case "garqty" : sb.Append("<td align = right >" & HtmlFont & .Item("garqty") & "<b></Font></td>") : StrGarQty += Val(.Item("garqty"))
                        Case "estcons" : sb.Append("<td align = right >" & HtmlFont & .Item("estcons") & "<b></Font></td>")
                        Case "finalcons" : sb.Append("<td align = right >" & HtmlFont & .Item("finalcons") & "<b></Font></td>")
                        Case "finalqty" : sb.Append("<td align = right >" & HtmlFont & .Item("finalqty") & "<b></Font></td>") : StrFinQty += Val(.Item("finalqty"))
                        Case "issued" : sb.Append("<td align = right >" & HtmlFont & .Item("issued") & "<b></Font></td>") : StrIssuQty += Val(.Item("issued"))
                        Case "exfromsupp" : sb.Append("<td align = right >" & HtmlFont & .Item("exfromsupp") & "<b></Font></td>") : StrExQty += Val(.Item("exfromsupp"))
                        Case "unitretqty" : sb.Append("<td align = right >" & HtmlFont & .Item("unitretqty") & "<b></Font></td>") : StrReturn += Val(.Item("unitretqty"))
                        Case "balqty" : sb.Append("<td align = right >" & HtmlFont & .Item("balqty") & "<b></Font></td>") : StrBalQty += Val(.Item("balqty"))
                        Case "unit" : sb.Append("<td align = Left >" & HtmlFont & .Item("unit") & "<b></Font></td>")
                        Case "wono" : sb.Append("<td align = right >" & HtmlFont & .Item("wono") & "<b></Font></td>")
                        Case "woqty" : sb.Append("<td align = right >" & HtmlFont & .Item("woqty") & "<b></Font></td>") : StrWoQty += Val(.Item("woqty"))
                        ' A null date prints a blank cell. An unparsable date makes Date.Parse
                        ' throw, and then no report is returned. Parsing follows the current
                        ' culture, and output is day/month/two-digit year.
                        Case "shipdt" : sb.Append("<td align = right >" & HtmlFont & FormatReportDate(.Item("shipdt")) & "<b></Font></td>")
                        ' Same conversion as the ship date, so a bad factory or work-order date
                        ' value also stops the whole report.
                        Case "facdeldt" : sb.Append("<td align = right >" & HtmlFont & FormatReportDate(.Item("facdeldt")) & "<b></Font></td>")
                        Case "deldt" : sb.Append("<td align = right >" & HtmlFont & FormatReportDate(.Item("deldt")) & "<b></Font></td>")
                        Case "wounit" : sb.Append("<td align = Left >" & HtmlFont & .Item("wounit") & "<b></Font></td>")
                    End Select
                Next
            End With
            sb.Append("</tr>")
        Next

        ' Footer pass: a blank cell for each text or date column and a total for each summed
        ' quantity, in the header's column order, so every total sits under its own column.
        For j = 0 To DS.Tables(0).Columns.Count - 1
            Select Case LCase(DS.Tables(0).Columns(j).ColumnName)
                Case "ipono" : sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "orderno" : sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "description" : sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "style" : If Val(txtStyle.Tag) = 0 Then sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "artno" : sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "itcolor" : sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "itsize" : sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "itstyle" : sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "itemcode" : sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "garqty" : sb.Append("<td align = right >" & HtmlFont & StrGarQty & "&nbsp;<b></Font></td>")
                Case "estcons" : sb.Append("<td align = right >&nbsp;<b></Font></td>")
                Case "finalcons" : sb.Append("<td align = right >&nbsp;<b></Font></td>")
                ' "#0.000" always shows three decimals and at least one integer digit. A total of
                ' 12.5 prints as 12.500, and 0.25 prints as 0.250.
                Case "finalqty" : sb.Append("<td align = right >" & HtmlFont & Format(StrFinQty, "#0.000") & "&nbsp;<b></Font></td>")
                Case "issued" : sb.Append("<td align = right >" & HtmlFont & Format(StrIssuQty, "#0.000") & "&nbsp;<b></Font></td>")
                Case "exfromsupp" : sb.Append("<td align = right >" & HtmlFont & Format(StrExQty, "#0.000") & "&nbsp;<b></Font></td>")
                Case "unitretqty" : sb.Append("<td align = right >" & HtmlFont & Format(StrReturn, "#0.000") & "&nbsp;<b></Font></td>")
                ' The balance total uses two decimals, so 7.125 prints as 7.13 (or 7.12, depending
                ' on how Format rounds the Double). Garment and work-order totals above and below
                ' are written with no format pattern at all.
                Case "balqty" : sb.Append("<td align = right >" & HtmlFont & Format(StrBalQty, "#0.00") & "&nbsp;<b></Font></td>")
                Case "unit" : sb.Append("<td align = Left >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "wono" : sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "woqty" : sb.Append("<td align = right >" & HtmlFont & StrWoQty & "&nbsp;<b></Font></td>")
                Case "shipdt" : sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "facdeldt" : sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "deldt" : sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "wounit" : sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
            End Select
        Next

        sb.Append("</TABLE>")
        sb.Append("</Body></Html>")
        ' The caller receives the finished markup. Nothing here writes it to disk or to a control.
        Return sb.ToString
    End Function

    ''' <summary>
    ''' DBNull is tested first. Anything else is turned into text with CStr and then parsed back, so
    ''' a value that is already a Date makes a round trip through the current culture's text form.
    ''' </summary>
    Private Function FormatReportDate(ByVal Value As Object) As String
        If IsDBNull(Value) OrElse Value Is Nothing Then Return "&nbsp;"
        ' In the .NET custom pattern, "/" is replaced by the current culture's date separator, so
        ' the printed separator can differ between machines.
        Return Format(Date.Parse(CStr(Value)), "dd/MM/yy")
    End Function

End Class
