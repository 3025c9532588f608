' Renders a trim order status report as one HTML string. The first table of the main DataSet
' supplies both the table's columns and its rows. Known column names become header and body cells,
' and unknown names are dropped from both, so the two stay aligned. Repeated text values are
' blanked unless NoSuppress is set. Each row then gets up to three trailing cells (PO date,
' delivery date, supplier) looked up in a second, optional DataSet. Which trailing cells appear is
' decided by the tag string from FldColumn, and the header and body use the same tests on it.
Imports System.Text

Partial Public Class frmStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a complete HTML document. DS.Tables(0) must exist. Whenever PoNoDs has at least one
    ''' table, each row of DS is read for "style" and "Description", and also "IpoNo" unless
    ''' cmbWise.SelectedIndex is 5 or 6. These columns are read even when they are not shown as
    ''' report columns, so DS must carry them.
    ''' </summary>
    Private Function TrimReport(ByVal DS As DataSet, ByVal PoNoDs As DataSet) As String
        Dim Heading As String
        Dim SB As New StringBuilder
        Dim DRow As DataRow
        Dim I, J As Integer
        ' The selected tags are joined with commas, and the trailing PoDate/DelDate/Supplier
        ' columns are chosen by substring tests on this string. The header and each body row use
        ' the same three tests, so cell counts match.
        Dim Fields As String = FldColumn.GetSelectedTagAsString(",")
        Dim PoNoRows() As DataRow
        ' These hold the last value written for each text column. They are shared across every row
        ' of the loop, and each column is tracked on its own, so a change in IpoNo does not force
        ' Description or ItemCode to reappear.
        Dim PrevIpoNo, PrevOrderNo, PrevStyle, PrevArtNo, PrevDescription, PrevItColor, PrevItSize, PrevItStyle, PrevItemCode, PrevDelDate, PrevSupplier As String

        ' The heading only reflects the pending checkbox here; no rows are filtered at this point.
        If chkPending.Checked = True Then
            Heading = "ORDER STATUS FOR TRIMS - PENDING ORDERS"
        Else
            Heading = "ORDER STATUS FOR TRIMS"
        End If

        SB.Append("<Html><Body>")
        SB.Append("<center><Font Face='Verdana' size=4><b>" & Heading & "</b></font></center><BR>")
        ' Index 0 adds no subtitle. Indexes 5 and 6 also change how PO details are matched further
        ' down.
        Select Case cmbWise.SelectedIndex
            Case 0
            Case 1
                SB.Append("<center><Font Face='Verdana' size=2><b>( Itemwise(Style) )</b></font></center><BR>")
            Case 2
                SB.Append("<center><Font Face='Verdana' size=2><b>( Colorwise )</b></font></center><BR>")
            Case 3
                SB.Append("<center><Font Face='Verdana' size=2><b>( Sizewise )</b></font></center><BR>")
            Case 4
                SB.Append("<center><Font Face='Verdana' size=2><b>(Color & Sizewise )</b></font></center><BR>")
            Case 5
                SB.Append("<center><Font Face='Verdana' size=2><b>( StyleWise )</b></font></center><BR>")
            Case 6
                SB.Append("<center><Font Face='Verdana' size=2><b>( ItemWise )</b></font></center><BR>")
        End Select
        ' PrintHead is trimmed and printed in bold above the table, using the shared HtmlFont
        ' opening tag.
        SB.Append(HtmlFont & "<b>" & Trim(PrintHead) & "</b></font><BR>")
        ''Printing Fields Name
        SB.Append("<Table border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white>")
        SB.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        ' PrevPoDate remembers the last PO date written, across rows.
        Dim sVal, PrevPoDate As String
        ' The loop walks DS columns in their table order, so the report's column order is the
        ' DataSet's column order, not the order of this If chain.
        For I = 0 To DS.Tables(0).Columns.Count - 1
            Dim flg As Boolean
            ' Names are lowercased before matching, so any casing in the source column names is
            ' accepted.
            sVal = LCase(DS.Tables(0).Columns(I).ColumnName)
            If sVal = "ipono" Then
                SB.Append("<td align = center ><b>" & HtmlFont & "IpoNo</b></Font></td>")
            ElseIf sVal = "orderno" Then
                SB.Append("<td align = center ><b>" & HtmlFont & "Orderno<b></Font></td>")
            ElseIf sVal = "style" Then
                ' The Style column is shown only when txtStyle.Tag evaluates to 0 through Val. The
                ' body applies the same test so the columns line up.
                flg = Val(txtStyle.Tag) = 0
                If flg = True Then SB.Append("<td align = center ><b>" & HtmlFont & "Style<b></Font></td>")
            ElseIf sVal = "artno" Then
                SB.Append("<td align = center ><b>" & HtmlFont & "ArtNo<b></Font></td>")
            ElseIf sVal = "description" Then
                SB.Append("<td align = center WIDTH = 160 ><b>" & HtmlFont & "Description<b></Font></td>")
            ElseIf sVal = "itcolor" Then
                SB.Append("<td align = center ><b>" & HtmlFont & "ItColor<b></Font></td>")
            ElseIf sVal = "itsize" Then
                SB.Append("<td align = center ><b>" & HtmlFont & "ItSize<b></Font></td>")
            ElseIf sVal = "itstyle" Then
                SB.Append("<td align = center ><b>" & HtmlFont & "ItStyle<b></Font></td>")
            ElseIf sVal = "itemcode" Then
                SB.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "ItemCode<b></Font></td>")
            ElseIf sVal = "garqty" Then
                SB.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "GarQty<b></Font></td>")
            ElseIf sVal = "cons" Then
                SB.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "Cons<b></Font></td>")
            ElseIf sVal = "estimate" Then
                SB.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "Estimate<b></Font></td>")
            ElseIf sVal = "ordered" Then
                SB.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "Ordered<b></Font></td>")
            ElseIf sVal = "received" Then
                SB.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "Received<b></Font></td>")
            ElseIf sVal = "balqty" Then
                SB.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "BalQty<b></Font></td>")
            ElseIf sVal = "excessqty" Then
                SB.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "ExcessQty<b></Font></td>")
            ElseIf sVal = "excessper" Then
                SB.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "ExcessPer<b></Font></td>")
            ElseIf sVal = "reject" Then
                SB.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "Reject<b></Font></td>")
            ElseIf sVal = "shortage" Then
                SB.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "Shortage<b></Font></td>")
            ElseIf sVal = "qcpass" Then
                SB.Append("<td align = center  WIDTH = 60  ><b>" & HtmlFont & "QcPass<b></Font></td>")
            ElseIf sVal = "issued" Then
                SB.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "Issued<b></Font></td>")
            ElseIf sVal = "unitretqty" Then
                SB.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "UnitRetQty<b></Font></td>")
            ElseIf sVal = "exorshort" Then
                SB.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Excess/Short</b></Font></td>")
            ElseIf sVal = "excessavail" Then
                SB.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Excess/Avail</b></Font></td>")
            ElseIf sVal = "balance" Then
                SB.Append("<td align = center  WIDTH = 60 ><b>" & HtmlFont & "Balance<b></Font></td>")
            ElseIf sVal = "unit" Then
                SB.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Unit</b></Font></td>")
            ElseIf sVal = "availphystock" Then
                SB.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Avail Phy Stock</b></Font></td>")
            ElseIf sVal = "excessstock" Then
                SB.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Excess Stock</b></Font></td>")
            ElseIf sVal = "actorderqty" Then
                SB.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Act Ord Qty</b></Font></td>")
            ElseIf sVal = "toorderqty" Then
                SB.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "To Order Qty</b></Font></td>")
            ElseIf sVal = "remarks" Then
                SB.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Remarks</b></Font></td>")
            End If
        Next
        ' The three optional columns always come after the DataSet columns, in the order PoDate,
        ' DelDate, Supplier. The body appends them in the same order.
        If InStr(Fields, "PoNo_Date") > 0 Then
            SB.Append("<td align = center WIDTH  = 70 ><B>" & HtmlFont & "PoDate</B></Font></td>")
        End If
        If InStr(Fields, "DelDate") > 0 Then
            SB.Append("<td align = center  WIDTH  = 70><B>" & HtmlFont & "DelDate</B></Font></td>")
        End If

        If InStr(Fields, "Supplier") > 0 Then
            SB.Append("<td align = center WIDHT = 120><B>" & HtmlFont & "Supplier</B></Font></td>")
        End If
        SB.Append("</tr>")
        For I = 0 To DS.Tables(0).Rows.Count - 1
            DRow = DS.Tables(0).Rows(I)
            SB.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            ' Each row repeats the header's column walk, with the same name tests and in the same
            ' order, so each row has one cell per header cell.
            For J = 0 To DS.Tables(0).Columns.Count - 1
                sVal = LCase(DS.Tables(0).Columns(J).ColumnName)
                If sVal = "ipono" Then
                    ' A text value equal to the previous row's value is replaced by a blank, which
                    ' groups runs visually. For example, IpoNo values 101, 101, 102 print as 101,
                    ' blank, 102. Setting NoSuppress forces every value to print. IIf evaluates
                    ' both arms, so DRow("IpoNo") is read either way.
                    SB.Append("<td align = left >" & HtmlFont & IIf(PrevIpoNo <> DRow("IpoNo") Or NoSuppress, DRow("IpoNo"), "&nbsp;") & "<b></Font></td>")
                    ' The previous value is updated after every row, whether or not the value was
                    ' blanked, so suppression compares consecutive rows.
                    PrevIpoNo = DRow("IpoNo")

                ElseIf sVal = "orderno" Then

                    SB.Append("<td align = left >&nbsp;" & HtmlFont & IIf(PrevOrderNo <> DRow("orderno") Or NoSuppress, DRow("orderno"), " ") & "<b></Font></td>")
                    PrevOrderNo = DRow("orderno")
                ElseIf sVal = "style" Then
                    ' This uses the same txtStyle.Tag test as the header, so a hidden Style column
                    ' emits no body cell either.
                    If Val(txtStyle.Tag) = 0 Then
                        SB.Append("<td align = center >&nbsp;" & HtmlFont & IIf(PrevStyle <> DRow("style") Or NoSuppress, DRow("style"), " ") & "<b></Font></td>")
                    End If
                    ' PrevStyle is only tracked while the column is shown.
                    If Val(txtStyle.Tag) = 0 Then
                        PrevStyle = DRow("style")
                    End If
                ElseIf sVal = "artno" Then
                    SB.Append("<td align = left >&nbsp;" & HtmlFont & IIf(PrevArtNo <> DRow("artno") Or NoSuppress, DRow("artno"), " ") & "<b></Font></td>")
                    PrevArtNo = DRow("artno")
                ElseIf sVal = "description" Then
                    SB.Append("<td align = left >&nbsp;" & HtmlFont & IIf(PrevDescription <> DRow("description") Or NoSuppress, DRow("description"), " ") & "<b></Font></td>")
                    PrevDescription = DRow("description")
                ElseIf sVal = "itcolor" Then
                    SB.Append("<td align = left >&nbsp;" & HtmlFont & IIf(PrevItColor <> DRow("itcolor") Or NoSuppress, DRow("itcolor"), " ") & "<b></Font></td>")
                    PrevItColor = DRow("itcolor")
                ElseIf sVal = "itsize" Then
                    SB.Append("<td align = left >&nbsp;" & HtmlFont & IIf(PrevItSize <> DRow("itsize") Or NoSuppress, DRow("itsize"), " ") & "<b></Font></td>")
                    PrevItSize = DRow("itsize")
                ElseIf sVal = "itstyle" Then
                    SB.Append("<td align = left >&nbsp;" & HtmlFont & IIf(PrevItStyle <> DRow("itstyle") Or NoSuppress, DRow("itstyle"), " ") & "<b></Font></td>")
                    PrevItStyle = DRow("itstyle")
                ElseIf sVal = "itemcode" Then
                    SB.Append("<td >&nbsp;" & HtmlFont & IIf(PrevItemCode <> DRow("itemcode") Or NoSuppress, DRow("itemcode"), " ") & "<b></Font></td>")
                    PrevItemCode = DRow("itemcode")
                ElseIf sVal = "garqty" Then
                    ' Quantity columns are written as stored, right-aligned, with no suppression,
                    ' so every row shows its own figures.
                    SB.Append("<td align = right >" & HtmlFont & DRow("garqty") & "<b></Font></td>")
                ElseIf sVal = "cons" Then
                    ' Cons is converted with Val, rounded to two places, then formatted. For
                    ' example, 0.456 becomes 0.46 and 3 becomes 3.00.
                    SB.Append("<td align = right >" & HtmlFont & Format(Math.Round(Val(DRow("cons")), 2), "#0.00") & "<b></Font></td>")
                ElseIf sVal = "estimate" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("estimate") & "<b></Font></td>")
                ElseIf sVal = "ordered" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("ordered") & "<b></Font></td>")
                ElseIf sVal = "received" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("received") & "<b></Font></td>")
                ElseIf sVal = "balqty" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("balqty") & "<b></Font></td>")
                ElseIf sVal = "excessqty" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("excessqty") & "<b></Font></td>")
                ElseIf sVal = "excessper" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("excessper") & "<b></Font></td>")
                ElseIf sVal = "reject" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("reject") & "<b></Font></td>")
                ElseIf sVal = "shortage" Then
                    ' The cell value is fetched by name through the DataRow indexer, which ignores
                    ' case.
                    SB.Append("<td align = right >" & HtmlFont & DRow("Shortage") & "<b></Font></td>")
                ElseIf sVal = "qcpass" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("qcpass") & "<b></Font></td>")
                ElseIf sVal = "issued" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("issued") & "<b></Font></td>")
                ElseIf sVal = "unitretqty" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("unitretQty") & "<b></Font></td>")
                ElseIf sVal = "exorshort" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("ExorShort") & "<b></Font></td>")
                ElseIf sVal = "excessavail" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("excessavail") & "<b></Font></td>")
                ElseIf sVal = "balance" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("balance") & "<b></Font></td>")
                ElseIf sVal = "unit" Then
                    SB.Append("<td align = right >&nbsp;" & HtmlFont & DRow("unit") & "<b></Font></td>")
                ElseIf sVal = "availphystock" Then
                    SB.Append("<td align = right >" & HtmlFont & DRow("availphystock") & "<b></Font></td>")
                ElseIf sVal = "excessstock" Then
                    SB.Append("<td align = right >&nbsp;" & HtmlFont & DRow("excessstock") & "<b></Font></td>")
                ElseIf sVal = "actorderqty" Then
                    SB.Append("<td align = right >&nbsp;" & HtmlFont & DRow("actorderqty") & "<b></Font></td>")
                ElseIf sVal = "toorderqty" Then
                    SB.Append("<td align = right >&nbsp;" & HtmlFont & DRow("toorderqty") & "<b></Font></td>")
                ElseIf sVal = "remarks" Then
                    ' Remarks are right-aligned like the numeric columns.
                    SB.Append("<td align = right >&nbsp;" & HtmlFont & DRow("remarks") & "<b></Font></td>")
                End If
            Next
            ' DRow is cleared here. The PO lookup below reads the current row again through
            ' DS.Tables(0).Rows(I).
            DRow = Nothing

            ' If there is no PO DataSet, no table in it, or no matching row, each selected
            ' trailing column gets an "X" cell instead. This keeps every body row the same width
            ' as the header.
            If PoNoDs IsNot Nothing Then
                If PoNoDs.Tables.Count > 0 Then
                    ' The match key depends on the report grouping. Index 5 matches on style and
                    ' description, index 6 on description only, and all other indexes also require
                    ' the same IpoNo.
                    If cmbWise.SelectedIndex = 5 Then
                        ' Single quotes in the text values are doubled so the filter expression
                        ' passed to DataTable.Select stays a valid string literal.
                        PoNoRows = PoNoDs.Tables(0).Select(" style = '" & DS.Tables(0).Rows(I).Item("style").ToString.Replace("'", "''") & "' and Description = '" & DS.Tables(0).Rows(I).Item("Description").ToString.Replace("'", "''") & "'")
                    ElseIf cmbWise.SelectedIndex = 6 Then
                        PoNoRows = PoNoDs.Tables(0).Select(" Description = '" & DS.Tables(0).Rows(I).Item("Description").ToString.Replace("'", "''") & "'")
                    Else
                        PoNoRows = PoNoDs.Tables(0).Select(" Ipono = '" & DS.Tables(0).Rows(I).Item("IpoNo") & "' and Style = '" & DS.Tables(0).Rows(I).Item("style").ToString.Replace("'", "''") & "' and Description = '" & DS.Tables(0).Rows(I).Item("Description").ToString.Replace("'", "''") & "'")
                    End If

                    ' Only the first matching PO row is used, even when several match.
                    If PoNoRows.Length > 0 Then
                        If InStr(Fields, "PoNo_Date") > 0 Then
                            ' The condition ends in And False, so it is never true. The else
                            ' branch runs on every row, and the PO date is written even when it
                            ' repeats.
                            If LCase(PrevPoDate) = LCase(PoNoRows(0).Item("PoDate")) And False Then
                                SB.Append("<TD>" & HtmlFont & "&nbsp</font></td>")
                            Else
                                ' The date is inserted as the row object's string form, with no
                                ' date formatting applied here.
                                SB.Append("<TD>&nbsp;" & HtmlFont & PoNoRows(0).Item("PoDate") & "&nbsp</font></td>")
                                PrevPoDate = PoNoRows(0).Item("PoDate")
                            End If
                        End If
                        If InStr(Fields, "DelDate") > 0 Then
                            ' As with the PO date, the And False condition makes the else branch
                            ' run on every row.
                            If LCase(PrevDelDate) = LCase(PoNoRows(0).Item("DelDate")) And False Then
                                SB.Append("<TD>" & HtmlFont & "&nbsp</font></td>")
                            Else
                                SB.Append("<TD>&nbsp;" & HtmlFont & PoNoRows(0).Item("DelDate") & "&nbsp</font></td>")
                                PrevDelDate = PoNoRows(0).Item("DelDate")
                            End If
                        End If
                        If InStr(Fields, "Supplier") > 0 Then
                            ' As above, the supplier is written on every row.
                            If LCase(PrevSupplier) = LCase(PoNoRows(0).Item("Supplier")) And False Then
                                SB.Append("<TD>&nbsp;" & HtmlFont & "&nbsp</font></td>")
                            Else
                                ' Strings.Left keeps at most the first 15 characters of the
                                ' supplier name, which limits the cell width.
                                SB.Append("<TD>" & HtmlFont & Strings.Left(PoNoRows(0).Item("Supplier"), 15) & "&nbsp</font></td>")
                                PrevSupplier = PoNoRows(0).Item("Supplier")
                            End If
                        End If
                    Else
                        ' A PO table exists but no row matched this report row's key.
                        If InStr(Fields, "PoNo_Date") > 0 Then
                            SB.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                        End If
                        If InStr(Fields, "DelDate") > 0 Then
                            SB.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                        End If
                        If InStr(Fields, "Supplier") > 0 Then
                            SB.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                        End If
                    End If
                Else
                    ' The PO DataSet has no tables.
                    If InStr(Fields, "PoNo_Date") > 0 Then
                        SB.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                    End If
                    If InStr(Fields, "DelDate") > 0 Then
                        SB.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                    End If
                    If InStr(Fields, "Supplier") > 0 Then
                        SB.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                    End If
                End If
            Else
                ' No PO DataSet was passed at all.
                If InStr(Fields, "PoNo_Date") > 0 Then
                    SB.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                End If
                If InStr(Fields, "DelDate") > 0 Then
                    SB.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                End If
                If InStr(Fields, "Supplier") > 0 Then
                    SB.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                End If
            End If
            SB.Append("</TR>")

        Next
        ' The table and document are closed once after all rows. With no rows in DS, the result is
        ' a header-only table.
        SB.Append("</TABLE>")
        SB.Append("</Body></Html>")
        ' The whole report is built in memory and returned as one string for the caller to display
        ' or save.
        Return SB.ToString
    End Function
End Class
