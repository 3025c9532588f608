' Appends a ratio-packing table to the worksheet held in XLWS, below the rows the caller has
' already filled, and returns the row where the next section can start. OrderSheetRatioPrinting
' works in a fixed order: a title and a header row whose size columns come from the "Size" table,
' an optional picture from the "ImageDate" table, then one block per selected order. Each order
' block has one row per colour from "RatioColor", with ratio cells from "RatioColorSizeQty". After
' the blocks come a closing merged row and thick outer borders. Every cell is placed by row and
' column counters that move down as rows are written, so the order of steps decides the layout.
Imports System.IO
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Excel.Constants

Partial Public Class Excel2
    ''' <summary>
    ''' IntMaxRow is the last row already used above this table, and Ds must hold the tables named
    ''' below. StrRatioOrder is an order-id list ending in one extra character that is cut off. The
    ''' return value is the row after the finished table or, when no order matches, the first data
    ''' row.
    ''' </summary>
    Public Function OrderSheetRatioPrinting(ByVal IntMaxRow As Integer, ByVal Ds As DataSet, ByVal StrRatioOrder As String) As Integer

        ' These are fixed column numbers for the right-hand descriptive columns, and the size
        ' columns start after them at 14. ColDest (10) also serves below as the title font size
        ' and as the usual column width, so changing it moves the Dest column and resizes text and
        ' widths too.
        Const ColColor As Integer = 11
        Const ColPackType As Integer = 13
        Const ColFabric As Integer = 12
        Const ColDest As Integer = 10

        Dim I, J, K, L, m, n As Integer
        Dim StartRow, StartColor, ColLendDet, V, EndCol, StartRatio, StartTotalPack As Integer
        Dim StartMark As Integer
        ' One blank row is left after the caller's content. For example, IntMaxRow 20 puts the
        ' title on row 22 and the header on row 23.
        StartRow = IntMaxRow + 2
        StartColor = StartRow + 1
        ' The title is merged across columns B to D before it is written, so the text and
        ' formatting apply to the merged block.
        XLWS.Range(XLWS.Cells(StartRow, 2), XLWS.Cells(StartRow, 4)).Merge()
        With XLWS.Range(XLWS.Cells(StartRow, 2), XLWS.Cells(StartRow, 4))
            .Value = "RATIO PACKING DETAILS"
            .HorizontalAlignment = xlLeft
            .Font.Name = "Arial"
            .Font.Size = ColDest
            .Font.Bold = True
            .Font.Underline = True
        End With

        ' Palette index 6 is yellow in Excel's default palette, and the same index marks the cells
        ' flagged further down.
        XLWS.Range(XLWS.Cells(StartRow, 2), XLWS.Cells(StartRow, 4)).Interior.ColorIndex = 6


        ' Each header cell gets the same font, wrapping, thin continuous border (LineStyle 1) and
        ' width. Column 2 is written twice and ends up holding the last value set.
        XLWS.Cells(StartColor, 2).Value = "Supplier Code"
        XLWS.Cells(StartColor, 2).HorizontalAlignment = xlCenter
        XLWS.Cells(StartColor, 2).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, 2).Font.Name = "Arial"
        XLWS.Cells(StartColor, 2).Font.Size = 9
        XLWS.Cells(StartColor, 2).Font.Bold = True
        XLWS.Cells(StartColor, 2).WrapText = True
        XLWS.Cells(StartColor, 2).Borders.LineStyle = 1
        XLWS.Cells(StartColor, 2).ColumnWidth = ColDest

        XLWS.Cells(StartColor, 2).Value = "PONO"
        XLWS.Cells(StartColor, 2).HorizontalAlignment = xlCenter
        XLWS.Cells(StartColor, 2).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, 2).Font.Name = "Arial"
        XLWS.Cells(StartColor, 2).Font.Size = 9
        XLWS.Cells(StartColor, 2).Font.Bold = True
        XLWS.Cells(StartColor, 2).WrapText = True
        XLWS.Cells(StartColor, 2).Borders.LineStyle = 1
        XLWS.Cells(StartColor, 2).ColumnWidth = ColDest

        XLWS.Cells(StartColor, 3).Value = "Style"
        XLWS.Cells(StartColor, 3).HorizontalAlignment = xlCenter
        XLWS.Cells(StartColor, 3).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, 3).Font.Name = "Arial"
        XLWS.Cells(StartColor, 3).Font.Size = 9
        XLWS.Cells(StartColor, 3).Font.Bold = True
        XLWS.Cells(StartColor, 3).WrapText = True
        XLWS.Cells(StartColor, 3).Borders.LineStyle = 1
        XLWS.Cells(StartColor, 3).ColumnWidth = ColDest

        XLWS.Cells(StartColor, 4).Value = "Factory"
        XLWS.Cells(StartColor, 4).HorizontalAlignment = xlCenter
        XLWS.Cells(StartColor, 4).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, 4).Font.Name = "Arial"
        XLWS.Cells(StartColor, 4).Font.Size = 9
        XLWS.Cells(StartColor, 4).Font.Bold = True
        XLWS.Cells(StartColor, 4).WrapText = True
        XLWS.Cells(StartColor, 4).Borders.LineStyle = 1
        XLWS.Cells(StartColor, 4).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, 4).ColumnWidth = ColDest

        XLWS.Cells(StartColor, 5).Value = "ModelNo"
        XLWS.Cells(StartColor, 5).HorizontalAlignment = xlCenter
        XLWS.Cells(StartColor, 5).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, 5).Font.Name = "Arial"
        XLWS.Cells(StartColor, 5).Font.Size = 9
        XLWS.Cells(StartColor, 5).Font.Bold = True
        XLWS.Cells(StartColor, 5).WrapText = True
        XLWS.Cells(StartColor, 5).Borders.LineStyle = 1
        XLWS.Cells(StartColor, 5).ColumnWidth = ColDest

        XLWS.Cells(StartColor, 6).Value = "ArtNo"
        XLWS.Cells(StartColor, 6).HorizontalAlignment = xlCenter
        XLWS.Cells(StartColor, 6).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, 6).Font.Name = "Arial"
        XLWS.Cells(StartColor, 6).Font.Size = 9
        XLWS.Cells(StartColor, 6).Font.Bold = True
        XLWS.Cells(StartColor, 6).WrapText = True
        XLWS.Cells(StartColor, 6).Borders.LineStyle = 1
        XLWS.Cells(StartColor, 6).ColumnWidth = ColDest

        XLWS.Cells(StartColor, 7).Value = "Style"
        XLWS.Cells(StartColor, 7).HorizontalAlignment = xlCenter
        XLWS.Cells(StartColor, 7).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, 7).Font.Name = "Arial"
        XLWS.Cells(StartColor, 7).Font.Size = 9
        XLWS.Cells(StartColor, 7).Font.Bold = True
        XLWS.Cells(StartColor, 7).WrapText = True
        XLWS.Cells(StartColor, 7).Borders.LineStyle = 1
        XLWS.Cells(StartColor, 7).ColumnWidth = ColDest

        XLWS.Cells(StartColor, 8).Value = "Garment"
        XLWS.Cells(StartColor, 8).HorizontalAlignment = xlCenter
        XLWS.Cells(StartColor, 8).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, 8).Font.Name = "Arial"
        XLWS.Cells(StartColor, 8).Font.Size = 9
        XLWS.Cells(StartColor, 8).Font.Bold = True
        XLWS.Cells(StartColor, 8).WrapText = True
        XLWS.Cells(StartColor, 8).Borders.LineStyle = 1
        XLWS.Cells(StartColor, 8).ColumnWidth = ColDest

        XLWS.Cells(StartColor, 9).Value = "Country"
        XLWS.Cells(StartColor, 9).HorizontalAlignment = xlCenter
        XLWS.Cells(StartColor, 9).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, 9).Font.Name = "Arial"
        XLWS.Cells(StartColor, 9).Font.Size = 9
        XLWS.Cells(StartColor, 9).Font.Bold = True
        XLWS.Cells(StartColor, 9).WrapText = True
        XLWS.Cells(StartColor, 9).Borders.LineStyle = 1
        XLWS.Cells(StartColor, 9).ColumnWidth = ColDest

        XLWS.Cells(StartColor, ColDest).Value = "Dest."
        XLWS.Cells(StartColor, ColDest).HorizontalAlignment = xlCenter
        XLWS.Cells(StartColor, ColDest).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, ColDest).Font.Name = "Arial"
        XLWS.Cells(StartColor, ColDest).Font.Size = 9
        XLWS.Cells(StartColor, ColDest).Font.Bold = True
        XLWS.Cells(StartColor, ColDest).WrapText = True
        XLWS.Cells(StartColor, ColDest).Borders.LineStyle = 1
        XLWS.Cells(StartColor, ColDest).ColumnWidth = ColDest

        XLWS.Cells(StartColor, ColColor).Value = "Color"
        XLWS.Cells(StartColor, ColColor).HorizontalAlignment = xlCenter
        XLWS.Cells(StartColor, ColColor).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, ColColor).Font.Name = "Arial"
        XLWS.Cells(StartColor, ColColor).Font.Size = 9
        XLWS.Cells(StartColor, ColColor).Font.Bold = True
        XLWS.Cells(StartColor, ColColor).WrapText = True
        XLWS.Cells(StartColor, ColColor).Borders.LineStyle = 1
        XLWS.Cells(StartColor, ColColor).ColumnWidth = ColDest

        XLWS.Cells(StartColor, ColFabric).Value = "Fabric"
        XLWS.Cells(StartColor, ColFabric).HorizontalAlignment = xlCenter
        XLWS.Cells(StartColor, ColFabric).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, ColFabric).Font.Name = "Arial"
        XLWS.Cells(StartColor, ColFabric).Font.Size = 9
        XLWS.Cells(StartColor, ColFabric).Font.Bold = True
        XLWS.Cells(StartColor, ColFabric).WrapText = True
        XLWS.Cells(StartColor, ColFabric).Borders.LineStyle = 1
        XLWS.Cells(StartColor, ColFabric).ColumnWidth = ColDest

        XLWS.Cells(StartColor, ColPackType).Value = "Pack Type"
        XLWS.Cells(StartColor, ColPackType).HorizontalAlignment = xlCenter
        XLWS.Cells(StartColor, ColPackType).VerticalAlignment = xlCenter
        XLWS.Cells(StartColor, ColPackType).Font.Name = "Arial"
        XLWS.Cells(StartColor, ColPackType).Font.Size = 9
        XLWS.Cells(StartColor, ColPackType).Font.Bold = True
        XLWS.Cells(StartColor, ColPackType).WrapText = True
        XLWS.Cells(StartColor, ColPackType).Borders.LineStyle = 1
        XLWS.Cells(StartColor, ColPackType).ColumnWidth = ColDest



        ' Size headers fill one column per row of the "Size" table, starting at column 14. For
        ' example, 5 sizes use columns 14 to 18, put "Total" in 19 and put "Total Packs" in 20.
        StartRatio = 14
        EndCol = StartRatio + Ds.Tables("Size").Rows.Count
        For V = 0 To Ds.Tables("Size").Rows.Count - 1
            With XLWS.Cells(StartColor, StartRatio + V)
                .Value = Ds.Tables("Size").Rows(V).Item("ASize").ToString
                .HorizontalAlignment = xlCenter
                .VerticalAlignment = xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = 1
                ' Size columns start narrow at width 6. Any ratio row written later resets them to
                ' ColDest.
                .ColumnWidth = 6
            End With
        Next


        ' The "Total" column sits directly after the last size column, because EndCol is one past
        ' it.
        StartTotalPack = EndCol
        With XLWS.Cells(StartColor, StartTotalPack)
            .Value = "Total"
            .HorizontalAlignment = xlCenter
            .VerticalAlignment = xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = ColDest
        End With

        ' "Total Packs" is the last column of the table, and the border block uses it as the right
        ' edge.
        StartMark = StartTotalPack + 1
        With XLWS.Cells(StartColor, StartMark)
            .Value = "Total Packs"
            .HorizontalAlignment = xlCenter
            .VerticalAlignment = xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = ColDest
        End With

        ' From here StartRow means the header row, which is where the outer borders start.
        ' StartColor becomes the row counter for data, beginning just under the header.
        StartRow = StartColor
        StartColor = StartRow + 1

        ' Any failure while loading or placing the picture is swallowed, so a missing table, an
        ' empty row or a non-byte value leaves the sheet without a picture and the rest still
        ' prints.
        Try
            Dim img As Byte() = CType(Ds.Tables("ImageDate").Rows(0)("ImageData"), Byte())
            ' Only a byte array longer than one byte is treated as a picture.
            If img.Length > 1 Then
                ' The MemoryStream stays open for as long as the Image is used, because GDI+ reads
                ' from the source stream while an image built by FromStream is alive.
                Using ms As New MemoryStream(img)
                Try
                    Using returnImage As Image = Image.FromStream(ms)
                    ' The picture is written to a fixed file path, and any earlier file there is
                    ' removed first so Save writes a new one. Excel then inserts the picture from
                    ' that file.
                    If File.Exists("C:\XmlData\1.jpg") Then File.Delete("C:\XmlData\1.jpg")
                    returnImage.Save("C:\XmlData\1.jpg")
                    ' The picture is linked and also saved with the workbook. It is set at the
                    ' left and width of column C on the first data row, with a fixed height of 50
                    ' points.
                    XLWS.Shapes.AddPicture("C:\XmlData\1.jpg", Microsoft.Office.Core.MsoTriState.msoTrue, Microsoft.Office.Core.MsoTriState.msoTrue, XLWS.Range(XLWS.Cells(StartColor, 3), XLWS.Cells(StartColor + 4, 3)).Left, XLWS.Range(XLWS.Cells(StartColor, 3), XLWS.Cells(StartColor + 4, 3)).Top, XLWS.Range(XLWS.Cells(StartColor, 3), XLWS.Cells(StartColor + 4, 3)).Width, 50)
                    End Using
                Catch ex As Exception
                End Try
                End Using
            End If
        Catch ex As Exception
        End Try


        ' The last character of the id list is dropped. For example, "12,15," becomes "12,15",
        ' which forms the filter "OrderId In(12,15)".
        If Len(StrRatioOrder) > 0 Then StrRatioOrder = StrRatioOrder.Substring(0, Len(StrRatioOrder) - 1)

        Dim DR() As DataRow, DR1() As DataRow
        ' Orders are read from the first table of the DataSet, in the order Select returns them.
        DR = Ds.Tables(0).Select("OrderId In(" & Trim(StrRatioOrder) & ")")

        If DR.Length = 0 Then
            ' With no matching order, nothing is drawn below the header and the first data row is
            ' returned.
            ColLendDet = StartColor
        Else
            For I = 0 To DR.Length - 1

                ' Order-level fields go on the order's first row. If the order has colour rows,
                ' that same row also becomes its first colour line.
                XLWS.Cells(StartColor, 2).Value = DR(I).Item("SupplierCode")
                XLWS.Cells(StartColor, 2).HorizontalAlignment = xlLeft
                XLWS.Cells(StartColor, 2).VerticalAlignment = xlCenter
                XLWS.Cells(StartColor, 2).Font.Name = "Arial"
                XLWS.Cells(StartColor, 2).Font.Size = 9
                XLWS.Cells(StartColor, 2).Font.Bold = False
                XLWS.Cells(StartColor, 2).WrapText = True
                XLWS.Cells(StartColor, 2).Borders.LineStyle = 1


                ' Trim takes each field as a string, so a DBNull field depends on how Trim handles
                ' Nothing or DBNull for that value.
                XLWS.Cells(StartColor, 4).Value = Trim(DR(I).Item("Factory"))
                XLWS.Cells(StartColor, 4).HorizontalAlignment = xlLeft
                XLWS.Cells(StartColor, 4).VerticalAlignment = xlCenter
                XLWS.Cells(StartColor, 4).Font.Name = "Arial"
                XLWS.Cells(StartColor, 4).Font.Size = 9
                XLWS.Cells(StartColor, 4).Font.Bold = False
                XLWS.Cells(StartColor, 4).WrapText = True
                XLWS.Cells(StartColor, 4).Borders.LineStyle = 1

                XLWS.Cells(StartColor, 7).Value = Trim(DR(I).Item("StyleNo"))
                XLWS.Cells(StartColor, 7).HorizontalAlignment = xlLeft
                XLWS.Cells(StartColor, 7).VerticalAlignment = xlCenter
                XLWS.Cells(StartColor, 7).Font.Name = "Arial"
                XLWS.Cells(StartColor, 7).Font.Size = 9
                XLWS.Cells(StartColor, 7).Font.Bold = False
                XLWS.Cells(StartColor, 7).WrapText = True
                XLWS.Cells(StartColor, 7).Borders.LineStyle = 1

                XLWS.Cells(StartColor, 8).Value = Trim(DR(I).Item("Garment"))
                XLWS.Cells(StartColor, 8).HorizontalAlignment = xlLeft
                XLWS.Cells(StartColor, 8).VerticalAlignment = xlCenter
                XLWS.Cells(StartColor, 8).Font.Name = "Arial"
                XLWS.Cells(StartColor, 8).Font.Size = 9
                XLWS.Cells(StartColor, 8).Font.Bold = False
                XLWS.Cells(StartColor, 8).WrapText = True
                XLWS.Cells(StartColor, 8).Borders.LineStyle = 1

                XLWS.Cells(StartColor, ColFabric).Value = Trim(DR(I).Item("Fabric"))
                XLWS.Cells(StartColor, ColFabric).HorizontalAlignment = xlLeft
                XLWS.Cells(StartColor, ColFabric).VerticalAlignment = xlCenter
                XLWS.Cells(StartColor, ColFabric).Font.Name = "Arial"
                XLWS.Cells(StartColor, ColFabric).Font.Size = 9
                XLWS.Cells(StartColor, ColFabric).Font.Bold = False
                XLWS.Cells(StartColor, ColFabric).WrapText = True
                XLWS.Cells(StartColor, ColFabric).Borders.LineStyle = 1

                XLWS.Cells(StartColor, 2).Value = Trim(DR(I).Item("Pono"))
                XLWS.Cells(StartColor, 2).HorizontalAlignment = xlLeft
                XLWS.Cells(StartColor, 2).VerticalAlignment = xlCenter
                XLWS.Cells(StartColor, 2).Font.Name = "Arial"
                XLWS.Cells(StartColor, 2).Font.Size = 9
                XLWS.Cells(StartColor, 2).Font.Bold = False
                XLWS.Cells(StartColor, 2).WrapText = True
                XLWS.Cells(StartColor, 2).Borders.LineStyle = 1

                XLWS.Cells(StartColor, 5).Value = Trim(DR(I).Item("ModelNo"))
                XLWS.Cells(StartColor, 5).HorizontalAlignment = xlLeft
                XLWS.Cells(StartColor, 5).VerticalAlignment = xlCenter
                XLWS.Cells(StartColor, 5).Font.Name = "Arial"
                XLWS.Cells(StartColor, 5).Font.Size = 9
                XLWS.Cells(StartColor, 5).Font.Bold = False
                XLWS.Cells(StartColor, 5).WrapText = True
                XLWS.Cells(StartColor, 5).Borders.LineStyle = 1

                XLWS.Cells(StartColor, 6).Value = Trim(DR(I).Item("Article"))
                XLWS.Cells(StartColor, 6).HorizontalAlignment = xlLeft
                XLWS.Cells(StartColor, 6).VerticalAlignment = xlCenter
                XLWS.Cells(StartColor, 6).Font.Name = "Arial"
                XLWS.Cells(StartColor, 6).Font.Size = 9
                XLWS.Cells(StartColor, 6).Font.Bold = False
                XLWS.Cells(StartColor, 6).WrapText = True
                XLWS.Cells(StartColor, 6).Borders.LineStyle = 1

                XLWS.Cells(StartColor, 9).Value = Trim(DR(I).Item("Country"))
                XLWS.Cells(StartColor, 9).HorizontalAlignment = xlLeft
                XLWS.Cells(StartColor, 9).VerticalAlignment = xlCenter
                XLWS.Cells(StartColor, 9).Font.Name = "Arial"
                XLWS.Cells(StartColor, 9).Font.Size = 9
                XLWS.Cells(StartColor, 9).Font.Bold = False
                XLWS.Cells(StartColor, 9).WrapText = True
                XLWS.Cells(StartColor, 9).Borders.LineStyle = 1

                XLWS.Cells(StartColor, ColDest).Value = Trim(DR(I).Item("Dest"))
                XLWS.Cells(StartColor, ColDest).HorizontalAlignment = xlLeft
                XLWS.Cells(StartColor, ColDest).VerticalAlignment = xlCenter
                XLWS.Cells(StartColor, ColDest).Font.Name = "Arial"
                XLWS.Cells(StartColor, ColDest).Font.Size = 9
                XLWS.Cells(StartColor, ColDest).Font.Bold = False
                XLWS.Cells(StartColor, ColDest).WrapText = True
                XLWS.Cells(StartColor, ColDest).Borders.LineStyle = 1

                ' Colour rows are matched by numeric order id. Val turns a non-numeric id into 0.
                DR1 = Ds.Tables("RatioColor").Select("Orderid=" & Val(DR(I).Item("OrderId").ToString))

                ' n adds up the ratios of one colour line. It is reset for each colour so that the
                ' totals never carry over between lines.
                n = 0
                If DR1.Length > 0 Then
                    For J = 0 To DR1.Length - 1
                        n = 0

                        ' The colour cell shows the code and description joined by a hyphen. Trim
                        ' removes only the outer spaces of the joined text.
                        XLWS.Cells(StartColor, ColColor).Value = Trim(DR1(J).Item("ColorCode").ToString & "-" & DR1(J).Item("ColorDesc").ToString)
                        XLWS.Cells(StartColor, ColColor).HorizontalAlignment = xlLeft
                        XLWS.Cells(StartColor, ColColor).VerticalAlignment = xlCenter
                        XLWS.Cells(StartColor, ColColor).Font.Name = "Arial"
                        XLWS.Cells(StartColor, ColColor).Font.Size = 9
                        XLWS.Cells(StartColor, ColColor).Font.Bold = False
                        XLWS.Cells(StartColor, ColColor).WrapText = True
                        XLWS.Cells(StartColor, ColColor).Borders.LineStyle = 1

                        With XLWS.Cells(StartColor, ColPackType)
                            ' Only "S" shows as Solid, and every other value, including blank,
                            ' shows as Assorted.
                            If Trim(DR1(J).Item("AssortType").ToString) = "S" Then
                                .Value = "Solid"

                            Else
                                .value = "Assorted"

                            End If
                            .HorizontalAlignment = xlLeft
                            .VerticalAlignment = xlCenter
                            .Font.Name = "Arial"
                            .Font.Size = 9
                            .Font.Bold = False
                            .WrapText = True
                            .Borders.LineStyle = 1
                        End With

                        ' Type "R" also gets a yellow fill on the pack-type cell, which marks it
                        ' apart from other Assorted rows.
                        If Trim(DR1(J).Item("AssortType").ToString) = "R" Then
                            With XLWS.Range(XLWS.Cells(StartColor, ColPackType), XLWS.Cells(StartColor, ColPackType)).Interior
                                .ColorIndex = 6
                            End With
                        End If

                        ' The order fields are repeated on every colour line, so each line can be
                        ' read or filtered on its own. Supplier code, factory, style, garment and
                        ' fabric appear only on the order's first line.
                        XLWS.Cells(StartColor, 2).Value = Trim(DR(I).Item("Pono"))
                        XLWS.Cells(StartColor, 2).HorizontalAlignment = xlLeft
                        XLWS.Cells(StartColor, 2).VerticalAlignment = xlCenter
                        XLWS.Cells(StartColor, 2).Font.Name = "Arial"
                        XLWS.Cells(StartColor, 2).Font.Size = 9
                        XLWS.Cells(StartColor, 2).Font.Bold = False
                        XLWS.Cells(StartColor, 2).WrapText = True
                        XLWS.Cells(StartColor, 2).Borders.LineStyle = 1


                        XLWS.Cells(StartColor, 5).Value = Trim(DR(I).Item("ModelNo"))
                        XLWS.Cells(StartColor, 5).HorizontalAlignment = xlLeft
                        XLWS.Cells(StartColor, 5).VerticalAlignment = xlCenter
                        XLWS.Cells(StartColor, 5).Font.Name = "Arial"
                        XLWS.Cells(StartColor, 5).Font.Size = 9
                        XLWS.Cells(StartColor, 5).Font.Bold = False
                        XLWS.Cells(StartColor, 5).WrapText = True
                        XLWS.Cells(StartColor, 5).Borders.LineStyle = 1


                        XLWS.Cells(StartColor, 6).Value = Trim(DR(I).Item("Article"))
                        XLWS.Cells(StartColor, 6).HorizontalAlignment = xlLeft
                        XLWS.Cells(StartColor, 6).VerticalAlignment = xlCenter
                        XLWS.Cells(StartColor, 6).Font.Name = "Arial"
                        XLWS.Cells(StartColor, 6).Font.Size = 9
                        XLWS.Cells(StartColor, 6).Font.Bold = False
                        XLWS.Cells(StartColor, 6).WrapText = True
                        XLWS.Cells(StartColor, 6).Borders.LineStyle = 1


                        XLWS.Cells(StartColor, 9).Value = Trim(DR(I).Item("Country"))
                        XLWS.Cells(StartColor, 9).HorizontalAlignment = xlLeft
                        XLWS.Cells(StartColor, 9).VerticalAlignment = xlCenter
                        XLWS.Cells(StartColor, 9).Font.Name = "Arial"
                        XLWS.Cells(StartColor, 9).Font.Size = 9
                        XLWS.Cells(StartColor, 9).Font.Bold = False
                        XLWS.Cells(StartColor, 9).WrapText = True
                        XLWS.Cells(StartColor, 9).Borders.LineStyle = 1

                        XLWS.Cells(StartColor, ColDest).Value = Trim(DR(I).Item("Dest"))
                        XLWS.Cells(StartColor, ColDest).HorizontalAlignment = xlLeft
                        XLWS.Cells(StartColor, ColDest).VerticalAlignment = xlCenter
                        XLWS.Cells(StartColor, ColDest).Font.Name = "Arial"
                        XLWS.Cells(StartColor, ColDest).Font.Size = 9
                        XLWS.Cells(StartColor, ColDest).Font.Bold = False
                        XLWS.Cells(StartColor, ColDest).WrapText = True
                        XLWS.Cells(StartColor, ColDest).Borders.LineStyle = 1

                        Dim DRS() As DataRow

                        ' Ratio rows are picked by order id, colour id and colour serial number.
                        ' Each value goes through Val and is then quoted as text in the filter
                        ' expression.
                        DRS = Ds.Tables("RatioColorSizeQty").Select("Orderid = '" & Val(DR(I).Item("OrderId")) & "' and ColorId = '" & Val(DR1(J).Item("ColorId")) & "' and ColorSlno = '" & Val(DR1(J).Item("Cslno")) & "'")

                        If DRS.Length > 0 Then
                            ' Ratios are placed by position: the m-th matched row goes under the
                            ' m-th size header. The figures line up with the headers only when
                            ' these rows come in the same order, and in the same count, as the
                            ' "Size" table.
                            For m = 0 To DRS.Length - 1

                                With XLWS.Cells(StartColor, StartRatio + m)
                                    ' Zero or non-numeric ratios leave the cell blank instead of
                                    ' showing 0. Those cells are filled yellow just below.
                                    If Val(DRS(m).Item("Ratio").ToString) > 0 Then
                                        .Value = Val(DRS(m).Item("Ratio").ToString)
                                    Else
                                        .value = ""
                                    End If
                                    n = n + Val(DRS(m).Item("Ratio").ToString)
                                    .HorizontalAlignment = xlRight
                                    .VerticalAlignment = xlCenter
                                    .Font.Name = "Arial"
                                    .Font.Size = 9
                                    .Font.Bold = False
                                    .WrapText = True
                                    .Borders.LineStyle = 1
                                    ' This widens each size column that receives a ratio from 6 to
                                    ' ColDest.
                                    .ColumnWidth = ColDest
                                End With
                                If Val(DRS(m).Item("Ratio").ToString) = 0 Then
                                    With XLWS.Range(XLWS.Cells(StartColor, StartRatio + m), XLWS.Cells(StartColor, StartRatio + m)).Interior
                                        .ColorIndex = 6
                                    End With
                                End If
                            Next

                            ' Total shows the sum of the ratios on this line. For example, ratios
                            ' 2, 3 and 1 give 6.
                            With XLWS.Cells(StartColor, StartTotalPack)
                                .Value = Val(n)
                                .HorizontalAlignment = xlCenter
                                .VerticalAlignment = xlCenter
                                .Font.Name = "Arial"
                                .Font.Size = 9
                                .Font.Bold = True
                                .WrapText = True
                                .Borders.LineStyle = 1
                            End With

                            With XLWS.Cells(StartColor, StartMark)
                                ' Total Packs is the colour's order quantity divided by the ratio
                                ' sum, with the fraction cut off. For example, 125 over 6 gives
                                ' Int(20.83) = 20. When the sum is 0, no division is made and the
                                ' cell stays empty.
                                If n <> 0 Then .Value = Int(Val(DR1(J).Item("OrderQty")) / Val(n))
                                .HorizontalAlignment = xlRight
                                .VerticalAlignment = xlCenter
                                .Font.Name = "Arial"
                                .Font.Size = 9
                                .Font.Bold = True
                                .WrapText = True
                                .Borders.LineStyle = 1
                            End With

                        End If
                        ' Each colour line takes its own row, even when no ratio rows matched and
                        ' only the colour and order fields were written.
                        StartColor = StartColor + 1
                    Next
                End If

                ' An extra step after each order leaves one blank row between order blocks. An
                ' order with no colours uses one row for its fields and then moves on by one row.
                StartColor = StartColor + 1

            Next
            ' When the counter is under 4, the closing row is moved to row 5.
            If StartColor < 4 Then StartColor = 5

            ' A blank merged, bordered row from column B to the pack-type column closes the data.
            ' It is the last row written, so the used range reaches it.
            XLWS.Range(XLWS.Cells(StartColor, 2), XLWS.Cells(StartColor, ColPackType)).Merge()
            With XLWS.Range(XLWS.Cells(StartColor, 2), XLWS.Cells(StartColor, ColPackType))
                .Value = ""
                .HorizontalAlignment = xlCenter
                .VerticalAlignment = xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = 1
            End With

            Dim Rng As Excel.Border

            Try
                ' The row count of the used range is treated as the last row number. This matches
                ' the closing row only when the used range starts at row 1 and nothing is used
                ' further down.
                L = XLWS.UsedRange.Rows.Count
                K = StartMark
                ' The box runs from the header row (StartRow) to the Total Packs column. It gets
                ' thick black outer edges and thin black inner lines, and each Border object is
                ' released after use.
                Rng = XLWS.Range(XLWS.Cells(StartRow, 2), XLWS.Cells(L, K)).Borders(XlBordersIndex.xlEdgeBottom)
                Rng.LineStyle = XlLineStyle.xlContinuous
                Rng.Weight = XlBorderWeight.xlThick
                Rng.ColorIndex = 1
                Rng = Nothing
                Rng = XLWS.Range(XLWS.Cells(StartRow, 2), XLWS.Cells(L, K)).Borders(XlBordersIndex.xlEdgeLeft)
                Rng.LineStyle = XlLineStyle.xlContinuous
                Rng.Weight = XlBorderWeight.xlThick
                Rng.ColorIndex = 1
                Rng = Nothing
                Rng = XLWS.Range(XLWS.Cells(StartRow, 2), XLWS.Cells(L, K)).Borders(XlBordersIndex.xlEdgeTop)
                Rng.LineStyle = XlLineStyle.xlContinuous
                Rng.Weight = XlBorderWeight.xlThick
                Rng.ColorIndex = 1
                Rng = Nothing
                Rng = XLWS.Range(XLWS.Cells(StartRow, 2), XLWS.Cells(L, K)).Borders(XlBordersIndex.xlEdgeRight)
                Rng.LineStyle = XlLineStyle.xlContinuous
                Rng.Weight = XlBorderWeight.xlThick
                Rng.ColorIndex = 1
                Rng = Nothing
                Rng = XLWS.Range(XLWS.Cells(StartRow, 2), XLWS.Cells(L, K)).Borders(XlBordersIndex.xlInsideHorizontal)
                Rng.LineStyle = XlLineStyle.xlContinuous
                Rng.Weight = XlBorderWeight.xlThin
                Rng.ColorIndex = 1
                Rng = Nothing
                Rng = XLWS.Range(XLWS.Cells(StartRow, 2), XLWS.Cells(L, K)).Borders(XlBordersIndex.xlInsideVertical)
                Rng.LineStyle = XlLineStyle.xlContinuous
                Rng.Weight = XlBorderWeight.xlThin
                Rng.ColorIndex = 1
                Rng = Nothing

            Catch ex As Exception
            End Try
            ' The next section can start on the row after the used range.
            ColLendDet = L + 1
            Return ColLendDet

        End If
        ' This is reached only when no order matched, and it returns the first data row set above.
        Return ColLendDet

    End Function
End Class
