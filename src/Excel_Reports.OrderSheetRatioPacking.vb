' Appends a ratio packing block to the worksheet in XLWS below row IntMaxRow and returns the row
' after it. A title row and a header row come first: fixed columns for order details, then one
' column per row of the Size table starting at column 15, then Total and Total Packs. Each order
' whose OrderId is in StrRatioOrder gets one row per RatioColor entry, holding per-size ratios
' from RatioColorSizeQty, their sum and the pack count the order quantity yields. An optional
' image from the ImageDate table is placed beside the first data rows, and thick edges frame the
' block.
Partial Public Class Excel_Reports

    ''' <summary>
    ''' IntMaxRow is the row this block is placed below, and StrRatioOrder lists OrderId values
    ''' whose last character is cut off before filtering. The returned row is where the caller
    ''' should write next.
    ''' </summary>
    Public Function OrderSheetRatioPrinting(ByVal IntMaxRow As Integer, ByVal Ds As DataSet, ByVal StrRatioOrder As String) As Integer
        Dim SizeSt As Integer
        Dim SizeEn As Integer
        Dim TotCol As Integer
        Dim RowRepTot As Integer
        Dim srows As DataRow()
        Dim FindRow As DataRow()
        Dim sizeRows As DataRow()
        Dim arr() As Byte
        Dim TmpMaxRow As Integer

        Dim IntI As Integer
        Dim FinalRow As Integer
        Dim TotRatio As Integer
        Dim TotPcsQty As Integer
        Dim RowTotal As Integer
        Dim ColTotal As Integer
        Dim J, Trow As Integer
        ' Leaves one empty row after IntMaxRow: with IntMaxRow = 20 the title goes on row 22 and
        ' the headers on row 23.
        TmpMaxRow = IntMaxRow + 2
        Trow = TmpMaxRow + 1


        ' The title is merged over columns 2 to 4 and then shaded with ColorIndex 6.
        XLWS.Range(XLWS.Cells(TmpMaxRow, 2), XLWS.Cells(TmpMaxRow, 4)).Merge()
        With XLWS.Range(XLWS.Cells(TmpMaxRow, 2), XLWS.Cells(TmpMaxRow, 4))
            .Value = "RATIO PACKING DETAILS"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = ColCountry
            .Font.Bold = True
            .Font.Underline = True
        End With

        ''''LINE DETAILS
        XLWS.Range(XLWS.Cells(TmpMaxRow, 2), XLWS.Cells(TmpMaxRow, 4)).Interior.ColorIndex = 6


        ' Header cells are written one column at a time. Columns 2 to 9 are fixed, while
        ' ColCountry, ColDest, ColColor, ColFabric and ColPackType are class members, so where
        ' those five headers land depends on their values.
        With XLWS.Cells(Trow, 2)
            .Value = "Supplier Code"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(Trow, 3)
            .Value = "PONO"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(Trow, 4)
            .Value = "Style"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With


        With XLWS.Cells(Trow, 5)
            .Value = "Factory"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .VerticalAlignment = Excel.Constants.xlCenter
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(Trow, 6)
            .Value = "ModelNo"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(Trow, 7)
            .Value = "ArtNo"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(Trow, 8)
            .Value = "Style"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(Trow, 9)
            .Value = "Garment"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(Trow, ColCountry)
            .Value = "Country"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(Trow, ColDest)
            .Value = "Dest."
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(Trow, ColColor)
            .Value = "Color Code"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(Trow, ColFabric)
            .Value = "Fabric"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(Trow, ColPackType)
            .Value = "Pack Type"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With


        '''''SET SIZE mS
        SizeEn = 15
        ' Despite the names, SizeEn is the first size column and SizeSt is the column just past
        ' the last one: with four sizes, labels fill columns 15 to 18 and SizeSt is 19.
        SizeSt = SizeEn + Ds.Tables("Size").Rows.Count
        For IntI = 0 To Ds.Tables("Size").Rows.Count - 1


            ' The text number format keeps size labels that look numeric from being converted to
            ' numbers by Excel.
            With XLWS.Cells(Trow, SizeEn + IntI)
                .NumberFormat = "@"
                .Value = Ds.Tables("Size").Rows(IntI)("ASize").ToString
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlSolid
                .ColumnWidth = 6
            End With
        Next IntI


        ' Total sits right after the size columns and Total Packs right after that, so with four
        ' sizes they are columns 19 and 20. RowRepTot also sets the right edge of the framed area.
        TotCol = SizeSt
        RowRepTot = TotCol + 1

        With XLWS.Cells(Trow, TotCol)
            .Value = "Total"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With

        '' Set ratio total details
        With XLWS.Cells(Trow, RowRepTot)
            .Value = "Total Packs"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With

        ' Data starts on the row under the headers. From here on IntFc tracks the current output
        ' row, while J is reused below as the order loop index.
        J = Trow + 1

        Dim IntFc As Integer

        IntFc = J

        Try
            ' Only the first row of the ImageDate table is read. A missing table, a null value or
            ' a failed cast lands in the outer Catch and skips the picture without affecting the
            ' rest of the block.
            arr = CType(Ds.Tables("ImageDate").Rows(0)("ImageData"), Byte())
            ' An array of one byte or less is treated as no image.
            If arr.Length > 1 Then
                Using oXMemoryStream As New System.IO.MemoryStream(arr)
                Try
                    ' Decoding failures are caught by the inner Catch. The decoded image is saved
                    ' to a fixed file path, after any file already there is deleted, because
                    ' AddPicture takes a file name rather than a stream.
                    Using l_oXBitmap As Image = Image.FromStream(oXMemoryStream)
                    If System.IO.File.Exists("C:\XmlData\1.jpg") = True Then
                        System.IO.File.Delete("C:\XmlData\1.jpg")
                    End If

                    l_oXBitmap.Save("C:\XmlData\1.jpg")
                    ' The picture takes the left, top and width of column 4 across the first five
                    ' data rows and has a height of 50 points, so it floats over those cells
                    ' rather than sitting inside them.
                    XLWS.Shapes.AddPicture("C:\XmlData\1.jpg", Microsoft.Office.Core.MsoTriState.msoTrue, Microsoft.Office.Core.MsoTriState.msoTrue, XLWS.Range(XLWS.Cells(IntFc, 4), XLWS.Cells(IntFc + 4, 4)).Left, XLWS.Range(XLWS.Cells(IntFc, 4), XLWS.Cells(IntFc + 4, 4)).Top, XLWS.Range(XLWS.Cells(IntFc, 4), XLWS.Cells(IntFc + 4, 4)).Width, 50)
                    End Using
                Catch ex As Exception

                End Try
                End Using

            End If
        Catch ex As Exception
        End Try


        ' Drops the final character of StrRatioOrder: "12,15," becomes "12,15", so the filter
        ' reads OrderId In(12,15). The remaining text goes into the filter expression as given.
        If Len(StrRatioOrder) > 0 Then StrRatioOrder = StrRatioOrder.Substring(0, Len(StrRatioOrder) - 1)
        srows = Ds.Tables(0).Select("OrderId In(" & Trim(StrRatioOrder) & ")")

        ' With no matching orders no data rows are written, and the returned row is the one right
        ' under the headers.
        If srows.Length = 0 Then
            FinalRow = IntFc
        Else

            ' Each order starts on the current row. Supplier, factory, style, garment and fabric
            ' are written only on this first row, while PO, model, article, country and
            ' destination are repeated on every color row below.
            For J = 0 To srows.Length - 1
                With XLWS.Cells(IntFc, 2)
                    .Value = srows(J)("SupplierCode")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlSolid
                End With

                With XLWS.Cells(IntFc, 5)
                    .Value = Trim(srows(J)("Factory"))
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlSolid
                End With

                With XLWS.Cells(IntFc, 8)
                    .Value = Trim(srows(J)("StyleNo"))
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlSolid
                End With


                With XLWS.Cells(IntFc, 9)
                    .Value = Trim(srows(J)("Garment"))
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlSolid
                End With


                With XLWS.Cells(IntFc, ColFabric)
                    .Value = Trim(srows(J)("Fabric"))
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlSolid
                End With


                With XLWS.Cells(IntFc, 3)
                    .Value = Trim(srows(J)("Pono"))
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlSolid
                End With

                With XLWS.Cells(IntFc, 6)
                    .Value = Trim(srows(J)("ModelNo"))
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlSolid
                End With

                With XLWS.Cells(IntFc, 7)
                    .Value = Trim(srows(J)("Article"))
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlSolid
                End With


                With XLWS.Cells(IntFc, ColCountry)
                    .Value = Trim(srows(J)("Country"))
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlSolid
                End With


                With XLWS.Cells(IntFc, ColDest)
                    .Value = Trim(srows(J)("Dest"))
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlSolid
                End With


                ' Colors are matched on the numeric OrderId from Val, so an OrderId that does not
                ' parse is looked up as 0.
                FindRow = Ds.Tables("RatioColor").Select("Orderid=" & Val(srows(J)("OrderId").ToString))
                TotRatio = 0

                If FindRow.Length > 0 Then
                    ' Each color entry gets its own row, and TotRatio is reset so that each row's
                    ' total covers only that color's sizes.
                    For K = 0 To FindRow.Length - 1
                        TotRatio = 0
                        With XLWS.Cells(IntFc, ColColor)
                            .Value = Trim(FindRow(K)("ColorCode").ToString & "-" & FindRow(K)("ColorDesc").ToString)
                            .HorizontalAlignment = Excel.Constants.xlLeft

                            .VerticalAlignment = Excel.Constants.xlCenter
                            .Font.Name = "Arial"
                            .Font.Size = 9
                            .Font.Bold = False
                            .WrapText = True
                            .Borders.LineStyle = Excel.Constants.xlSolid
                        End With


                        With XLWS.Cells(IntFc, ColPackType)

                            ' Pack type "S" shows as Solid and any other code, including blank,
                            ' shows as Assorted. Code "R" is additionally shaded.
                            If Trim(FindRow(K)("AssortType").ToString) = "S" Then
                                .Value = "Solid"
                            Else
                                .value = "Assorted"
                            End If
                            .HorizontalAlignment = Excel.Constants.xlLeft
                            .VerticalAlignment = Excel.Constants.xlCenter
                            .Font.Name = "Arial"
                            .Font.Size = 9
                            .Font.Bold = False
                            .WrapText = True
                            .Borders.LineStyle = Excel.Constants.xlSolid
                        End With

                        If Trim(FindRow(K)("AssortType").ToString) = "R" Then
                            XLWS.Range(XLWS.Cells(IntFc, ColPackType), XLWS.Cells(IntFc, ColPackType)).Interior.ColorIndex = 6
                        End If

                        ' Writes the order fields again for this color row, because IntFc advances
                        ' once per color and the first pass filled only the order's first row.
                        With XLWS.Cells(IntFc, 3)
                            .Value = Trim(srows(J)("Pono"))
                            .HorizontalAlignment = Excel.Constants.xlLeft
                            .VerticalAlignment = Excel.Constants.xlCenter
                            .Font.Name = "Arial"
                            .Font.Size = 9
                            .Font.Bold = False
                            .WrapText = True
                            .Borders.LineStyle = Excel.Constants.xlSolid
                        End With

                        With XLWS.Cells(IntFc, 6)
                            .Value = Trim(srows(J)("ModelNo"))
                            .HorizontalAlignment = Excel.Constants.xlLeft
                            .VerticalAlignment = Excel.Constants.xlCenter
                            .Font.Name = "Arial"
                            .Font.Size = 9
                            .Font.Bold = False
                            .WrapText = True
                            .Borders.LineStyle = Excel.Constants.xlSolid
                        End With

                        With XLWS.Cells(IntFc, 7)
                            .Value = Trim(srows(J)("Article"))
                            .HorizontalAlignment = Excel.Constants.xlLeft
                            .VerticalAlignment = Excel.Constants.xlCenter
                            .Font.Name = "Arial"
                            .Font.Size = 9
                            .Font.Bold = False
                            .WrapText = True
                            .Borders.LineStyle = Excel.Constants.xlSolid
                        End With


                        With XLWS.Cells(IntFc, ColCountry)
                            .Value = Trim(srows(J)("Country"))
                            .HorizontalAlignment = Excel.Constants.xlLeft
                            .VerticalAlignment = Excel.Constants.xlCenter
                            .Font.Name = "Arial"
                            .Font.Size = 9
                            .Font.Bold = False
                            .WrapText = True
                            .Borders.LineStyle = Excel.Constants.xlSolid
                        End With

                        With XLWS.Cells(IntFc, ColDest)
                            .Value = Trim(srows(J)("Dest"))
                            .HorizontalAlignment = Excel.Constants.xlLeft
                            .VerticalAlignment = Excel.Constants.xlCenter
                            .Font.Name = "Arial"
                            .Font.Size = 9
                            .Font.Bold = False
                            .WrapText = True
                            .Borders.LineStyle = Excel.Constants.xlSolid
                        End With

                        ' Size rows are matched by order, color id and color serial number, each
                        ' compared as quoted text after Val. Each match goes to the next size
                        ' column in result order, so the n-th row lands under the n-th Size
                        ' header. The order of RatioColorSizeQty rows must therefore follow the
                        ' Size table.
                        sizeRows = Ds.Tables("RatioColorSizeQty").Select("Orderid = '" & Val(srows(J)("OrderId")) & "' and ColorId = '" & Val(FindRow(K)("ColorId")) & "' and ColorSlno = '" & Val(FindRow(K)("Cslno")) & "'")
                        If sizeRows.Length > 0 Then
                            For IntG = 0 To sizeRows.Length - 1

                                With XLWS.Cells(IntFc, SizeEn + IntG)
                                    ' A ratio of zero or below leaves the cell blank. A value
                                    ' equal to 0, which includes text that Val cannot read, is
                                    ' also shaded. Every value, negatives included, is added to
                                    ' TotRatio.
                                    If Val(sizeRows(IntG)("Ratio").ToString) > 0 Then
                                        .Value = Val(sizeRows(IntG)("Ratio").ToString)
                                    Else
                                        .value = ""
                                    End If
                                    TotRatio = TotRatio + Val(sizeRows(IntG)("Ratio").ToString)
                                    .HorizontalAlignment = Excel.Constants.xlRight
                                    .VerticalAlignment = Excel.Constants.xlCenter
                                    .Font.Name = "Arial"
                                    .Font.Size = 9
                                    .Font.Bold = False
                                    .WrapText = True
                                    .Borders.LineStyle = Excel.Constants.xlSolid
                                    .ColumnWidth = ColCountry
                                End With

                                If Val(sizeRows(IntG)("Ratio").ToString) = 0 Then
                                    XLWS.Range(XLWS.Cells(IntFc, SizeEn + IntG), XLWS.Cells(IntFc, SizeEn + IntG)).Interior.ColorIndex = 6
                                End If

                            Next
                            ' Total and Total Packs are written only when the color has size rows;
                            ' otherwise both cells on that row stay empty.
                            With XLWS.Cells(IntFc, TotCol)
                                .Value = Val(TotRatio)
                                .HorizontalAlignment = Excel.Constants.xlCenter
                                .VerticalAlignment = Excel.Constants.xlCenter
                                .Font.Name = "Arial"
                                .Font.Size = 9
                                .Font.Bold = True
                                .WrapText = True
                                .Borders.LineStyle = Excel.Constants.xlSolid
                            End With
                            ' For Total Packing
                            With XLWS.Cells(IntFc, RowRepTot)
                                ' Total Packs is OrderQty divided by the ratio sum, truncated.
                                ' Ratios 2, 0, 3, 1 give TotRatio 6, and an OrderQty of 605 then
                                ' gives Int(100.83) = 100. A zero sum leaves the cell blank
                                ' instead of dividing by zero.
                                If TotRatio <> 0 Then .Value = Int(Val(FindRow(K)("OrderQty")) / Val(TotRatio))
                                .HorizontalAlignment = Excel.Constants.xlRight
                                .VerticalAlignment = Excel.Constants.xlCenter
                                .Font.Name = "Arial"
                                .Font.Size = 9
                                .Font.Bold = True
                                .WrapText = True
                                .Borders.LineStyle = Excel.Constants.xlSolid
                            End With

                        End If
                        ' Moves to the next row for the next color entry.
                        IntFc = IntFc + 1

                    Next
                End If
                ' Advances once more after each order. An order with n colors uses n rows plus one
                ' empty spacer row, while an order with no colors uses just its own row.
                IntFc = IntFc + 1

            Next

            ' IntFc is at least IntMaxRow + 5 at this point, so this floor only takes effect when
            ' IntMaxRow is below -1.
            If IntFc < 4 Then
                IntFc = 5
            End If

            ' Closes the data with one merged, bordered, empty band from column 2 to ColPackType
            ' on the current row. When the last order had colors, this is its spacer row.
            XLWS.Range(XLWS.Cells(IntFc, 2), XLWS.Cells(IntFc, ColPackType)).Merge()
            With XLWS.Range(XLWS.Cells(IntFc, 2), XLWS.Cells(IntFc, ColPackType))
                .Value = ""
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlSolid
            End With

            Try
                ' RowTotal is the row count of the used range and is used as the last row number;
                ' the two agree only when the used range starts at row 1. Border errors are caught
                ' and ignored, so the function still returns a row.
                RowTotal = XLWS.UsedRange.Rows.Count
                ColTotal = RowRepTot
                ' The frame spans from the header row down to RowTotal and from column 2 to the
                ' Total Packs column. Its bottom, left and top edges are thick with ColorIndex 1.
                With XLWS.Range(XLWS.Cells(Trow, 2), XLWS.Cells(RowTotal, ColTotal)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .Weight = Excel.XlBorderWeight.xlThick
                    .ColorIndex = 1
                End With

                With XLWS.Range(XLWS.Cells(Trow, 2), XLWS.Cells(RowTotal, ColTotal)).Borders(Excel.XlBordersIndex.xlEdgeLeft)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .Weight = Excel.XlBorderWeight.xlThick
                    .ColorIndex = 1
                End With

                With XLWS.Range(XLWS.Cells(Trow, 2), XLWS.Cells(RowTotal, ColTotal)).Borders(Excel.XlBordersIndex.xlEdgeTop)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .Weight = Excel.XlBorderWeight.xlThick
                    .ColorIndex = 1
                End With

                ' The next three borders use ColCountry, ColColor and ColDest as border index
                ' values, so which edges are drawn depends on those members' values.
                With XLWS.Range(XLWS.Cells(Trow, 2), XLWS.Cells(RowTotal, ColTotal)).Borders(ColCountry)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .Weight = Excel.XlBorderWeight.xlThick
                    .ColorIndex = 1
                End With

                With XLWS.Range(XLWS.Cells(Trow, 2), XLWS.Cells(RowTotal, ColTotal)).Borders(ColColor)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .Weight = Excel.XlBorderWeight.xlThin
                    .ColorIndex = 1
                End With

                With XLWS.Range(XLWS.Cells(Trow, 2), XLWS.Cells(RowTotal, ColTotal)).Borders(ColDest)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .Weight = Excel.XlBorderWeight.xlThin
                    .ColorIndex = 1
                End With

            Catch ex As Exception

            End Try


            ' Returns the row just below the used range so the caller can keep appending from
            ' there.
            FinalRow = RowTotal + 1
            FinalRow = FinalRow

        End If

        Return FinalRow

    End Function

End Class
