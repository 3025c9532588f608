' Fills an FPSpread grid from a DataSet table, fetches the first row of a query as a flagged
' array, and turns an amount into words counted in lakhs and lower units, with paise. LoadGrid
' copies each row into grid cells according to each cell's type, and sends columns whose names end
' in underscores into cell tags instead of visible cells. RupeeInWord and figunit share
' module-level state such as words, bal, word1, word2 and word3. RupeeInWord must reset that state
' first, and figunit works only on the bal value left when it is called.
Imports FPSpread

Partial Public Module modCommon
    Public Function LoadGrid(ByVal DsGrid As DataSet, ByVal grd As AxFPSpread.AxvaSpread, Optional ByVal tblName As String = "") As Boolean
        Dim i As Integer
        Dim j As Integer

        ' An empty DataSet returns the default False without touching the grid; a table with no
        ' rows also falls through to False.
        If DsGrid.Tables.Count = 0 Then Exit Function
        ' tbl is an Object so that Tables() can be indexed either by the given name or by position
        ' 0 when no name is passed.
        Dim tbl As Object
        If Len(tblName) > 0 Then
            tbl = tblName
        Else
            tbl = 0
        End If

        Try
            With DsGrid
                If .Tables(tbl).Rows.Count() <> 0 Then
                    BlockGrid(grd, False)
                    ' Grid rows and columns are 1-based, so table row j goes to grid row j+1.
                    grd.MaxRows = DsGrid.Tables(tbl).Rows.Count
                    For j = 0 To DsGrid.Tables(tbl).Rows.Count() - 1
                        Dim TempColumn As Object = DsGrid.Tables(tbl).Rows(j)
                        ' tempi walks DataSet columns while i counts grid columns; they diverge
                        ' once tag columns are consumed, e.g. columns A, B_, C put A in grid
                        ' column 1 with B_ as its tag, and C in grid column 2.
                        Dim tempi As Integer = 0
                        i = 0
                        Do While tempi < DsGrid.Tables(tbl).Columns.Count
                            grd.Row = j + 1
                            grd.Col = i + 1
                            If grd.CellType = CellTypeConstants.CellTypeCheckBox Then
                                grd.Value = Val(TempColumn.Item(tempi).ToString())
                            ElseIf grd.CellType = CellTypeConstants.CellTypeComboBox Then
                                grd.Text = Trim(TempColumn.Item(tempi).ToString())
                            ElseIf (grd.CellType = CellTypeConstants.CellTypeFloat) Then
                                ' Decimal places outside 1 to 3 fall back to two-place formatting.
                                If grd.TypeNumberDecPlaces = 1 Then
                                    grd.Text = Format$(TempColumn.Item(tempi).ToString(), "#0.0")
                                ElseIf grd.TypeNumberDecPlaces = 2 Then
                                    grd.Text = Format$(TempColumn.Item(tempi).ToString(), "#0.00")
                                ElseIf grd.TypeNumberDecPlaces = 3 Then
                                    grd.Text = Format$(TempColumn.Item(tempi).ToString(), "#0.000")
                                Else
                                    grd.Text = Format$(TempColumn.Item(tempi).ToString(), "#0.00")
                                End If
                            Else
                                grd.Text = Trim(TempColumn.Item(tempi).ToString())
                            End If
                            If tempi < DsGrid.Tables(tbl).Columns.Count - 1 Then
                                ' A following column whose name ends in "_" is not shown; its
                                ' value becomes the tag of the cell just filled, and that column
                                ' is skipped.
                                If Microsoft.VisualBasic.Right(DsGrid.Tables(tbl).Columns(tempi + 1).ColumnName, 1) = "_" Then
                                    grd.CellTag = TempColumn.Item(tempi + 1).ToString()
                                    tempi = tempi + 1
                                End If
                                ' A name ending in "__" also matches the "_" test above, so such a
                                ' column reaches grid column 12 only when it follows an already
                                ' consumed tag column, e.g. A, B_, C__; its tag lands on column 12
                                ' of the current row.
                                If tempi < DsGrid.Tables(tbl).Columns.Count - 1 AndAlso Microsoft.VisualBasic.Right(DsGrid.Tables(tbl).Columns(tempi + 1).ColumnName, 2) = "__" Then
                                    grd.Col = 12
                                    grd.CellTag = TempColumn.Item(tempi + 1).ToString()
                                    tempi = tempi + 1
                                End If
                            End If
                            tempi = tempi + 1
                            i = i + 1
                        Loop
                        TempColumn = Nothing
                    Next
                    ' Only a non-empty table that loads without an exception returns True.
                    LoadGrid = True
                    BlockGrid(grd, True)
                    Exit Function
                End If
            End With
        Catch ex As NullReferenceException
            ' Either exception path calls BlockGrid(grd, True) and returns False.
            BlockGrid(grd, True)
        Catch ex As Exception
            BlockGrid(grd, True)
        End Try
        LoadGrid = False

    End Function
    Public Function GetColumnValue(ByVal StrQuery As String)
        ' res(0) is a Y/N flag telling whether the query returned a row.
        Dim res(0) As Object, i As Integer
        Dim ds As New DataSet
        ds = ExecuateQuery(StrQuery)
        res(0) = "N"
        If ds.Tables.Count <> 0 Then
            If ds.Tables(0).Rows.Count <> 0 Then
                ' The array gets Columns.Count+2 slots, so res(1) to res(Count) hold the first
                ' row's values as strings and the last slot stays Nothing.
                ReDim res(ds.Tables(0).Columns.Count + 1)
                res(0) = "Y"
                With ds.Tables(0)
                    For i = 0 To .Columns.Count - 1
                        res(i + 1) = ds.Tables(0).Rows(0).Item(i).ToString
                    Next
                End With
            End If
        End If
        Return res
    End Function

    Public Sub figunit()
        ' Reads the module-level bal and appends its words to the shared words string.
        unit1 = Val(bal) / 10

        ' Values 11 to 19 are spelled in one step through words2, and word2 is read after the
        ' call.
        If Int(bal) > 10 And Int(bal) < 20 Then
            Y = words2(Val(bal))

            ' Text equal to 15 spaces is the reset value set by RupeeInWord and is not appended.
            If word2 <> Space(15) Then
                words = words + word2
            Else
                words = words
            End If

        Else
            unit1 = Val(bal) / 10
            If Int(bal) > 0 Then
                unit2 = Int(unit1)
                If Val(unit1) > 0 Then
                    Y = words3(Val(unit2))

                    If word3 <> Space(15) Then
                        words = words + word3
                    Else
                        words = words
                    End If
                End If

                ' Example: bal 45 gives unit2 4 for words3, then unit1 45-40=5 for words1; 10, 20
                ' and similar values skip the units step because unit1 is 0.
                unit1 = Int(bal) - (unit2 * 10)
                If Int(unit1) > 0 Then
                    Y = words1(Val(unit1))

                    If word1 <> Space(15) Then
                        words = words + word1
                    Else
                        words = words
                    End If
                End If

            End If

        End If


    End Sub
    Public Function RupeeInWord(ByVal totamt As Double, Optional ByVal CurCaption As String = "Rupees") As String
        ' Resets the shared module-level text so leftovers from a previous call are not appended.
        Ps = Space(10)
        words = Space(10)
        word1 = Space(15)
        word2 = Space(15)
        word3 = Space(15)

        ' ramt is the fractional part rounded to two places; it only decides whether paise are
        ' spelled.
        Dim ramt As String = Format((totamt - Int(totamt)), "#0.00")
        Dim rup As Integer
        Dim PaiseWord As String
        If Val(ramt) > 0 Then
            Dim paise As Double
            ' The paise digits are the last two characters of the amount formatted to two places,
            ' e.g. 12.45 gives "45", units 5 and tens 4.
            Dim tmp As String = Microsoft.VisualBasic.Right(Format(totamt, "#0.00"), 2)
            paise = CDbl(tmp)

            Dim davalue As Integer = Int(tmp) Mod 10

            tmp = Int(tmp / 10)

            ' Case order: 01 to 09 use words1, round tens such as 50 use words3 on the first
            ' digit, 11 to 19 use words2, and the rest, such as 45, join words3(4) and words1(5).
            If tmp = 0 And davalue > 0 Then

                Y = words1(Val(davalue))

                PaiseWord = PaiseWord + word1
            ElseIf davalue = 0 Then
                Y = words3(Val(Microsoft.VisualBasic.Left(paise, 1)))
                Y = paise.ToString().Substring(0, 1)

                PaiseWord = PaiseWord + word3
            ElseIf tmp = 1 And davalue <> 0 Then
                Y = words2(Val(paise))

                PaiseWord = PaiseWord + word2
            ElseIf rup <> 1 Then


                Y = words3(Val(tmp))

                PaiseWord = PaiseWord + word3
                Y = words1(Val(davalue))
                PaiseWord = PaiseWord + word1
            End If

        End If




        amt = totamt

        ' A nonzero amount clears words before building; a zero amount keeps the ten spaces, which
        ' the final Trim removes.
        If amt <> 0 Then words = ""
        lak = Val(amt) / 100000
        ' bal keeps the remainder below one lakh, including any fraction, e.g. 2534512.45 gives a
        ' lakh count of 25 and bal 34512.45.
        bal = Val(amt) - (Int(lak) * 100000)
        If Int(lak) > 0 Then
            ' Lakh counts 11 to 19 use words2; other counts split into tens through words3 and
            ' units through words1, e.g. 25 gives words3(2) then words1(5).
            If Int(lak) > 10 And Int(lak) < 20 Then
                lak = Int(lak)
                Y = words2(Val(lak))
                words = words + word2
                words = words + "Lakhs "
            Else
                lak1 = Int(lak / 10)
                If Val(lak1) > 0 Then
                    Y = words3(Val(lak1))
                    words = words + word3
                End If
                lak = Int(lak) - (Int(lak / 10) * 10)
                If Val(lak) > 0 Then
                    Y = words1(Val(lak))
                    words = words + word1
                End If
                ' lak now holds only the units digit of the lakh count, and that digit picks
                ' "Lakh" or "Lakhs".
                If Val(lak) = 1 Then words = words + "Lakh " Else words = words + "Lakhs "
            End If
        End If
        ' thousand and hundrd run in this order on the shared bal before the last digits are
        ' spelled.
        If Int(bal) > 0 Then thousand()
        hundrd()
        ' Below 10 the units go straight through words1; otherwise figunit spells the remainder.
        If Val(bal) < 10 Then
            Y = words1(Int(bal))
            words = words + word1
        Else
            If Int(bal) <> 0 Then figunit()
        End If

        ' Paise words follow an ampersand and end with "Paise".
        If Val(ramt) > 0 Then words = Trim(words) + " & " + PaiseWord + "Paise"

        ' The result is CurCaption, a space, the trimmed words and " Only.".
        words = CurCaption & Space(1) & Trim(words) & " Only."
        Return words


    End Function

End Module
