' Appends a ratio packing block to the worksheet in XLWS, starting two rows below the row passed
' in. The block has a title, a header row whose size columns come from the Size table, an optional
' picture, and one row per order colour with its size ratios, ratio total and pack count.
' FactoryOrderSheetRatioPrinting reads the orders named in StrRatioOrder from the first table of
' the DataSet. For each order it finds its colours in RatioColor, then each colour's ratios in
' RatioColorSizeQty, matched on order, colour and colour serial. It relies on the class members
' XLWS, ColCountry, ColDest, ColColor, ColFabric and ColPackType being set before the call, and
' returns a row number for the caller's next section.
Imports System.IO
Partial Public Class Excel_Reports

#Region "Factory Supplier merged order sheet Prining"

    ''' <summary>
    ''' IntMaxRow is the last row already used above this block. StrRatioOrder is a list of order
    ''' ids in the form an In filter expects, with one extra trailing character that is cut off
    ''' before use.
    ''' </summary>
    Public Function FactoryOrderSheetRatioPrinting(ByVal IntMaxRow As Integer, ByVal Ds As DataSet, ByVal StrRatioOrder As String) As Integer

        Dim IntSNoCol, IntRatioSizeColStart, IntRatioSizeColEnd As Integer
        Dim IntTotalCol, IntMergerCol As Integer
        Dim IntClPosRow, IntClSlnoCol As Integer
      
        ' The title goes two rows below IntMaxRow and the headers one row below that, so
        ' IntClSlnoCol holds a row number despite its name. With IntMaxRow = 10, the title is on
        ' row 12, the headers are on row 13 and the first data row is 14.
        IntClPosRow = IntMaxRow + 2
        IntClSlnoCol = IntClPosRow + 1

        ' The cells are merged before the value is written, so the title centres across columns 2
        ' to 4. The font size here, like most column widths set below, is taken from ColCountry.
        XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntClPosRow, 4)).Merge()
        With XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntClPosRow, 4))
            .Value = "RATIO PACKING DETAILS"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = ColCountry
            .Font.Bold = True
            .Font.Underline = True
        End With
        ' The same palette index 6 fill is used later for 'R' pack types and for zero ratios.
        XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntClPosRow, 4)).Interior.ColorIndex = 6

        ''---Supplier----------------------------------------------------------
        With XLWS.Cells(IntClSlnoCol, 2)
            ' Fixed columns 2 to 9 hold order fields, and the data loop below writes to the same
            ' literal column numbers, so moving a header here means moving its value there as
            ' well.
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

        ''---PONO----------------------------------------------------------
        With XLWS.Cells(IntClSlnoCol, 3)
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

        ' No order field is ever written to column 4. The picture below is anchored in this
        ' column, across the first five data rows.
        With XLWS.Cells(IntClSlnoCol, 4)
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

        '' Factory------------------------------------------------------------
        With XLWS.Cells(IntClSlnoCol, 5)
            .Value = "Factory"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
            .ColumnWidth = ColCountry
        End With
        ''--------------Modelno---------------------------------------------
        With XLWS.Cells(IntClSlnoCol, 6)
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
        ''--------------Article Size----------------------------------------
        With XLWS.Cells(IntClSlnoCol, 7)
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

        With XLWS.Cells(IntClSlnoCol, 8)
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

        With XLWS.Cells(IntClSlnoCol, 9)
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
        ''---------------Country---------------------------------------------------
        With XLWS.Cells(IntClSlnoCol, ColCountry)
            ' From here on, header positions come from class members rather than literals, so
            ' their order on the sheet follows how ColCountry, ColDest, ColColor, ColFabric and
            ' ColPackType are set.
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

        With XLWS.Cells(IntClSlnoCol, ColDest)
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

        With XLWS.Cells(IntClSlnoCol, ColColor)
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

        With XLWS.Cells(IntClSlnoCol, ColFabric)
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

        With XLWS.Cells(IntClSlnoCol, ColPackType)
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
        ' Size headers start at the fixed column 15, one column per Size row, and Total takes the
        ' column just after them. With 4 sizes, the sizes fill columns 15 to 18, Total is 19 and
        ' Total Packs is 20.
        IntSNoCol = 15
        IntRatioSizeColEnd = IntSNoCol + Ds.Tables("Size").Rows.Count
        '---------------------Size Slno--------------------------
        For IntRS As Integer = 0 To Ds.Tables("Size").Rows.Count - 1
            ' Text format is set before the value, so size labels that look like numbers keep
            ' their exact text instead of being converted by Excel.
            With XLWS.Cells(IntClSlnoCol, IntSNoCol + IntRS)
                .NumberFormat = "@"
                .Value = Ds.Tables("Size").Rows(IntRS)("ASize").ToString
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlSolid
                .ColumnWidth = 6
            End With
        Next

        '-----------------------Total-------------------
        IntTotalCol = IntRatioSizeColEnd
        IntMergerCol = IntTotalCol + 1

        With XLWS.Cells(IntClSlnoCol, IntTotalCol)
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

        ' The header row is complete here. A new column must also be written at the same index in
        ' the data loop, or its values will land under another header.
        With XLWS.Cells(IntClSlnoCol, IntMergerCol)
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

        Dim IntImageClSnoCol, IntImageClPosRow, IntImageMaxRow As Integer

        ' Data starts one row below the headers. IntImageClPosRow is also the moving output row
        ' for the rest of the method, not only the picture's anchor.
        IntImageClSnoCol = IntClSlnoCol + 1
        IntImageClPosRow = IntImageClSnoCol

        ' Any failure while reading or placing the picture is swallowed, including a missing
        ' ImageDate table or row. In that case the report is written without a picture and the
        ' rows start in the same place.
        Try
            ''----Image set code
            Dim BytImage() As Byte
            ' Only the first row of ImageDate is read.
            BytImage = Ds.Tables("ImageDate").Rows(0).Item("ImageData")
            ' Byte arrays of zero or one byte are skipped, so no picture is added for them.
            If BytImage.Length > 1 Then
                Try
                    Using MStream As New MemoryStream(BytImage)
                    Dim Image As Image

                    Image = Image.FromStream(MStream)
                    Using Image
                    ' AddPicture inserts from a file, so the image is first saved to this fixed
                    ' path, replacing any file already there. The picture's left, top and width
                    ' come from the column 4 range covering the first data row and the four rows
                    ' below it, and its height is fixed at 50. The Using blocks release the stream
                    ' and the image after insertion.
                    If File.Exists("C:\XmlData\1.jpg") = True Then
                        File.Delete("C:\XmlData\1.jpg")
                    End If
                    Image.Save("C:\XmlData\1.jpg")

                    ''-----------Wordsheet Image adding Autofit-----------------------

                    XLWS.Shapes.AddPicture("C:\XmlData\1.jpg", Microsoft.Office.Core.MsoTriState.msoTrue, Microsoft.Office.Core.MsoTriState.msoTrue, XLWS.Range(XLWS.Cells(IntImageClPosRow, 4), XLWS.Cells(IntImageClPosRow + 4, 4)).Left, XLWS.Range(XLWS.Cells(IntImageClPosRow, 4), XLWS.Cells(IntImageClPosRow + 4, 4)).Top, XLWS.Range(XLWS.Cells(IntImageClPosRow, 4), XLWS.Cells(IntImageClPosRow + 4, 4)).Width, 50)
                    End Using
                    End Using
                Catch ex As Exception

                End Try
            End If

        Catch ex As Exception

        End Try


        Dim StrFilterOrder() As DataRow
        Dim StrFabric As String = ""
        Dim StrPack As String = ""
        Dim IntGTotPack As Integer

        If Len(StrRatioOrder) > 0 Then
            ' Drops the last character, so "12,15," becomes "12,15" and the filter reads OrderId
            ' In(12,15). An empty string is left unchanged.
            StrRatioOrder = StrRatioOrder.Substring(0, Len(StrRatioOrder) - 1)
        End If
        StrFilterOrder = Ds.Tables(0).Select("OrderId In(" & Trim(StrRatioOrder) & ")")
        ' When no order matches, only the title, the headers and possibly the picture are written.
        ' No closing row or borders are added, and the first data row (IntMaxRow + 4) is returned.
        If StrFilterOrder.Length = 0 Then
            FactoryOrderSheetRatioPrinting = IntImageClPosRow
            Exit Function
        End If

        ' Each order writes its own fields on the current row, then writes one row per colour
        ' starting on that same row, then moves down one more row. An order with two colours
        ' starting on row 14 fills rows 14 and 15 and leaves 16 blank, and the next order starts
        ' on 17. An order with no colours takes one row, and the next order follows directly.
        For IntC As Integer = 0 To StrFilterOrder.Length - 1

            ' Supplier, factory, style, garment and fabric are written only on the order's first
            ' row. Pono, ModelNo, Article, Country and Dest are written again on every colour row,
            ' so each colour line repeats them.
            With XLWS.Cells(IntImageClPosRow, 2)
                .Value = StrFilterOrder(IntC)("SupplierCode")
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlSolid
            End With

            With XLWS.Cells(IntImageClPosRow, 5)
                .Value = Trim(StrFilterOrder(IntC)("Factory"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlSolid
            End With


            With XLWS.Cells(IntImageClPosRow, 8)
                .Value = Trim(StrFilterOrder(IntC)("StyleNo"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlSolid
            End With

            With XLWS.Cells(IntImageClPosRow, 9)
                .Value = Trim(StrFilterOrder(IntC)("Garment"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlSolid
            End With

            With XLWS.Cells(IntImageClPosRow, ColFabric)
                .Value = Trim(StrFilterOrder(IntC)("Fabric"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlSolid
            End With

            '' Po No-------------------------------------------------------------------

            With XLWS.Cells(IntImageClPosRow, 3)
                ' Pono, ModelNo and Article are centred, while the free-text fields in columns 2,
                ' 5, 8, 9 and the fabric column are left aligned.
                .Value = Trim(StrFilterOrder(IntC)("Pono"))
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlSolid ' Solid
            End With

            With XLWS.Cells(IntImageClPosRow, 6)
                .Value = Trim(StrFilterOrder(IntC)("ModelNo"))
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlSolid ' Solid
            End With

            ''---Article No----------------------------------------------------------------------------

            With XLWS.Cells(IntImageClPosRow, 7)
                .Value = Trim(StrFilterOrder(IntC)("Article"))
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlSolid ' Solid
            End With

            ''Country--------------------------------------------------------------

            With XLWS.Cells(IntImageClPosRow, ColCountry)
                ' The first colour row rewrites this cell centred, so the left alignment only
                ' remains when the order has no colours.
                .Value = Trim(StrFilterOrder(IntC)("Country"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlSolid
            End With

            With XLWS.Cells(IntImageClPosRow, ColDest)
                .Value = Trim(StrFilterOrder(IntC)("Dest"))
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlSolid
            End With

            '--------------------------Color---------------------------

            Dim StrOrderColor() As DataRow
            Dim IntTotalPacks As Integer
            IntTotalPacks = 0
            ' The order id goes through Val before it is placed in the filter, so a non-numeric id
            ' is looked up as 0.
            StrOrderColor = Ds.Tables("RatioColor").Select("Orderid=" & Val(StrFilterOrder(IntC)("OrderId").ToString))

            If StrOrderColor.Length > 0 Then

                For IntI As Integer = 0 To StrOrderColor.Length - 1
                    ' The sum restarts for each colour, so Total and Total Packs are per colour
                    ' line, not per order.
                    IntTotalPacks = 0
                    With XLWS.Cells(IntImageClPosRow, ColColor)
                        ' The code is trimmed only on the right and joined to the fully trimmed
                        ' description with a hyphen.
                        .value = RTrim(StrOrderColor(IntI)("ColorCode").ToString) & "-" & Trim(StrOrderColor(IntI)("ColorDesc").ToString)
                        .HorizontalAlignment = Excel.Constants.xlCenter
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                        .Borders.LineStyle = Excel.Constants.xlSolid
                    End With
                    '-------------------------Pack Type-------------------

                    With XLWS.Cells(IntImageClPosRow, ColPackType)
                        ' Only the code "S" shows as Solid. Every other value, including a blank
                        ' one, shows as Assorted.
                        If Trim(StrOrderColor(IntI)("AssortType").ToString) = "S" Then
                            .Value = "Solid"
                        Else
                            .value = "Assorted"
                        End If
                        .HorizontalAlignment = Excel.Constants.xlCenter
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                        .Borders.LineStyle = Excel.Constants.xlSolid
                    End With

                    ' The code "R" also shows as Assorted but gets the palette 6 fill, which sets
                    ' it apart from other assorted codes.
                    If Trim(StrOrderColor(IntI)("AssortType").ToString) = "R" Then
                        With XLWS.Range(XLWS.Cells(IntImageClPosRow, ColPackType), XLWS.Cells(IntImageClPosRow, ColPackType)).Interior
                            .ColorIndex = 6
                        End With
                    End If

                    ' These repeat the order values on the colour row. For the first colour this
                    ' rewrites the cells the order row already set, and for later colours it fills
                    ' the new row.
                    With XLWS.Cells(IntImageClPosRow, 3)
                        .Value = Trim(StrFilterOrder(IntC)("Pono"))
                        .HorizontalAlignment = Excel.Constants.xlCenter
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                        .Borders.LineStyle = Excel.Constants.xlSolid
                    End With
                    ''--Model------------------------------------------	

                    With XLWS.Cells(IntImageClPosRow, 6)
                        .Value = Trim(StrFilterOrder(IntC)("ModelNo"))
                        .HorizontalAlignment = Excel.Constants.xlCenter
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                        .Borders.LineStyle = Excel.Constants.xlSolid
                    End With

                    '' Article------------------------------------------


                    With XLWS.Cells(IntImageClPosRow, 7)
                        .Value = Trim(StrFilterOrder(IntC)("Article"))
                        .HorizontalAlignment = Excel.Constants.xlCenter
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                        .Borders.LineStyle = Excel.Constants.xlSolid
                    End With
                    ''Country--------------------------------------------------------------

                    With XLWS.Cells(IntImageClPosRow, ColCountry)
                        .Value = Trim(StrFilterOrder(IntC)("Country"))
                        .HorizontalAlignment = Excel.Constants.xlCenter
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                        .Borders.LineStyle = Excel.Constants.xlSolid
                    End With

                    With XLWS.Cells(IntImageClPosRow, ColDest)
                        .Value = Trim(StrFilterOrder(IntC)("Dest"))
                        .HorizontalAlignment = Excel.Constants.xlCenter
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                        .Borders.LineStyle = Excel.Constants.xlSolid
                    End With

                    ''Size---------------------------------------------------------------
                    Dim StrColorSize() As DataRow
                    ' A size row must match all three of order id, colour id and colour serial
                    ' Cslno. Each value goes through Val and is quoted, so the comparison follows
                    ' the column types of RatioColorSizeQty.
                    StrColorSize = Ds.Tables("RatioColorSizeQty").Select("Orderid = '" & Val(StrFilterOrder(IntC)("OrderId")) & "' and ColorId = '" & Val(StrOrderColor(IntI)("ColorId")) & "' and ColorSlno = '" & Val(StrOrderColor(IntI)("Cslno")) & "'")
                    ' With no ratio rows, nothing is written to the size columns or to Total, and
                    ' IntTotalPacks stays 0, so Total Packs also stays blank.
                    If StrColorSize.Length > 0 Then
                        For IntQ As Integer = 0 To StrColorSize.Length - 1
                            ' The Qth matching row goes to column 15 + Q, under the Qth size
                            ' header. The placement therefore relies on RatioColorSizeQty rows
                            ' coming in the same order as the Size table, and more ratio rows than
                            ' sizes would reach the Total column.
                            With XLWS.Cells(IntImageClPosRow, IntSNoCol + IntQ)
                                ' A ratio of zero or below leaves the cell blank, but its raw
                                ' value is still added to the total.
                                If Val(StrColorSize(IntQ)("Ratio").ToString) > 0 Then
                                    .Value = Val(StrColorSize(IntQ)("Ratio").ToString)
                                Else
                                    .value = ""
                                End If
                                IntTotalPacks = IntTotalPacks + (Val(StrColorSize(IntQ)("Ratio").ToString))
                                .HorizontalAlignment = Excel.Constants.xlRight
                                .VerticalAlignment = Excel.Constants.xlCenter
                                .Font.Name = "Arial"
                                .Font.Size = 9
                                .Font.Bold = False
                                .WrapText = True
                                .Borders.LineStyle = Excel.Constants.xlSolid
                                .ColumnWidth = ColCountry

                            End With
                            ' Only an exact zero gets the fill, so a negative ratio shows as blank
                            ' without the highlight.
                            If Val(StrColorSize(IntQ)("Ratio").ToString) = 0 Then
                                With XLWS.Range(XLWS.Cells(IntImageClPosRow, IntSNoCol + IntQ), XLWS.Cells(IntImageClPosRow, IntSNoCol + IntQ)).Interior
                                    .ColorIndex = 6
                                End With
                            End If
                        Next
                        ' Total shows this colour's ratio sum. For example, ratios 2, 3, 3 and 2
                        ' show 10, and that same sum is then used to divide OrderQty into packs.
                        With XLWS.Cells(IntImageClPosRow, IntTotalCol)
                            .Value = Val(IntTotalPacks)
                            .HorizontalAlignment = Excel.Constants.xlCenter
                            .VerticalAlignment = Excel.Constants.xlCenter
                            .Font.Name = "Arial"
                            .Font.Size = 9
                            .Font.Bold = True
                            .WrapText = True
                            .Borders.LineStyle = Excel.Constants.xlSolid
                        End With
                    End If
                    ''----No Of Packs-------------------------------------
                    With XLWS.Cells(IntImageClPosRow, IntMergerCol)
                        ' Packs are the order quantity divided by the ratio sum, with the fraction
                        ' dropped. For example, 1005 with ratios 2, 3, 3 and 2 gives 1005 / 10 =
                        ' 100. With a sum of 0 the cell stays blank.
                        If IntTotalPacks <> 0 Then .Value = Int(Val(StrFilterOrder(IntC)("OrderQty")) / Val(IntTotalPacks))
                        .HorizontalAlignment = Excel.Constants.xlRight
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = True
                        .WrapText = True
                        .Borders.LineStyle = Excel.Constants.xlSolid
                    End With


                    ' Each colour after the first moves to the next row.
                    IntImageClPosRow = IntImageClPosRow + 1
                Next
            End If

            ' Adds the extra row after each order, which is blank when the order had colours.
            IntImageClPosRow = IntImageClPosRow + 1
        Next

        ' A row number below 4 is raised to 5 before the closing band is drawn.
        If IntImageClPosRow < 4 Then
            IntImageClPosRow = 5
        End If
        ' The closing band is a single blank merged range from column 2 to ColPackType, on the row
        ' after the last order's rows.
        XLWS.Range(XLWS.Cells(IntImageClPosRow, 2), XLWS.Cells(IntImageClPosRow, ColPackType)).Merge()

        With XLWS.Range(XLWS.Cells(IntImageClPosRow, 2), XLWS.Cells(IntImageClPosRow, ColPackType))
            .Value = ""
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = Excel.Constants.xlSolid
        End With

        ''------Border -----------------------------------------------------------------------------------------------

        Dim IntRows, IntCols As Integer
        ' Any failure in the border step is swallowed. If it happens before IntRows is read,
        ' IntRows stays 0 and the function returns 1.
        Try
            Dim XLWSFedOrDetailBorder As Excel.Border

            ' The border range runs from the title row down to the used row count, and from column
            ' 2 to column ColCountry. Columns to the right of ColCountry get no grid from these
            ' calls.
            IntRows = XLWS.UsedRange.Rows.Count
            IntCols = ColCountry
            ' Settings are applied in sequence and later ones win. Inside horizontal lines end
            ' thin, inside vertical lines are set thin first and then medium, diagonals are
            ' cleared, and all four outer edges are medium.
            XLWSFedOrDetailBorder = XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntRows, IntCols)).Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            With XLWSFedOrDetailBorder
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = Excel.Constants.xlAutomatic
            End With
            XLWSFedOrDetailBorder = Nothing
            XLWSFedOrDetailBorder = XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntRows, IntCols)).Borders(Excel.XlBordersIndex.xlInsideVertical)

            With XLWSFedOrDetailBorder

                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = Excel.Constants.xlAutomatic
            End With
            XLWSFedOrDetailBorder = Nothing

            XLWSFedOrDetailBorder = XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntRows, IntCols)).Borders(Excel.XlBordersIndex.xlDiagonalUp)
            With XLWSFedOrDetailBorder
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = Excel.Constants.xlAutomatic
                .LineStyle = Excel.XlLineStyle.xlLineStyleNone
            End With
            XLWSFedOrDetailBorder = Nothing


            XLWSFedOrDetailBorder = XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntRows, IntCols)).Borders(Excel.XlBordersIndex.xlDiagonalDown)
            With XLWSFedOrDetailBorder

                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = Excel.Constants.xlAutomatic
                .LineStyle = Excel.XlLineStyle.xlLineStyleNone
            End With
            XLWSFedOrDetailBorder = Nothing

            XLWSFedOrDetailBorder = XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntRows, IntCols)).Borders(Excel.XlBordersIndex.xlEdgeLeft)
            With XLWSFedOrDetailBorder

                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlMedium
                .ColorIndex = Excel.Constants.xlAutomatic
            End With
            XLWSFedOrDetailBorder = Nothing

            XLWSFedOrDetailBorder = XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntRows, IntCols)).Borders(Excel.XlBordersIndex.xlEdgeTop)

            With XLWSFedOrDetailBorder
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlMedium
                .ColorIndex = Excel.Constants.xlAutomatic
            End With
            XLWSFedOrDetailBorder = Nothing

            XLWSFedOrDetailBorder = XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntRows, IntCols)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
            With XLWSFedOrDetailBorder
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlMedium
                .ColorIndex = Excel.Constants.xlAutomatic
            End With
            XLWSFedOrDetailBorder = Nothing


            XLWSFedOrDetailBorder = XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntRows, IntCols)).Borders(Excel.XlBordersIndex.xlEdgeRight)
            With XLWSFedOrDetailBorder
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlMedium
                .ColorIndex = Excel.Constants.xlAutomatic
            End With
            XLWSFedOrDetailBorder = Nothing

            ' This second pass on inside vertical lines replaces the thin weight set earlier with
            ' medium.
            XLWSFedOrDetailBorder = XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntRows, IntCols)).Borders(Excel.XlBordersIndex.xlInsideVertical)

            With XLWSFedOrDetailBorder
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlMedium
                .ColorIndex = Excel.Constants.xlAutomatic
            End With
            XLWSFedOrDetailBorder = Nothing

            XLWSFedOrDetailBorder = XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntRows, IntCols)).Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            With XLWSFedOrDetailBorder
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = Excel.Constants.xlAutomatic
            End With
            XLWSFedOrDetailBorder = Nothing

            ' The Borders collection is indexed here by the ColColor and ColDest values
            ' themselves, so which border these two calls style depends on those numbers.
            XLWSFedOrDetailBorder = XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntRows, IntCols)).Borders(ColColor)

            With XLWSFedOrDetailBorder
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = Excel.Constants.xlAutomatic
            End With
            XLWSFedOrDetailBorder = Nothing


            XLWSFedOrDetailBorder = XLWS.Range(XLWS.Cells(IntClPosRow, 2), XLWS.Cells(IntRows, IntCols)).Borders(ColDest)

            With XLWSFedOrDetailBorder
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin

                .ColorIndex = Excel.Constants.xlAutomatic

            End With
            XLWSFedOrDetailBorder = Nothing
        Catch ex As Exception

        End Try

        ' The result is one past the sheet's used row count. It equals the next free row when the
        ' used range starts at row 1, and the caller places its next section from there.
        FactoryOrderSheetRatioPrinting = IntRows + 1

        Return FactoryOrderSheetRatioPrinting
    End Function


#End Region

End Class
