' Builds the HTML output for the projected profit form. One routine turns a buyer's rows for one
' size set into a grid of quantities by size, with a total for each line and a footer of column
' totals. Two other routines fetch report datasets using the condition pair from GetCondition and
' stop with a message on empty or error results. The projected profit path renames and copies the
' data tables into a new DataSet and fills strHeader before passing them to
' ProjectedProfitReport_New. The booked order path renders HTML through PrintHtml and hands it to
' ShowRep, which saves it to a fixed file under the common application data folder and opens it in
' a new frmReports window.
Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns an empty builder when no row matches buyerid and sizes, and a complete table
    ''' otherwise. The sizes argument has two jobs: it is the exact value matched against the Sizes
    ''' column, and its comma-separated items become the size columns matched against ASize. Items
    ''' are used verbatim, so a space after a comma stays part of the size label and of the ASize it
    ''' must match.
    ''' </summary>
    Function GetSubTableString1CountryWise(ByVal tbl As DataTable, ByVal sizes As String, ByVal buyerid As Integer) As System.Text.StringBuilder
        Dim strhtml As New System.Text.StringBuilder("")
        Dim strSizes As String = sizes
        Dim strs As String() = strSizes.Split(",")

        Dim rows() As DataRow, tbRows() As DataRow
        Dim totalqtys() As Double
        Dim ColCnt As Integer, i As Integer
        Dim lastsize As Integer

        Dim oldord As Long
        Dim oldcolor As String
        Dim oldslno As Long
        Dim oldcon As Long
        Dim keystr As String
        Dim temp As String

        ' Single quotes are doubled because that is how a quote is escaped inside a string literal
        ' in a DataTable.Select filter expression.
        rows = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "'")
        If rows.Length > 0 Then
            strhtml.Append("<TABLE BORDER = 1 CELLSPACING = 0 BORDERCOLORLIGHT = gray BORDERCOLORDARK = white >")
            strhtml.Append("<TR bordercolordark=White  bordercolorlight=Gray>")

            ' ColCnt counts the optional descriptive columns that are present, except COLOR.
            ' Continuation lines use it to print matching blanks so their color and quantity cells
            ' line up under the headers.
            ColCnt = 0

            If tbl.Columns.Contains("COMPANY") Then
                strhtml.Append("<TD><B><font face=verdana size=2>COMPANY</font></B></TD>")
                ColCnt += 1
            End If

            If tbl.Columns.Contains("IPONO") Then
                strhtml.Append("<TD><B><font face=verdana size=2>IPONO</font></B></TD>")
                ColCnt += 1
            End If

            If tbl.Columns.Contains("ORDERNO") Then
                strhtml.Append("<TD><B><font face=verdana size=2>ORDERNO</font></B></TD>")
                ColCnt += 1
            End If

            If tbl.Columns.Contains("ORDERDT") Then
                strhtml.Append("<TD><B><font face=verdana size=2>ORDERDT</font></B></TD>")
                ColCnt += 1
            End If

            If tbl.Columns.Contains("BSHCODE") Then
                strhtml.Append("<TD><B><font face=verdana size=2>BUYER</font></B></TD>")
                ColCnt += 1
            End If

            If tbl.Columns.Contains("SEASON") Then
                strhtml.Append("<TD><B><font face=verdana size=2>SEASON</font></B></TD>")
                ColCnt += 1
            End If
            If tbl.Columns.Contains("STYLE") Then
                strhtml.Append("<TD><B><font face=verdana size=2>STYLE</font></B></TD>")
                ColCnt += 1
            End If
            If tbl.Columns.Contains("ARTNO") Then
                strhtml.Append("<TD><B><font face=verdana size=2>ARTNO</font></B></TD>")
                ColCnt += 1
            End If

            If tbl.Columns.Contains("GARMENT") Then
                strhtml.Append("<TD><B><font face=verdana size=2>GARMENT</font></B></TD>")
                ColCnt += 1
            End If

            If tbl.Columns.Contains("COUNTRY") Then
                strhtml.Append("<TD><B><font face=verdana size=2>COUNTRY</font></B></TD>")
                ColCnt += 1
            End If
            If tbl.Columns.Contains("DEST") Then
                strhtml.Append("<TD><B><font face=verdana size=2>DEST</font></B></TD>")
                ColCnt += 1
            End If
            If tbl.Columns.Contains("SHIPMODE") Then
                strhtml.Append("<TD><B><font face=verdana size=2>SHIPMODE</font></B></TD>")
                ColCnt += 1
            End If
            If tbl.Columns.Contains("UNIT") Then
                strhtml.Append("<TD><B><font face=verdana size=2>UNIT</font></B></TD>")
                ColCnt += 1
            End If

            If tbl.Columns.Contains("SHIPQTY") Then
                strhtml.Append("<TD><B><font face=verdana size=2>SHIPQTY</font></B></TD>")
                ColCnt += 1
            End If
            If tbl.Columns.Contains("CURR") Then
                strhtml.Append("<TD><B><font face=verdana size=2>CURR</font></B></TD>")
                ColCnt += 1
            End If
            If tbl.Columns.Contains("RATE") Then
                strhtml.Append("<TD><B><font face=verdana size=2>RATE</font></B></TD>")
                ColCnt += 1
            End If
            If tbl.Columns.Contains("SHIPDATE") Then
                strhtml.Append("<TD><B><font face=verdana size=2>SHIPDATE</font></B></TD>")
                ColCnt += 1
            End If
            If tbl.Columns.Contains("FACDELDT") Then
                strhtml.Append("<TD><B><font face=verdana size=2>FACDELDT</font></B></TD>")
                ColCnt += 1
            End If
            ' COLOR is left out of ColCnt because continuation lines still print the color value,
            ' unlike the other descriptive columns.
            If tbl.Columns.Contains("COLOR") Then
                strhtml.Append("<TD><B><font face=verdana size=2>COLOR</font></B></TD>")
            End If


            For Each temp In strs
                strhtml.Append("<TD align=Center><font face=verdana size=2><b>" & temp & "</b></font></TD>")
            Next
            ' An upper bound of strs.Length gives one slot more than there are sizes: slots 0 to
            ' n-1 hold the total for each size and the last slot holds the grand total. For
            ' example, "S,M,L" gives four slots, with slot 3 for the grand total.
            ReDim totalqtys(strs.Length)
            strhtml.Append("<TD align=Center><font face=verdana size=2><b>Total</b></font></TD>")
            strhtml.Append("</TR>")
            oldcolor = ""
            oldord = 0
            oldslno = 0
            oldcon = 0
            ' totstr holds the key of the last line printed in full. icon is the position of the
            ' Color column, and the key joins every column before it. Grouping therefore depends
            ' on the descriptive columns coming before Color in the table.
            Dim totstr As String = ""
            Dim icon As Integer = tbl.Columns.IndexOf("Color")
            For Each row As DataRow In rows
                ' A row is handled only when its order, color, order serial or con serial differs
                ' from the last handled row. Consecutive rows sharing all four, such as one row
                ' per size, are skipped because the size lookups below already fetch their
                ' quantities.
                If Val(row("OrderId")) <> oldord Or Trim(row("color")) <> Trim(oldcolor) Or Val(row("OrderSlno")) <> oldslno Or Trim(row("ConSlno")) <> Trim(oldcon) Then
                    keystr = ""
                    For i = 0 To icon - 1
                        keystr = keystr & Trim(row(i))
                    Next i

                    ' If the leading columns match the last full line, a continuation line is
                    ' printed with blank descriptive cells and only the color and quantities.
                    ' Otherwise all descriptive cells are written again.
                    If totstr <> keystr Then
                        strhtml.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                        If tbl.Columns.Contains("COMPANY") Then

                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("COMPANY")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("IPONO") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("IPONO")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("ORDERNO") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("ORDERNO")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("ORDERDT") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("ORDERDT")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("BSHCODE") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("BSHCODE")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("SEASON") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("SEASON")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("STYLE") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("STYLE")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("ARTNO") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("ARTNO")) & "&nbsp;</font></TD>")
                        End If

                        If tbl.Columns.Contains("GARMENT") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("GARMENT")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("COUNTRY") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("COUNTRY")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("DEST") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("DEST")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("SHIPMODE") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("SHIPMODE")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("UNIT") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("UNIT")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("SHIPQTY") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("SHIPQTY")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("CURR") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("CURR")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("RATE") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("RATE")) & "</font></TD>")
                        End If

                        If tbl.Columns.Contains("SHIPDATE") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("SHIPDATE")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("FACDELDT") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("FACDELDT")) & "</font></TD>")
                        End If
                        If tbl.Columns.Contains("COLOR") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("COLOR")) & "</font></TD>")
                        End If

                        ' Despite its name, totrate adds up the quantities across all sizes for
                        ' this line; no rate is involved.
                        Dim totrate As Double = 0
                        For i = 0 To strs.Length - 1
                            ' Each size cell runs its own Select over the whole table, narrowed to
                            ' the same buyer, size set, size, color, order, order serial and con
                            ' serial. Only the first match's OrderAQty is used, and Val turns
                            ' non-numeric text into 0. This costs one table scan per size for
                            ' every printed line.
                            tbRows = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "' and ASize='" & Replace(strs(i), "'", "''") & "' and Color='" & Replace(Trim(row("COLOR")), "'", "''") & "' and OrderID=" & Val(row("OrderID")).ToString & " and OrderSlno=" & Val(row("OrderSlno")).ToString & " and ConSlno=" & Val(row("ConSlno")).ToString)
                            If tbRows.Length > 0 Then
                                strhtml.Append("<TD align=Right><font face=verdana size=2>" & Val(tbRows(0)("OrderAQty")).ToString & "</font></TD>")
                                totrate += Val(tbRows(0)("OrderAQty"))
                                totalqtys(i) += Val(tbRows(0)("OrderAQty"))
                                lastsize = i


                            Else
                                ' A size with no matching row prints 0 and adds nothing to the
                                ' line or column totals.
                                strhtml.Append("<TD align=Right><font face=verdana size=2>" & 0 & "</font></TD>")
                                totrate += 0
                                totalqtys(i) += 0
                                lastsize = i
                            End If
                        Next
                        strhtml.Append("<TD align=Right><font face=verdana size=2>" & totrate.ToString & "</font></TD>")
                        ' After the loop, lastsize is strs.Length-1, so this adds the line total
                        ' to the grand total slot. Example with S,M,L: S=10, no M row, L=5 prints
                        ' 10, 0, 5 and 15, and adds 10, 0, 5 and 15 to the four slots.
                        totalqtys(lastsize + 1) += totrate
                        strhtml.Append("</TR>")
                        oldord = Val(row("OrderId"))
                        oldcolor = Trim(row("color"))
                        ' The key is rebuilt from this row, so following rows with the same
                        ' leading columns print as continuation lines.
                        totstr = ""
                        For i = 0 To icon - 1
                            totstr = totstr & Trim(row(i))
                        Next i
                    Else

                        strhtml.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                        ' One blank cell is printed for each counted column, so the color and
                        ' quantity cells sit under the same headers as on full lines.
                        For i = 1 To ColCnt
                            strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
                        Next
                        If tbl.Columns.Contains("COLOR") Then
                            strhtml.Append("<TD><font face=verdana size=2>" & Trim(row("COLOR")) & "</font></TD>")
                        End If
                        Dim totrate As Double = 0
                        Dim ok As Integer
                        ' Works the same way as the full-line lookup above, so the column totals
                        ' and the grand total include continuation lines.
                        For i = 0 To strs.Length - 1
                            tbRows = tbl.Select("buyerID=" & buyerid.ToString & " and Sizes='" & Replace(sizes, "'", "''") & "' and ASize='" & Replace(strs(i), "'", "''") & "' and Color='" & Replace(Trim(row("COLOR")), "'", "''") & "' and OrderID=" & Val(row("OrderID")).ToString & " and OrderSlno=" & Val(row("OrderSlno")).ToString & " and ConSlno=" & Val(row("ConSlno")).ToString)
                            If tbRows.Length > 0 Then
                                strhtml.Append("<TD align=Right><font face=verdana size=2>" & Val(tbRows(0)("OrderAQty")).ToString & "</font></TD>")
                                totrate += Val(tbRows(0)("OrderAQty"))
                                totalqtys(i) += Val(tbRows(0)("OrderAQty"))
                                ok = i
                            Else
                                strhtml.Append("<TD align=Right><font face=verdana size=2>" & 0 & "</font></TD>")
                                ok = i
                            End If
                        Next
                        strhtml.Append("<TD align=Right><font face=verdana size=2>" & totrate.ToString & "</font></TD>")
                        ' ok plays the same role as lastsize: it ends at the last size index, so
                        ' this adds the line total to the grand total slot.
                        totalqtys(ok + 1) += totrate
                        strhtml.Append("</TR>")
                    End If

                    ' These are updated in both branches, so the next row's change test compares
                    ' against this row.
                    oldord = Val(row("OrderId"))
                    oldcolor = Trim(row("color"))
                    oldslno = Val(row("OrderSlno"))
                    oldcon = Val(row("ConSlno"))

                End If
            Next

            ' The footer prints one blank for every optional column, including COLOR, which
            ' matches the header cells placed before the size columns.
            strhtml.Append("<TR bordercolordark=White  bordercolorlight=Gray>")

            If tbl.Columns.Contains("COMPANY") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If

            If tbl.Columns.Contains("IPONO") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If

            If tbl.Columns.Contains("ORDERNO") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If

            If tbl.Columns.Contains("ORDERDT") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If

            If tbl.Columns.Contains("BSHCODE") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If

            If tbl.Columns.Contains("SEASON") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If

            If tbl.Columns.Contains("STYLE") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If

            If tbl.Columns.Contains("ARTNO") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If

            If tbl.Columns.Contains("GARMENT") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If

            If tbl.Columns.Contains("COUNTRY") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("DEST") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("SHIPMODE") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("UNIT") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("SHIPQTY") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("CURR") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("RATE") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("SHIPDATE") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("FACDELDT") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If
            If tbl.Columns.Contains("COLOR") Then
                strhtml.Append("<TD><font face=verdana size=2>&nbsp;</font></TD>")
            End If

            ' Prints each size total and then the grand total, in the same order as the size
            ' headers and the Total header.
            For Each qty As Double In totalqtys
                strhtml.Append("<TD align=Right><font face=verdana size=2><b>" & qty.ToString & "</B></font></TD>")
            Next
            strhtml.Append("</TR></TABLE>")
        End If

        Return strhtml
    End Function
    ''' <summary>
    ''' Reads the filter text boxes for the report header and fetches data through
    ''' GetProjectedProfitDS, using the first two entries of the array that GetCondition("O.")
    ''' returns. It stops with a message when there are no tables, when there is an Error table, or
    ''' when the first table is empty.
    ''' </summary>
    Private Function ProjectedProfitReport()

        Dim strCon(), temp As String
        Dim dsRep As DataSet
        Dim compname As String, buyername As String

        Dim bgroupname As String
        Dim season As String, style As String, garment As String

        Try

            dsRep = New DataSet
            compname = Trim(Me.txtCompany.Text)
            buyername = Trim(Me.txtBuyer.Text)
            bgroupname = Trim(Me.txtBGroup.Text)
            season = Trim(Me.txtSeason.Text)
            style = Trim(Me.txtStyle.Text)
            garment = Trim(Me.txtGarment.Text)

            strCon = GetCondition("O.")
            dsRep = GetProjectedProfitDS(strCon(0), strCon(1))

            ' GrdDetails is cleared on both no-record paths but not on the error path.
            If dsRep.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Me.GrdDetails.MaxRows = 0
                Exit Function
            End If

            ' An Error table carries the failure text in the Message column of its first row.
            If dsRep.Tables.Contains("Error") Then
                MsgBox(dsRep.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If

            If dsRep.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Me.GrdDetails.MaxRows = 0
                Exit Function
            End If

            ' Expects the tables to come in pairs: each data table at an even index is followed by
            ' a table whose first cell holds its name. With four tables, tables 0 and 2 are named
            ' from tables 1 and 3, and dsNew gets two tables. An odd count makes Tables(i+1)
            ' throw, and the Catch below reports it.
            Dim dsNew As New DataSet
            For i As Integer = 0 To dsRep.Tables.Count - 1 Step 2
                dsRep.Tables(i).TableName = Trim(CStr(dsRep.Tables(i + 1).Rows(0).Item(0)))
                ' The table is copied because a DataTable that already belongs to dsRep cannot be
                ' added to a second DataSet.
                dsNew.Tables.Add(dsRep.Tables(i).Copy)
            Next
            ' strHeader is a class-level array. ReDim(7) gives eight slots: slot 0 names the
            ' report, slots 1 to 6 hold the trimmed filter text, and slot 7 stays Nothing.
            ReDim strHeader(7)
            strHeader(0) = "ProjectedProfitReport"
            strHeader(1) = compname
            strHeader(2) = buyername
            strHeader(3) = bgroupname
            strHeader(4) = season
            strHeader(5) = style
            strHeader(6) = garment

            ProjectedProfitReport_New(dsNew)
        Catch ex As Exception
            ' Any exception, including one from the dataset fetch or from table pairing, ends here
            ' with its message added after the fixed text.
            MsgBox("Unable to prepare document." & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
        Exit Function
    End Function
    ''' <summary>
    ''' Performs the same empty and error checks as the projected profit path but does not clear the
    ''' grid. It passes the whole dataset and the condition array to PrintHtml and shows the
    ''' resulting HTML through ShowRep.
    ''' </summary>
    Private Function BookedOrderReport()

        Dim strCon() As String
        Dim dsRep As DataSet, strhtml As String

        Try

            dsRep = New DataSet
            strCon = GetCondition("O.")
            dsRep = GetBookedDS(strCon(0), strCon(1))

            If dsRep.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
            If dsRep.Tables.Contains("Error") Then
                MsgBox(dsRep.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If

            If dsRep.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If

            strhtml = PrintHtml(dsRep, strCon)
            ShowRep(strhtml)
        Catch ex As Exception
            MsgBox("Unable to prepare document." & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Function
    ''' <summary>
    ''' Writes the HTML to one shared file, Report.html, in the common application data folder and
    ''' opens a new frmReports window on it. Each report replaces the file that earlier windows
    ''' loaded.
    ''' </summary>
    Private Function ShowRep(ByVal Html As String)
        ' Dir returns an empty string when the file is absent, so Kill runs only on an existing
        ' file. FileMode.Create would also truncate an existing file.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
            Kill(Application.CommonAppDataPath & "\Report.html")

        End If
        Dim fs As New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
        ' StreamWriter writes UTF-8 by default. Closing it also closes fs, so the later fs.Close
        ' has no further effect.
        Dim sw As New System.IO.StreamWriter(fs)

        sw.Write(Html)
        sw.Close()
        fs.Close()

        Dim repfrm As New frmReports
        ' Navigates the window's WebControl to the file path that was just written, so the page
        ' shown is whatever that file held at load time.
        repfrm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        ' Show is non-modal and returns immediately, so each call leaves another report window
        ' open.
        repfrm.Show()
    End Function

End Class
