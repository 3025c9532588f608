' Builds an HTML fabric issue status report as one string from the first table of a DataSet. A
' title and an optional grouping subtitle picked by cmbWise come first. Then comes a bordered
' table whose header cells, data rows and totals cells are each written by a pass over the table's
' columns in DataSet order, matched on the lowercase column name. A new column therefore needs a
' matching case in all three passes to keep its cells under its header. Repeated text values are
' blanked unless NoSuppress is True, and quantity columns are summed while rows are written;
' Option Strict Off lets row values be joined and compared with strings without casts.
Option Strict Off
Option Explicit On

Imports System.Text
Partial Public Class frmStatus
    Inherits System.Windows.Forms.Form

#Region "FabricIssueHtmlReport"

    ''' <summary>
    ''' Walks DS.Tables(0) three times: once for header cells, once per data row, and once for the
    ''' totals cells. The running totals and last-seen CHK values are locals, so each call starts
    ''' with zero sums and unset comparison values. A column whose name matches no case is skipped
    ''' in every pass, which keeps it out of the table without shifting the other cells.
    ''' </summary>
    Private Function FabricIssuHtmlReport(ByVal DS As DataSet, ByVal PoNoDs As DataSet) As String

        ' All markup is appended to this one builder in document order and returned as a single
        ' string at the end.
        Dim sb As New StringBuilder
        Dim SelectedField As String
        Dim MainHead As String
        ' Running sums filled during the row pass and printed only in the totals cells; Val reads
        ' the number at the start of each cell's text, so a value with no leading digits adds 0.
        Dim TotalGarqty As Double
        Dim TotalFinqty As Double
        Dim TotalIssued As Double
        Dim TotalExfromsupp As Double
        Dim TotalBalqty As Double
        Dim TotalWoqty As Double
        ' Each CHK variable holds the previous row's text for one column; a cell prints its value
        ' only when it differs from that, which blanks repeats within a run of rows.
        Dim CHKfabrictype As String
        Dim CHKcontent As String
        Dim CHKcounts As String
        Dim CHKweaven As String
        Dim CHKIpoNo As String
        Dim CHKOrderNo As String
        Dim CHKStyle As String
        Dim CHKreference As String
        Dim CHKDescription As String
        Dim CHKitCol As String
        Dim CHKitStyle As String
        Dim CHKitSize As String
        Dim CHKitemcode As String
        Dim CHKartno As String
        Dim TotalUnitRetqty As Double


        ' Comma-joined tags of the fields chosen in FldColumn; only the three extra header checks
        ' after the header loop read it.
        SelectedField = FldColumn.GetSelectedTagAsString(",")
        MainHead = "Fabric Issue Status"

        sb.Append("<Html><Body>")
        sb.Append("<center><Font Face='Verdana' size=4><b>" & MainHead & "</b></font></center><BR>")
        ' Index 0 writes no subtitle, and 1 to 3 add a centred line naming the grouping; any other
        ' index also writes none.
        Select Case cmbWise.SelectedIndex
            Case Is = 0
            Case Is = 1
                sb.Append("<center><Font Face='Verdana' size=2><b>( IPO wise )</b></font></center><BR>")

            Case Is = 2
                sb.Append("<center><Font Face='Verdana' size=2><b>( Style wise )</b></font></center><BR>")

            Case Is = 3
                sb.Append("<center><Font Face='Verdana' size=2><b>( Item wise )</b></font></center><BR>")

        End Select
        ' PrintHead is trimmed and shown in bold above the table; HtmlFont is placed before the
        ' text here and in every cell, each followed by a closing </Font>.
        sb.Append(HtmlFont & "<b>" & Trim(PrintHead) & "</b></font><BR>")
        ' The same border colour attributes are repeated on the header row and on every data row
        ' tag.
        sb.Append("<Table border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white>")

        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        Dim i, j As Integer

        ' Header cells follow the DataSet's column order, so the data and totals passes, which use
        ' the same order, put each value under its own label.
        For i = 0 To DS.Tables(0).Columns.Count - 1
            Select Case LCase(DS.Tables(0).Columns(i).ColumnName)
                Case Is = "fabrictype"
                    ' Several labels differ from the column names, e.g. fabrictype is shown as
                    ' FabType and deldt as WoDelDt.
                    sb.Append("<td align = center ><b>" & HtmlFont & "FabType</b></Font></td>")
                Case Is = "content"
                    sb.Append("<td align = center ><b>" & HtmlFont & "Content</b></Font></td>")
                Case Is = "weaven"
                    sb.Append("<td align = center ><b>" & HtmlFont & "WeavenType</b></Font></td>")
                Case Is = "counts"
                    sb.Append("<td align = center ><b>" & HtmlFont & "Counts</b></Font></td>")
                Case Is = "width"
                    sb.Append("<td align = center ><b>" & HtmlFont & "Width</b></Font></td>")
                Case Is = "reference"
                    sb.Append("<td align = center ><b>" & HtmlFont & "Ref</b></Font></td>")
                Case Is = "itemcode"
                    sb.Append("<td align = center ><b>" & HtmlFont & "ItemCode</b></Font></td>")
                Case Is = "fabcolor"
                    sb.Append("<td align = center ><b>" & HtmlFont & "FabColor</b></Font></td>")
                Case Is = "style"
                    sb.Append("<td align = center ><b>" & HtmlFont & "Style</b></Font></td>")
                Case Is = "color"
                    sb.Append("<td align = center ><b>" & HtmlFont & "Color</b></Font></td>")
                Case Is = "ipono"
                    sb.Append("<td align = center ><b>" & HtmlFont & "IpoNo</b></Font></td>")
                Case Is = "orderno"
                    sb.Append("<td align = center ><b>" & HtmlFont & "Orderno<b></Font></td>")
                Case Is = "style"
                    If Val(txtStyle.Tag) = 0 Then
                        sb.Append("<td align = center ><b>" & HtmlFont & "Style<b></Font></td>")
                    End If
                Case Is = "artno"
                    sb.Append("<td align = center ><b>" & HtmlFont & "ArtNo<b></Font></td>")
                Case Is = "description"
                    ' Description gets the widest fixed cell, 160, while the quantity, unit and
                    ' date headers are 60.
                    sb.Append("<td align = center WIDTH = 160 ><b>" & HtmlFont & "Description<b></Font></td>")
                Case Is = "itcolor"
                    sb.Append("<td align = center ><b>" & HtmlFont & "ItColor<b></Font></td>")
                Case Is = "itsize"
                    sb.Append("<td align = center ><b>" & HtmlFont & "ItSize<b></Font></td>")
                Case Is = "itstyle"
                    sb.Append("<td align = center ><b>" & HtmlFont & "ItStyle<b></Font></td>")
                Case Is = "itemcode"
                    sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "ItemCode<b></Font></td>")
                Case Is = "garqty"
                    sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "GarQty<b></Font></td>")
                Case Is = "estcons"
                    sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "EstCons<b></Font></td>")
                Case Is = "finalcons"
                    sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "FinalCons<b></Font></td>")
                Case Is = "finalqty"
                    sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "FinalQty<b></Font></td>")
                Case Is = "issued"
                    sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "Issued<b></Font></td>")
                Case Is = "exfromsupp"
                    sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "ExFromSupp<b></Font></td>")
                Case Is = "unitretqty"
                    sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "UnitRetQty<b></Font></td>")
                Case Is = "balqty"
                    sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "BalQty<b></Font></td>")
                Case Is = "unit"
                    sb.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "Unit<b></Font></td>")
                Case Is = "wono"
                    sb.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "Wono<b></Font></td>")
                Case Is = "woqty"
                    sb.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "WoQty<b></Font></td>")
                Case Is = "deldt"
                    sb.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "WoDelDt<b></Font></td>")
                Case Is = "shipdt"
                    sb.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "ShipDt<b></Font></td>")

                Case Is = "facdeldt"
                    sb.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "FacDelDt<b></Font></td>")
                Case Is = "wounit"
                    sb.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "WoUnit<b></Font></td>")
            End Select



        Next
        ' These three header cells are added after all column headers whenever the tag text
        ' appears anywhere in SelectedField; InStr returns 0 when it is absent.
        If InStr(SelectedField, "PoNo_Date") > 0 Then
            sb.Append("<td align = center WIDTH  = 70 ><B>" & HtmlFont & "PoDate</B></Font></td>")
        End If
        If InStr(SelectedField, "DelDate") > 0 Then
            sb.Append("<td align = center  WIDTH  = 70><B>" & HtmlFont & "DelDate</B></Font></td>")
        End If
        If InStr(SelectedField, "Supplier") > 0 Then
            sb.Append("<td align = center WIDHT = 120><B>" & HtmlFont & "Supplier</B></Font></td>")
        End If

        sb.Append("</tr>")

        Dim dRow As DataRow
        ' One row tag per data row; within it cells are written in the same column order as the
        ' headers.
        For i = 0 To DS.Tables(0).Rows.Count - 1
            dRow = DS.Tables(0).Rows(i)
            sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            For j = 0 To DS.Tables(0).Columns.Count - 1
                Select Case LCase(DS.Tables(0).Columns(j).ColumnName)

                    Case "fabrictype"
                        ' Example: fabrictype values Cotton, Cotton, Linen, Linen print as Cotton,
                        ' blank, Linen, blank. Or evaluates both tests, and IIf evaluates both
                        ' results, so the row value is read whichever is printed. The CHK value is
                        ' updated even when the cell is blanked. Each column is compared only with
                        ' itself, so a repeat stays blank even when a column to its left changed
                        ' on that row.
                        sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(CHKfabrictype <> dRow("fabrictype").ToString Or NoSuppress = True, dRow("fabrictype"), " ") & "<b></Font></td>")
                        CHKfabrictype = dRow("fabrictype").ToString
                    Case "content"
                        sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(CHKcontent <> dRow("content").ToString Or NoSuppress = True, dRow("content"), " ") & "<b></Font></td>")
                        CHKcontent = dRow("content").ToString

                    Case "weaven"
                        sb.Append("<td align =left>&nbsp;" & HtmlFont & IIf(CHKweaven <> dRow("weaven").ToString Or NoSuppress = True, dRow("weaven"), " ") & "<b></Font></td>")
                        CHKweaven = dRow("weaven").ToString
                    Case "counts"
                        sb.Append("<td align =left>&nbsp;" & HtmlFont & IIf(CHKcounts <> dRow("counts").ToString Or NoSuppress = True, dRow("counts"), " ") & "<b></Font></td>")
                        CHKcounts = dRow("counts").ToString
                    Case "width"
                        ' Width, fabcolor, style and color print on every row without the repeat
                        ' check.
                        sb.Append("<td align =left >&nbsp;" & HtmlFont & dRow("width") & "<b></Font></td>")
                    Case "reference"
                        sb.Append("<td align = center >&nbsp;" & HtmlFont & IIf(CHKreference <> dRow("reference").ToString Or NoSuppress = True, dRow("reference"), " ") & "<b></Font></td>")
                        CHKreference = dRow("reference").ToString
                    Case "itemcode"
                        sb.Append("<td align =left >&nbsp;" & HtmlFont & IIf(CHKitemcode <> dRow("itemcode").ToString Or NoSuppress = True, dRow("itemcode"), " ") & "<b></Font></td>")
                        CHKitemcode = dRow("itemcode").ToString
                    Case "fabcolor"
                        sb.Append("<td align = left >&nbsp;" & HtmlFont & dRow("fabcolor") & "<b></Font></td>")
                    Case "style"
                        ' DataRow lookup by name ignores case when the name is unambiguous, so
                        ' Style and Color find the lowercase columns matched above.
                        sb.Append("<td align = left >&nbsp;" & HtmlFont & dRow("Style") & "<b></Font></td>")
                    Case "color"
                        sb.Append("<td align = left >&nbsp;" & HtmlFont & dRow("Color") & "<b></Font></td>")
                    Case "ipono"
                        ' This cell has no leading &nbsp;, so a blanked IpoNo gets &nbsp; instead
                        ' of a space. That keeps the cell from being empty, which browsers may
                        ' draw without borders.
                        sb.Append("<td align = left >" & HtmlFont & IIf(CHKIpoNo <> dRow("IpoNo").ToString Or NoSuppress = True, dRow("IpoNo"), "&nbsp;") & "<b></Font></td>")
                        CHKIpoNo = dRow("IpoNo").ToString
                    Case "orderno"
                        sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(CHKOrderNo <> dRow("orderno").ToString Or NoSuppress = True, dRow("orderno"), " ") & "<b></Font></td>")
                        CHKOrderNo = dRow("orderno").ToString

                    Case "style"
                        If Val(txtStyle.Tag) = 0 Then
                            sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(CHKStyle <> dRow("style") Or NoSuppress = True, dRow("style"), " ") & "<b></Font></td>")
                        End If
                        If Val(txtStyle.Tag) = 0 Then
                            CHKStyle = dRow("style")
                        End If
                    Case "artno"
                        sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(CHKartno <> dRow("artno").ToString Or NoSuppress = True, dRow("artno"), " ") & "<b></Font></td>")
                        CHKartno = dRow("artno").ToString
                    Case "description"
                        sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(CHKDescription <> dRow("description").ToString Or NoSuppress = True, dRow("description"), " ") & "<b></Font></td>")
                        CHKDescription = dRow("description").ToString
                    Case "itcolor"
                        sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(CHKitCol <> dRow("itcolor").ToString Or NoSuppress = True, dRow("itcolor"), " ") & "<b></Font></td>")
                        CHKitCol = dRow("itcolor").ToString
                    Case "itsize"
                        sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(CHKitSize <> dRow("itsize").ToString Or NoSuppress = True, dRow("itsize"), " ") & "<b></Font></td>")
                        CHKitSize = dRow("itsize").ToString
                    Case "itstyle"
                        sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(CHKitStyle <> dRow("itstyle").ToString Or NoSuppress = True, dRow("itstyle"), " ") & "<b></Font></td>")
                        CHKitStyle = dRow("itstyle").ToString
                    Case "itemcode"
                        sb.Append("<td align = left >&nbsp;" & HtmlFont & IIf(CHKitemcode <> dRow("itemcode") Or NoSuppress = True, dRow("itemcode"), " ") & "<b></Font></td>")
                        CHKitemcode = dRow("itemcode")
                    Case "garqty"
                        ' Quantity cells are right aligned with no leading &nbsp;. The cell shows
                        ' the raw value, while the total adds Val of it.
                        sb.Append("<td align = right >" & HtmlFont & dRow("garqty") & "<b></Font></td>")
                        TotalGarqty = TotalGarqty + Val(dRow("garqty"))
                    Case "estcons"
                        ' EstCons and FinalCons are shown per row but not summed; their totals
                        ' cells stay blank.
                        sb.Append("<td align = right >" & HtmlFont & dRow("estcons") & "<b></Font></td>")

                    Case "finalcons"
                        sb.Append("<td align = right >" & HtmlFont & dRow("finalcons") & "<b></Font></td>")

                    Case "finalqty"
                        sb.Append("<td align = right >" & HtmlFont & dRow("finalqty") & "<b></Font></td>")
                        TotalFinqty = TotalFinqty + Val(dRow("finalqty"))
                    Case "issued"
                        sb.Append("<td align = right >" & HtmlFont & dRow("issued") & "<b></Font></td>")
                        TotalIssued = TotalIssued + Val(dRow("issued"))

                    Case "exfromsupp"
                        sb.Append("<td align = right >" & HtmlFont & dRow("exfromsupp") & "<b></Font></td>")
                        TotalExfromsupp = TotalExfromsupp + Val(dRow("exfromsupp"))
                    Case "unitretqty"
                        sb.Append("<td align = right >" & HtmlFont & dRow("unitretqty") & "<b></Font></td>")
                        TotalUnitRetqty = TotalUnitRetqty + Val(dRow("unitretqty"))
                    Case "balqty"
                        sb.Append("<td align = right >" & HtmlFont & dRow("balqty") & "<b></Font></td>")
                        TotalBalqty = TotalBalqty + Val(dRow("balqty"))

                    Case "unit"
                        ' Unit and WoUnit are left aligned, unlike the numeric columns around
                        ' them.
                        sb.Append("<td align = Left >" & HtmlFont & dRow("unit") & "<b></Font></td>")

                    Case "wono"
                        ' WoNo is right aligned like the quantities but is not added to any total.
                        sb.Append("<td align = right >" & HtmlFont & dRow("wono") & "<b></Font></td>")
                    Case "woqty"
                        sb.Append("<td align = right >" & HtmlFont & dRow("woqty") & "<b></Font></td>")
                        TotalWoqty = TotalWoqty + Val(dRow("woqty"))
                    Case "shipdt"
                        ' A null date prints a blank cell. Text that Date.Parse can't read under
                        ' the current culture throws and stops the whole report. The output is
                        ' day/month/two-digit year.
                        sb.Append("<td align = right >" & HtmlFont & FormatReportDate(dRow("shipdt")) & "<b></Font></td>")
                    Case "facdeldt"
                        ' FacDelDt and DelDt go through the same date formatting as ShipDt.
                        sb.Append("<td align = right >" & HtmlFont & FormatReportDate(dRow("facdeldt")) & "<b></Font></td>")
                    Case "deldt"
                        sb.Append("<td align = right >" & HtmlFont & FormatReportDate(dRow("deldt")) & "<b></Font></td>")
                    Case "wounit"
                        sb.Append("<td align = Left >" & HtmlFont & dRow("wounit") & "<b></Font></td>")
                End Select

            Next
            dRow = Nothing
            sb.Append("</tr>")
        Next
        ' Totals cells follow the same column order, so each sum lands under its own header. Text
        ' and date columns get a non-breaking space so no cell is empty.
        For j = 0 To DS.Tables(0).Columns.Count - 1
            Select Case LCase(DS.Tables(0).Columns(j).ColumnName)
                Case "fabrictype", "content", "weaven", "counts", "width", "reference", "fabcolor", "color"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case Is = "ipono"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "orderno"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "description"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")

                Case "style"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "artno"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "itcolor"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "itsize"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "itstyle"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "itemcode"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "garqty"
                    ' GarQty and WoQty totals print as plain Double text, e.g. 150 + 75.5 shows
                    ' 225.5 with no fixed decimals.
                    sb.Append("<td align = right >" & HtmlFont & TotalGarqty & "&nbsp;<b></Font></td>")
                Case "estcons"
                    ' These two cells have no HtmlFont before the closing tags, unlike the other
                    ' totals cells.
                    sb.Append("<td align = right >&nbsp;<b></Font></td>")
                Case "finalcons"
                    sb.Append("<td align = right >&nbsp;<b></Font></td>")
                Case "finalqty"
                    ' FinalQty, Issued, ExFromSupp and UnitRetQty totals use three decimals:
                    ' Issued rows of 12.5 and 7.25 total 19.75, printed as 19.750.
                    sb.Append("<td align = right >" & HtmlFont & Format(TotalFinqty, "#0.000") & "&nbsp;<b></Font></td>")
                Case "issued"
                    sb.Append("<td align = right >" & HtmlFont & Format(TotalIssued, "#0.000") & "&nbsp;<b></Font></td>")
                Case "exfromsupp"
                    sb.Append("<td align = right >" & HtmlFont & Format(TotalExfromsupp, "#0.000") & "&nbsp;<b></Font></td>")
                Case "unitretqty"
                    sb.Append("<td align = right >" & HtmlFont & Format(TotalUnitRetqty, "#0.000") & "&nbsp;<b></Font></td>")
                Case "balqty"
                    ' BalQty is the one total with two decimals, so a sum of 3.456 prints as 3.46.
                    sb.Append("<td align = right >" & HtmlFont & Format(TotalBalqty, "#0.00") & "&nbsp;<b></Font></td>")
                Case "unit"
                    sb.Append("<td align = Left >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "wono"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "woqty"
                    sb.Append("<td align = right >" & HtmlFont & TotalWoqty & "&nbsp;<b></Font></td>")
                Case "shipdt"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "facdeldt"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "deldt"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
                Case "wounit"
                    sb.Append("<td align = right >" & HtmlFont & "&nbsp;<b></Font></td>")
            End Select
        Next

        ' Closes the table after the totals cells and ends the page; the caller receives the whole
        ' document as one string.
        sb.Append("</TABLE>")
        sb.Append("</Body></Html>")
        Return sb.ToString

    End Function

#End Region


End Class
