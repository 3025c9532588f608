Partial Public Class FrmOrderStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills grdDetails from DS's "First" table, one grid row per row in First. Each row's fabric
    ''' purchase details come from the "Second" table, which is matched on ipono, style and
    ''' fabcolor. Rows are grouped by job number. Within a group, repeated values are blanked after
    ''' the group's first row so that only changes show. The column positions come from Columns(),
    ''' and COLJOBNO must be 1 so that the job case sets PreDataLoaded before the later columns of
    ''' the same row read it.
    ''' </summary>
    Private Function LoadFabricOrder()
        Dim PREVJOBNO As Integer
        Dim PREVCOLOR, PREVPODATE As String
        Dim DelDt As Date
        Dim PODate As Date
        Dim PREVSTYLE As String
        Dim PREVBUYER, PREVORDERTYPE, PREVORDERNO, PREVSHIPDT, PREVSUPPLIER As String
        Dim DR() As DataRow
        ' Starting True makes row 1 count as the start of a group. On row 1 the job number equals
        ' the seeded PREVJOBNO, so no branch of the job case resets this flag.
        Dim PreDataLoaded As Boolean = True

        With grdDetails
            ' The sum leaves out three of Second's columns. With 14 columns in First and 6 in
            ' Second, the grid gets 17 columns.
            .MaxCols = DS.Tables("First").Columns.Count + DS.Tables("Second").Columns.Count - 3
            .MaxRows = DS.Tables("First").Rows.Count
            ' Keeps the first three columns in view while scrolling sideways.
            .ColsFrozen = 3

            Dim V As Object
            Dim lci, lcf, i As Integer
            Dim X As Exception

            lci = 1
            lcf = DS.Tables("First").Columns.Count
            For i = lci To lcf

                .Col = i
                .Row = 0
                ' LCase makes the match ignore case, so a column named "Stat" or "STAT" also gets
                ' the "% " prefix.
                If LCase(DS.Tables("First").Columns(i - 1).ColumnName) = "stat" Then
                    .Text = "% " & DS.Tables("First").Columns(i - 1).ColumnName
                Else
                    .Text = DS.Tables("First").Columns(i - 1).ColumnName
                End If
            Next

            ' Second's headers continue right after First's, starting at index 0 of Second. For
            ' example, grid column 15 with 14 columns in First reads Second.Columns(0).
            lci = DS.Tables("First").Columns.Count + 1
            lcf = DS.Tables("First").Columns.Count + DS.Tables("Second").Columns.Count - 3

            For i = lci To lcf
                .Col = i
                .Row = 0
                ' An exception while writing a header is caught and ignored, and that header cell
                ' keeps whatever it held before.
                Try
                    .Text = DS.Tables("Second").Columns(i - DS.Tables("First").Columns.Count - 1).ColumnName
                Catch X
                End Try
            Next

            Dim Rowlci, Rowlcf, Rowi As Integer
            Dim Clci, Clcf, Clcj As Integer
            Rowlci = 1
            Rowlcf = DS.Tables("First").Rows.Count

            For Rowi = Rowlci To Rowlcf
                Clci = 1
                Clcf = DS.Tables("First").Columns.Count

                ' Columns are read 1-based in the grid but 0-based in the DataTable, hence the -1
                ' offsets.
                For Clcj = Clci To Clcf
                    .Col = Clcj
                    .Row = Rowi
                    V = DS.Tables("First").Rows(Rowi - 1).Item(Clcj - 1)
                    ' The previous-value trackers are seeded from row 1 itself, so row 1 compares
                    ' equal to them. It is still shown in full because PreDataLoaded is True.
                    If Rowi = 1 Then
                        Select Case Clcj
                            Case COLJOBNO
                                PREVJOBNO = Val(V)
                            Case COLBUYER
                                PREVBUYER = CStr(V)
                            Case COLORDERTYPE
                                PREVORDERTYPE = CStr(V)
                            Case COLORDERNO
                                PREVORDERNO = CStr(V)

                            Case COLSTYLE
                                PREVSTYLE = Trim(CStr(V))
                            Case COLFABCOLOR
                                PREVCOLOR = Trim(CStr(V))
                            Case COLSHIPDT
                                PREVSHIPDT = Trim(CStr(V))
                        End Select
                    End If
                    Select Case Clcj
                        Case COLSTATUS
                            .set_ColWidth(COLSTATUS, 5)
                            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                            .Text = Val(Format(Val(V), "#0.00"))
                            .ForeColor = System.Drawing.Color.White

                            ' Case ranges are tested in order, so a boundary value goes to the
                            ' first band that holds it: exactly 80 is green, exactly 50 is yellow
                            ' and exactly 30 is blue. Anything under 30 or over 100 is red. The
                            ' band uses the unrounded value, so 79.999 displays as 80 but is
                            ' coloured yellow.
                            Select Case Val(V)
                                Case 80 To 100
                                    .BackColor = System.Drawing.Color.Green
                                Case 50 To 80
                                    .BackColor = System.Drawing.Color.Yellow
                                    .ForeColor = System.Drawing.Color.Black
                                Case 30 To 50
                                    .BackColor = System.Drawing.Color.MediumBlue
                                Case Else
                                    .BackColor = System.Drawing.Color.Red
                            End Select
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                        ' A job number that differs from the one above opens a new group and sets
                        ' PreDataLoaded. A repeat on a later row blanks the cell and clears the
                        ' flag, which lets the later columns of this row blank their own repeats.
                        Case COLJOBNO
                            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                            .TypeNumberDecPlaces = 0
                            .BackColor = System.Drawing.Color.LightBlue
                            .Text = Val(V)
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                            If Val(V) <> PREVJOBNO Then
                                .ForeColor = System.Drawing.Color.Black
                                PreDataLoaded = True
                            ElseIf Rowi > 1 Then

                                .Text = ""
                                PreDataLoaded = False
                            Else
                                .ForeColor = System.Drawing.Color.Black
                            End If
                            PREVJOBNO = Val(V)
                            ' Single quotes in the lookup values are doubled so they stay literal
                            ' inside the DataTable.Select filter. Only the first match, DR(0), is
                            ' used.
                            DR = DS.Tables("Second").Select("IpoNo = '" & Replace(DS.Tables("First").Rows(Rowi - 1).Item("ipono").ToString, "'", "''") & "' and Style = '" & Replace(DS.Tables("First").Rows(Rowi - 1).Item("style").ToString, "'", "''") & "' and Color = '" & Replace(DS.Tables("First").Rows(Rowi - 1).Item("fabcolor").ToString, "'", "''") & "'")

                            If DR.Length > 0 Then
                                ' Each purchase field is shown at the start of a job group, or
                                ' when it differs from the value written on the row above.
                                ' Otherwise the cell is blanked. These branches move .Col away
                                ' from COLJOBNO, and the loop's next pass sets .Col again.
                                If PreDataLoaded Or PREVPODATE <> DR(0).Item("PoNo_Date") Then
                                    .Col = COLPODATE
                                    .set_ColWidth(COLPODATE, 14)
                                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                                    .Text = DR(0).Item("PoNo_Date")
                                Else
                                    .Col = COLPODATE
                                    .Text = ""
                                End If

                                If PreDataLoaded Or DelDt <> DR(0).Item("DelDate") Then
                                    .Col = COLDELDATE
                                    .set_ColWidth(COLDELDATE, 9)
                                    .CellType = FPSpread.CellTypeConstants.CellTypeDate
                                    .TypeDateFormat = FPSpread.TypeDateFormatConstants.TypeDateFormatDDMMYY
                                    .TypeDateSeparator = 47
                                    .Text = DR(0).Item("DelDate").toshortdatestring
                                Else
                                    .Col = COLDELDATE
                                    .Text = ""
                                End If
                                If PreDataLoaded Or PREVSUPPLIER <> DR(0).Item("Supplier") Then
                                    .Col = COLSUPPLIER
                                    .set_ColWidth(COLSUPPLIER, 16)
                                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                                    .Text = DR(0).Item("Supplier")
                                Else
                                    .Col = COLSUPPLIER
                                    .Text = ""
                                End If
                                ' These values become the comparison base for the next row's
                                ' purchase fields, whether or not they were shown here.
                                PREVPODATE = DR(0).Item("PoNo_Date")
                                DelDt = DR(0).Item("DelDate")
                                PREVSUPPLIER = DR(0).Item("Supplier")
                            Else
                                ' With no matching Second row, all three purchase cells show "X".
                                .Col = COLPODATE
                                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                                .Text = "X"
                                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                                .Col = COLDELDATE
                                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                                .Text = "X"
                                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                                .Col = COLSUPPLIER
                                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText

                                .Text = "X"
                                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                                ' The trackers are reset to fixed marker values. A later matched
                                ' row then differs from them and shows its purchase data even
                                ' inside the same job group.
                                PODate = CDate("01/01/1900")
                                PREVPODATE = PODate.ToShortDateString
                                DelDt = CDate("01/01/1900")
                                PREVSUPPLIER = "XXXXXX"
                            End If

                        ' Buyer, order type, order number, style, fabric colour and ship date
                        ' follow one pattern. The value is shown if it changed or a job group
                        ' starts here, and blanked only when it repeats within the same group
                        ' after the first row.
                        Case COLBUYER

                            .set_ColWidth(COLBUYER, 14)
                            .BackColor = System.Drawing.Color.Lavender
                            .Text = Trim(V.ToString)
                            If Trim(CStr(V)) <> PREVBUYER Then
                                .ForeColor = System.Drawing.Color.Black
                            ElseIf PreDataLoaded Then
                                .ForeColor = System.Drawing.Color.Black
                            ElseIf Rowi > 1 Then
                                .Text = ""
                            Else
                                .ForeColor = System.Drawing.Color.Black
                            End If
                            PREVBUYER = Trim(CStr(V))

                        Case COLORDERTYPE
                            .set_ColWidth(COLBUYER, 6)
                            .BackColor = System.Drawing.Color.Lavender
                            .Text = Trim(V.ToString)
                            If Trim(CStr(V)) <> PREVORDERTYPE Then
                                .ForeColor = System.Drawing.Color.Black
                            ElseIf PreDataLoaded Then
                                .ForeColor = System.Drawing.Color.Black
                            ElseIf Rowi > 1 Then
                                .Text = ""
                            Else
                                .ForeColor = System.Drawing.Color.Black
                            End If
                            PREVORDERTYPE = Trim(CStr(V))
                        ' Quantities are shown as whole numbers. Val turns a null or non-numeric
                        ' value into 0.
                        Case COLGARQTY
                            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                            .TypeNumberDecPlaces = 0
                            .Text = Val(V)
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                        ' Consumption keeps three decimals, so 1.2345 is displayed as 1.235.
                        Case COLCONS
                            .set_ColWidth(COLCONS, 4)
                            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                            .TypeNumberDecPlaces = 3
                            .Text = Val(V)
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                        Case COLORDERNO
                            .BackColor = System.Drawing.Color.Lavender
                            .TypeNumberDecPlaces = 0
                            .Text = Trim(V.ToString)
                            If Trim(CStr(V)) <> PREVORDERNO Then
                                .ForeColor = System.Drawing.Color.Black
                            ElseIf PreDataLoaded Then
                                .ForeColor = System.Drawing.Color.Black
                            ElseIf Rowi > 1 Then
                                .Text = ""
                            Else
                                .ForeColor = System.Drawing.Color.Black
                            End If
                            PREVORDERNO = Trim(CStr(V))
                        Case COLSTYLE
                            .BackColor = System.Drawing.Color.Lavender
                            .Text = Trim(V.ToString)
                            If Trim(V.ToString) <> PREVSTYLE Then
                                .ForeColor = System.Drawing.Color.Black
                            ElseIf PreDataLoaded Then
                                .ForeColor = System.Drawing.Color.Black
                            ElseIf Rowi > 1 Then
                                .Text = ""
                            Else
                                .ForeColor = System.Drawing.Color.Black
                            End If
                            PREVSTYLE = Trim(V.ToString)
                        Case COLFABCOLOR
                            .BackColor = System.Drawing.Color.Lavender
                            .Text = Trim(V.ToString)
                            If Trim(V.ToString) <> PREVCOLOR Then
                                .ForeColor = System.Drawing.Color.Red
                            ElseIf PreDataLoaded Then
                                .ForeColor = System.Drawing.Color.Red
                            ElseIf Rowi > 1 Then
                                .Text = ""
                            Else
                                .ForeColor = System.Drawing.Color.Red
                            End If
                            PREVCOLOR = Trim(V.ToString)
                        ' The display uses the short date form, but the repeat check compares the
                        ' raw trimmed text of the value, so two values are equal only if their
                        ' text matches exactly.
                        Case COLSHIPDT
                            .set_ColWidth(COLSHIPDT, 9)
                            .FontBold = True
                            .CellType = FPSpread.CellTypeConstants.CellTypeDate
                            .TypeDateFormat = FPSpread.TypeDateFormatConstants.TypeDateFormatDDMMYY
                            .TypeDateSeparator = 47
                            .Text = CDate(V).ToShortDateString
                            If Trim(V.ToString) <> PREVSHIPDT Then
                                .ForeColor = System.Drawing.Color.Blue
                            ElseIf PreDataLoaded Then
                                .ForeColor = System.Drawing.Color.Blue
                            ElseIf Rowi > 1 Then
                                .Text = ""
                            Else
                                .Text = Trim(CStr(V))
                                .ForeColor = System.Drawing.Color.Blue
                            End If
                            PREVSHIPDT = Trim(V.ToString)
                        Case COLLEADDAYS
                            .set_ColWidth(COLLEADDAYS, 4)
                            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                            .Text = Val(V)
                            .ForeColor = System.Drawing.Color.Red
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                        Case COLAVAILDAYS
                            .set_ColWidth(COLAVAILDAYS, 4)
                            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                            .Text = Val(V)
                            .ForeColor = System.Drawing.Color.Blue
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                        ' Every column without its own case, such as the estimate, ordered and
                        ' received columns, is shown as a number with two decimals.
                        Case Else
                            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                            .TypeNumberDecPlaces = 2
                            .Text = Val(V)
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                    End Select
                Next
            Next
        End With

    End Function

    ''' <summary>
    ''' Runs a booked-orders query through the web service and returns its DataSet. Sel is pasted in
    ''' front of the computed columns, so it must be empty or end with a comma. cond follows "where
    ''' 1=1", so it must be empty or start with a connective such as " and ".
    ''' </summary>
    Private Function GetBookDS(ByVal cond As String, ByVal Sel As String) As Object

        Dim DSTemp As New DataSet
        Dim ServiceCT As New WovenServ.WovenService
        Dim Query As String
        ' Balance is never negative: qty 100 and shipqty 120 give 0. Status is Full when shipqty
        ' is at least qty. It is Short when the order is under-shipped and closed = 'Y', and
        ' Partial when under-shipped with some shipment and closed = 'N'. Every other case, such
        ' as shipqty 0 and closed 'N', gives Nil.
        Query = " Select " & Sel & " case when((qty-shipqty)>0) then (qty-shipqty) else 0 end as Balance,case when (shipqty >= qty) then 'Full' when ((shipqty < qty ) and closed = 'Y') then 'Short' when ((shipqty < qty ) and shipqty > 0 and closed = 'N') then 'Partial' else 'Nil' end as Status,Convert(Numeric(18,2),(shipqty*Rate)) as Ship_Order_Value  from qrybookedorders as O " & " where 1=1 " & cond

        DSTemp = ServiceCT.ReturnDatasetFromQuery(Query)

        Return DSTemp
    End Function
    ''' <summary>
    ''' Builds the pending-orders query, runs it through ExecuteQuery, and turns the returned XML
    ''' back into a DataSet with GetBackDataSet. Sel and cond follow the same shape rules as in
    ''' GetBookDS.
    ''' </summary>
    Private Function GetPendDS(ByVal cond As String, ByVal Sel As String) As Object

        Dim DSTemp As New DataSet
        Dim ServiceCT As New WovenServ.WovenService
        Dim Query, XML As String

        ' This query has no "O" alias, so the "O." prefixes that callers put in cond are stripped.
        ' Any other "O." inside the text is removed too.
        cond = cond.Replace("O.", "")
        ' Perc is the unshipped share: qty 200 with Shipqty 150 gives 50 / 200 * 100 = 25.00.
        ' AvailDays counts days from today to Shipdt and is negative once the ship date has
        ' passed.
        Query = " Select " & Sel & " convert(decimal(9,2),(convert(decimal(9,2),(qty-Shipqty))/qty) * 100) as Perc,case when((qty-shipqty)>0) then (qty-shipqty) else 0 end as Balance,datediff(day,getdate(),Shipdt) as AvailDays " & " from qrybookedorders where 1=1 " & cond

        XML = ServiceCT.ExecuteQuery(Query).OuterXml
        DSTemp = GetBackDataSet(XML, "")
        Return DSTemp
    End Function

    Private Function GetFabricDS(ByVal cond As String, ByVal Type As String) As DataSet

        Dim DSTemp As New DataSet
        Dim DSTemp2 As New DataSet
        Dim ServiceCT As New WovenServ.WovenService
        Dim param1, param2 As New WovenServ.SqlParameter
        Dim Param() As WovenServ.SqlParameter
        Dim Query, XMl As String
        ' This is an empty "Second" table. It is added only when the procedure returned none, so
        ' later lookups by that name still find a table.
        Dim dt As New DataTable("Second")
        Dim i As Integer
        dt.Columns.Add("PoDate")
        dt.Columns.Add("DelDate")
        dt.Columns.Add("Supplier")
        dt.Columns.Add("ipono")
        dt.Columns.Add("style")
        dt.Columns.Add("color")

        With param1
            .DbType = WovenServ.DbType.String
            .ParameterName = "@Cond"
            .Value = cond
        End With
        With param2
            .DbType = WovenServ.DbType.String
            .ParameterName = "@Type"
            .Value = Type
        End With
        ' ReDim with upper bound 1 gives exactly two slots, one for each parameter.
        ReDim Param(1)
        Param(0) = param1
        Param(1) = param2
        XMl = ServiceCT.FillDatasetFromProcedure("SH_OrderStatusFabric", Param).OuterXml
        DSTemp = GetBackDataSet(XMl, "")
        ' The tables are read two at a time. An even-indexed table carries the name in its first
        ' cell, and the odd table after it takes that name. For example, four tables [name
        ' "First", data, name "Second", data] become data tables 1 and 3 named First and Second.
        ' This requires an even table count and a row in every name table.
        For i = 0 To DSTemp.Tables.Count - 1 Step 2
            DSTemp.Tables(i + 1).TableName = DSTemp.Tables(i).Rows(0)(0)
        Next
        ' Without the name table, the fallback keeps the DataSet shape that callers expect.
        If Not DSTemp.Tables.Contains("Second") Then
            DSTemp.Tables.Add(dt)
        End If
        Return DSTemp
    End Function

    ''' <summary>
    ''' Escape closes the form from a form-level key press.
    ''' </summary>
    Private Sub FrmOrderStatus_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The grid raises its own key events, so Escape is handled here too when the grid has focus.
    ''' </summary>
    Private Sub grdDetails_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent
        If e.keyCode = Windows.Forms.Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Escape is also caught on key release, and whichever event fires first closes the form.
    ''' </summary>
    Private Sub grdDetails_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdDetails.KeyUpEvent
        If e.keyCode = Windows.Forms.Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub grdDetails_KeyPressEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyPressEvent) Handles grdDetails.KeyPressEvent

    End Sub

    Private Sub grdDetails_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_MouseUpEvent) Handles grdDetails.MouseUpEvent

    End Sub

    ''' <summary>
    ''' Reorders the rows by the column named in CmbItems, then redraws the grid.
    ''' </summary>
    Private Sub BtnAsc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAsc.Click
        Sort(SortOrder.ASC)
    End Sub
