' Writes a ratio packing block into the worksheet XLWS below row IntMaxRow. The block has a yellow
' title, a header row of twelve fixed columns, one column for each row of the "Size" table, and
' Total and Total Packs columns. Below the header it writes one line for each color of each
' selected order. Each line is first built in a DataTable row whose column order mirrors the sheet
' from column 2 onward, then written in one assignment through ItemArray. A style picture from the
' "ImageDate" table is placed beside the first data lines, and the row after the used range is
' returned so the caller can continue below it.
Imports System.IO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class Excel2


#Region "Ratio Format Printing"

    ''' <summary>
    ''' StrRatioOrder is a list of order ids whose last character is dropped before filtering. Ds
    ''' must supply table 0 with the order rows, plus the Size, ImageDate, RatioColor and
    ''' RatioColorSizeQty tables. The shared class members XLWS, ColDest, ColColor, ColFabric and
    ''' ColPackType fix the target sheet and several column positions.
    ''' </summary>
    Function FactoryOrderSheetRatioPrinting(ByVal IntMaxRow As Integer, ByVal Ds As DataSet, ByVal StrRatioOrder As String) As Integer
        Dim sizeStartColumn, sizeEndColumn, I, TotRowind1, TotRowind, RowIt, MaxRow1 As Integer
        Dim intRow, SizeCount As Integer
        Dim colorrowIt, SizeInd As Integer
        Dim ImageData() As Byte
        Dim Colorrows(), Findcolor(), Findsize() As DataRow, TdsDtrow As DataRow
        Dim DtDetails As DataTable
        Dim Currow As Integer
        Dim PackQty, AllColorColSelect As Integer
        Dim RowCount As Integer
        Dim TotalRow As Integer
        ' One blank row is left between earlier content and the block. For example, IntMaxRow 10
        ' puts the title on row 12, the headers on row 13 and the first data line on row 14.
        intRow = IntMaxRow + 2
        Currow = intRow + 1
        XLWS.Range(XLWS.Cells(intRow, 2), XLWS.Cells(intRow, 4)).Merge()
        With XLWS.Range(XLWS.Cells(intRow, 2), XLWS.Cells(intRow, 4))
            .Value = "RATIO PACKING DETAILS"
            .HorizontalAlignment = Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = ColDest
            .Font.Bold = True
            .Font.Underline = True
        End With
        XLWS.Range(XLWS.Cells(intRow, 2), XLWS.Cells(intRow, 4)).Interior.ColorIndex = 6
        'For Packtable

        DtDetails = New DataTable
        ' The order of these columns is the order of cells written from column B by the ItemArray
        ' assignment further down. The twelve fixed columns land in B through M, so reordering or
        ' adding a column here shifts every value on the sheet.
        DtDetails.Columns.Add("Pono", Type.GetType("System.String"))
        DtDetails.Columns.Add("Image", Type.GetType("System.Byte"))
        DtDetails.Columns.Add("Factory", Type.GetType("System.String"))
        DtDetails.Columns.Add("ModelNo", Type.GetType("System.String"))
        DtDetails.Columns.Add("Article", Type.GetType("System.String"))
        DtDetails.Columns.Add("Style", Type.GetType("System.String"))
        DtDetails.Columns.Add("Garment", Type.GetType("System.String"))
        DtDetails.Columns.Add("Country", Type.GetType("System.String"))
        DtDetails.Columns.Add("Dest", Type.GetType(" System.String"))
        DtDetails.Columns.Add("ColorCode", Type.GetType("System.String"))
        DtDetails.Columns.Add("Fabric", Type.GetType("System.String"))
        DtDetails.Columns.Add("PackType", Type.GetType("System.String"))

        'Po
        With XLWS.Cells(Currow, 2)
            .Value = "PONO"
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = ColDest
        End With

        'ImageConten
        With XLWS.Cells(Currow, 3)
            .Value = "Style Pic."
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = ColDest
        End With
        'Factory
        With XLWS.Cells(Currow, 4)
            .Value = "Factory"
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .VerticalAlignment = Constants.xlCenter
            .ColumnWidth = 50
        End With
        'Modelno
        With XLWS.Cells(Currow, 5)
            .Value = "ModelNo"
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = ColDest
        End With
        'Article
        With XLWS.Cells(Currow, 6)
            .Value = "ArtNo"
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = ColDest
        End With
        'Style
        With XLWS.Cells(Currow, 7)
            .Value = "Style"
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = ColDest
        End With
        'Garment
        With XLWS.Cells(Currow, 8)
            .Value = "Garment"
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = 25
        End With
        'Country
        With XLWS.Cells(Currow, 9)
            .Value = "Country"
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = ColDest
        End With
        'Destination 
        With XLWS.Cells(Currow, ColDest)
            .Value = "Destination"
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = 15
        End With
        'Color
        With XLWS.Cells(Currow, ColColor)
            .Value = "Color"
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = ColDest
        End With
        'Fabric
        With XLWS.Cells(Currow, ColFabric)
            .Value = "Fabric"
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = 50
        End With
        'PackType
        With XLWS.Cells(Currow, ColPackType)
            .Value = "Pack Type"
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = ColDest
        End With

        ' Column 14 (N) is the first column after the twelve fixed columns in B..M. sizeEndColumn
        ' is one past the last size column and becomes the Total column. With 5 sizes, the sizes
        ' fill columns 14..18, Total is 19 and Total Packs is 20.
        sizeStartColumn = 14
        sizeEndColumn = sizeStartColumn + Ds.Tables("Size").Rows.Count
        For I = 0 To Ds.Tables("Size").Rows.Count - 1
            With XLWS.Cells(Currow, sizeStartColumn + I)
                .numberFormat = "@"
                .Value = Ds.Tables("Size").Rows(I).Item("ASize").ToString
                .HorizontalAlignment = Constants.xlCenter
                .VerticalAlignment = Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = 1
                .ColumnWidth = 6
            End With
            ' Size columns are named from 1 (Size1, Size2, ...) to match the SizeInd + 1 lookups
            ' used when the ratios are filled.
            DtDetails.Columns.Add("Size" & I + 1, Type.GetType("System.String"))
        Next
        ' Total is the last DataTable column, so the ItemArray write ends exactly at the Total
        ' column. Its cell is then overwritten with the ratio sum.
        DtDetails.Columns.Add("Total", Type.GetType("System.Double"))
        'QTy
        AllColorColSelect = sizeEndColumn
        PackQty = AllColorColSelect + 1
        With XLWS.Cells(Currow, AllColorColSelect)
            .Value = "Total"
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = ColDest
        End With
        With XLWS.Cells(Currow, PackQty)
            .Value = "Total Packs"
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
            .ColumnWidth = ColDest
        End With

        ' TotRowind1 is the moving cursor for data lines. TotRowind keeps the first data row.
        TotRowind = Currow + 1
        TotRowind1 = TotRowind
        'load the image


        Try
            ' Any failure here is swallowed and the block is built without a picture. That
            ' includes a missing table or row, a value that is not a byte array, unreadable image
            ' data, or a file error. The picture is anchored at column C of the first data row,
            ' takes that column's width and is 50 points high.
            ImageData = CType(Ds.Tables("ImageDate").Rows(0).Item("ImageData"), Byte())
            If ImageData.Length > 1 Then
                Using Ms As MemoryStream = New MemoryStream(ImageData)
                Try


                    Using image As System.Drawing.Image = System.Drawing.Bitmap.FromStream(Ms)
                    ' AddPicture takes a file name, so the image is saved to a fixed path first,
                    ' and any earlier file there is deleted beforehand.
                    If File.Exists("C:\XmlData\1.jpg") = True Then File.Delete("C:\XmlData\1.jpg")
                    image.Save("C:\XmlData\1.jpg")
                    With XLWS
                        .Shapes.AddPicture("C:\XmlData\1.jpg", Microsoft.Office.Core.MsoTriState.msoTrue, Microsoft.Office.Core.MsoTriState.msoTrue, XLWS.Range(XLWS.Cells(TotRowind1, 3), XLWS.Cells(TotRowind1 + 4, 3)).Left, XLWS.Range(XLWS.Cells(TotRowind1, 3), XLWS.Cells(TotRowind1 + 4, 3)).Top, XLWS.Range(XLWS.Cells(TotRowind1, 3), XLWS.Cells(TotRowind1 + 4, 3)).Width, 50)
                    End With
                    End Using
                Catch ex As Exception
                End Try
                End Using
            End If
        Catch ex As Exception
        End Try


        ' The last character is removed, so "12,15," becomes "12,15" and the filter reads "OrderId
        ' In(12,15)". An empty string is passed through unchanged.
        If Len(StrRatioOrder) > 0 Then
            StrRatioOrder = StrRatioOrder.Substring(0, Len(StrRatioOrder) - 1)
        End If
        Colorrows = Ds.Tables(0).Select("OrderId In(" & Trim(StrRatioOrder) & ")")

        ' When no orders match, only the title and headers are written, and the first data row
        ' (header row + 1) is returned.
        If Colorrows.Length = 0 Then
            TotalRow = TotRowind1
        Else
            For RowIt = 0 To Colorrows.Length - 1
                ' This row carries the order-level fields and is reused for the order's first
                ' color. Rows created for later colors set only the color, pack type, PO, model,
                ' article, country and destination. Their Factory, Style, Garment and Fabric cells
                ' are therefore left empty.
                TdsDtrow = DtDetails.NewRow()
                TdsDtrow.Item("Factory") = Trim(Colorrows(RowIt).Item("Factory"))
                TdsDtrow.Item("Style") = Trim(Colorrows(RowIt).Item("StyleNo"))
                TdsDtrow.Item("Garment") = Trim(Colorrows(RowIt).Item("Garment"))
                TdsDtrow.Item("Fabric") = Trim(Colorrows(RowIt).Item("Fabric"))
                'For PoDetails

                TdsDtrow.Item("Pono") = Trim(Colorrows(RowIt).Item("Pono"))
                TdsDtrow.Item("ModelNo") = Trim(Colorrows(RowIt).Item("ModelNo"))
                TdsDtrow.Item("Article") = Trim(Colorrows(RowIt).Item("Article"))
                TdsDtrow.Item("Country") = Trim(Colorrows(RowIt).Item("Country"))
                TdsDtrow.Item("Dest") = Trim(Colorrows(RowIt).Item("Dest"))

                '++++++++++++++++++++++++++++++++++++++color++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                Findcolor = Ds.Tables("RatioColor").Select("Orderid=" & CType(Val(Colorrows(RowIt).Item("OrderId").ToString), Double))
                ' RowCount sums the size ratios of one color line. It is reset for every color and
                ' later becomes both the Total cell and the pack divisor.
                RowCount = 0

                If Findcolor.Length > 0 Then
                    For colorrowIt = 0 To Findcolor.Length - 1
                        If colorrowIt <> 0 Then
                            TdsDtrow = DtDetails.NewRow()
                        End If
                        RowCount = 0
                        TdsDtrow.Item("ColorCode") = Trim(Findcolor(colorrowIt).Item("ColorCode").ToString) & "-" & Trim(Findcolor(colorrowIt).Item("ColorDesc").ToString)
                        ' "S" is shown as Solid and every other code as Assorted. Code "R" also
                        ' paints the Pack Type cell of the current line yellow.
                        If Trim(Findcolor(colorrowIt).Item("AssortType").ToString) = "S" Then
                            TdsDtrow.Item("PackType") = "Solid"
                        Else
                            TdsDtrow.Item("PackType") = "Assorted"
                        End If
                        If (Trim(Findcolor(colorrowIt).Item("AssortType").ToString) = "R") Then
                            With XLWS.Range(XLWS.Cells(TotRowind1, ColPackType), XLWS.Cells(TotRowind1, ColPackType)).Interior
                                .ColorIndex = 6
                            End With
                        End If

                        TdsDtrow.Item("Pono") = Trim(Colorrows(RowIt).Item("Pono"))

                        TdsDtrow.Item("ModelNo") = Trim(Colorrows(RowIt).Item("ModelNo"))
                        TdsDtrow.Item("Article") = Trim(Colorrows(RowIt).Item("Article"))
                        TdsDtrow.Item("Country") = Trim(Colorrows(RowIt).Item("Country"))
                        TdsDtrow.Item("Dest") = Trim(Colorrows(RowIt).Item("Dest"))

                        'find the color size qty
                        Findsize = Ds.Tables("RatioColorSizeQty").Select("Orderid = '" & CType(Val(Colorrows(RowIt).Item("OrderId")), Double) & "' and ColorId = '" & CType(Val(Findcolor(colorrowIt).Item("ColorId")), Double) & "' and ColorSlno = '" & CType(Val(Findcolor(colorrowIt).Item("Cslno")), Double) & "'")
                        ' When a color has no size rows, nothing is written for it, but the cursor
                        ' still advances, leaving that line empty apart from any Pack Type
                        ' highlight.
                        If Findsize.Length > 0 Then
                            For SizeInd = 0 To Findsize.Length - 1
                                ' Positive ratios are stored as numbers and other values as empty
                                ' text. Only an exact zero also paints its size cell yellow on the
                                ' sheet.
                                If CType(Val(Findsize(SizeInd).Item("Ratio").ToString), Double) > 0 Then
                                    TdsDtrow.Item("Size" & SizeInd + 1) = CType(Val(Findsize(SizeInd).Item("Ratio").ToString), Double)
                                Else
                                    TdsDtrow.Item("Size" & SizeInd + 1) = ""
                                End If
                                RowCount = RowCount + CType(Val(Findsize(SizeInd).Item("Ratio").ToString), Double)
                                If CType(Val(Findsize(SizeInd).Item("Ratio").ToString), Double) = 0 Then
                                    With XLWS.Range(XLWS.Cells(TotRowind1, sizeStartColumn + SizeInd), XLWS.Cells(TotRowind1, sizeStartColumn + SizeInd)).Interior
                                        .ColorIndex = 6
                                    End With
                                End If
                            Next
                            ' The whole DtDetails row is written across columns B..Total in one
                            ' call.
                            XLWS.Range(XLWS.Cells(TotRowind1, 2), XLWS.Cells(TotRowind1, AllColorColSelect)).Value = TdsDtrow.ItemArray
                            With XLWS.Cells(TotRowind1, AllColorColSelect)
                                ' This replaces the Total value copied from the DataTable row with
                                ' the integer ratio sum.
                                .Value = Val(RowCount)
                                .HorizontalAlignment = Constants.xlCenter
                                .VerticalAlignment = Constants.xlCenter
                                .Font.Name = "Arial"
                                .Font.Size = 9
                                .Font.Bold = True
                                .WrapText = True
                                .Borders.LineStyle = 1
                            End With
                            With XLWS.Cells(TotRowind1, PackQty)
                                ' Packs are the color's order quantity divided by the ratio sum,
                                ' truncated by Int. For ratios 1,2,2,1 (sum 6), 1200 pieces gives
                                ' 200 packs and 1205 also gives 200. With a zero sum the cell
                                ' stays empty, which avoids dividing by zero.
                                If RowCount > 0 Then .Value = Int(Val(Findcolor(colorrowIt).Item("OrderQty")) / Val(RowCount))
                                .HorizontalAlignment = Constants.xlRight
                                .VerticalAlignment = Constants.xlCenter
                                .Font.Name = "Arial"
                                .Font.Size = 9
                                .Font.Bold = True
                                .WrapText = True
                                .Borders.LineStyle = 1
                            End With
                        End If
                        ' Each color takes one sheet row.
                        TotRowind1 = TotRowind1 + 1
                    Next

                End If

                ' An extra row is skipped after each order's color lines, separating one order
                ' from the next.
                TotRowind1 = TotRowind1 + 1
            Next
            ' Keeps the closing row at row 5 or later when the cursor is very small.
            If TotRowind1 < 4 Then
                TotRowind1 = 5
            End If
            ' A merged, bordered empty row from B to the Pack Type column closes the data lines.
            XLWS.Range(XLWS.Cells(TotRowind1, 2), XLWS.Cells(TotRowind1, ColPackType)).Merge()
            With XLWS.Range(XLWS.Cells(TotRowind1, 2), XLWS.Cells(TotRowind1, ColPackType))
                .Value = ""
                .HorizontalAlignment = Constants.xlCenter
                .VerticalAlignment = Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = 1
            End With
            Try
                ' The used range's row count is treated as the last row of the sheet, and the
                ' formatting below spans from the header row to it. Errors in this formatting are
                ' swallowed.
                MaxRow1 = XLWS.UsedRange.Rows.Count
                Dim MaxCol As Integer = PackQty
                ' Every row from the header down gets height 25, across columns B through Total
                ' Packs.
                XLWS.Range(XLWS.Cells(Currow, 2), XLWS.Cells(MaxRow1, MaxCol)).RowHeight = 25
                With XLWS.Range(XLWS.Cells(Currow, 2), XLWS.Cells(MaxRow1, MaxCol)).Borders
                    ' Thick black outer edges (bottom, left and top) frame the block.
                    With .Item(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .Weight = Excel.XlBorderWeight.xlThick
                        .ColorIndex = 1
                    End With
                    With .Item(Excel.XlBordersIndex.xlEdgeLeft)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .Weight = Excel.XlBorderWeight.xlThick
                        .ColorIndex = 1
                    End With
                    With .Item(Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .Weight = Excel.XlBorderWeight.xlThick
                        .ColorIndex = 1
                    End With
                    With .Item(ColDest)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .Weight = Excel.XlBorderWeight.xlThick
                        .ColorIndex = 1
                    End With
                    With .Item(ColFabric)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .Weight = Excel.XlBorderWeight.xlThin
                        .ColorIndex = 1
                    End With
                    With .Item(ColColor)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .Weight = Excel.XlBorderWeight.xlThin
                        .ColorIndex = 1
                    End With
                End With
            Catch ex As Exception
            End Try
            ' The next free row is returned. If the used-range count itself failed, MaxRow1 keeps
            ' its default 0 and 1 is returned.
            TotalRow = MaxRow1 + 1
        End If
        'Return Max row
        Return (TotalRow)
    End Function

#End Region

End Class