#Region "Utility Prcedures"

    ''' <summary>
    ''' Sorts DS's "First" table by the column named in CmbItems and rebuilds the grid with the
    ''' loader chosen by the form's Tag. BlockGrid is called with False before the work and True
    ''' after it.
    ''' </summary>
    Private Function Sort(ByVal Order As SortOrder)
        BlockGrid(grdDetails, False)
        Dim DR() As DataRow
        If Order = SortOrder.ASC Then
            ' An empty filter keeps every row. The selected item text is used directly as a sort
            ' column name, so it must match a column in First.
            DR = DS.Tables("First").Select("", CmbItems.SelectedItem.ToString & " ASC ")
        Else
            DR = DS.Tables("First").Select("", CmbItems.SelectedItem.ToString & " DESC ")
        End If
        Dim T As New DataTable
        Dim i As Integer
        ' Clone copies the schema but no rows. ImportRow then adds the rows in sorted order, which
        ' a plain DataTable keeps as its row order.
        T = DS.Tables("First").Clone
        ' If Select returns no rows, UBound is -1 and the loop does not run, which leaves First
        ' empty.
        For i = 0 To UBound(DR)
            T.ImportRow(DR(i))
        Next
        T.TableName = "First"
        ' The old table is removed before the new one is added, because the collection rejects a
        ' second table named "First". The new table keeps that name so that the loaders find it.
        DS.Tables.Remove("First")
        DS.Tables.Add(T)
        ' UCase makes the tag match ignore case. A tag other than BOR, POR or OFS reloads nothing,
        ' and the sorted table just waits for the next load.
        Select Case UCase(Me.Tag.ToString)
            Case "BOR"
                LoadBookedOrder()
            Case "POR"
                LoadPendingOrder()
            Case "OFS"
                LoadFabricOrder()
        End Select
        BlockGrid(grdDetails, True)
    End Function

    ''' <summary>
    ''' Reorders the rows by the CmbItems column, then redraws the grid.
    ''' </summary>
    Private Sub BtnDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDesc.Click
        Sort(SortOrder.DESC)
    End Sub

    ''' <summary>
    ''' Sets the 1-based grid positions that LoadFabricOrder matches against. Buyer, order type,
    ''' order number and consumption get 0, a position that the loop starting at column 1 never
    ''' reaches, so their cases there take no effect while this layout is used.
    ''' </summary>
    Private Function Columns()
        COLJOBNO = 1
        COLSTYLE = 2
        COLFABCOLOR = 3
        COLGARQTY = 4
        COLSHIPDT = 5
        COLESTIMATE = 6
        COLORDERED = 7
        COLRECIEVED = 8
        COLSTATUS = 9
        COLLEADDAYS = 10
        COLAVAILDAYS = 11
        COLPODATE = 12
        COLDELDATE = 13
        COLSUPPLIER = 14

        COLBUYER = 0
        COLORDERTYPE = 0
        COLORDERNO = 0
        COLCONS = 0
    End Function

#End Region


End Class
