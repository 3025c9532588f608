' Builds an order sheet for one order number as an Excel workbook, then saves it and opens it. The
' order data comes from a web service as a data set of at least eight tables. The tables are read
' by position, and rows are linked by OrderId, ColorId and ColorSlno. The sheet has a fixed header
' block, then a grid with one block of rows per order and one row per colour, then a grand total
' row. Optional ratio, packing, special-instruction and signature rows follow. A single row cursor
' (intImgLen) carries the position from each section to the next. Excel is driven through the
' class-level Xl, XLWB and XLWS fields, which must be set up in this order: application, workbook,
' sheet.
Imports Microsoft.Office.Interop
Imports Target.Allform.FormatFile


Partial Public Class Excel_Reports
    ''' <summary>
    ''' intIpono is the key sent to the service. Its text form is also used in the file name and as
    ''' the sheet's protection password.
    ''' </summary>
    Public Sub OrderSheetPrint(ByVal intIpono As Integer)
        Dim objServ As New WovenServ.WovenService
        Dim objdoc As New System.Xml.XmlDocument

        Dim dsOrderSheet As New DataSet

        Try

            ' If the service call fails, a message is shown and the method returns before Excel is
            ' started, so nothing needs to be cleaned up.
            dsOrderSheet = objServ.OrderSheetReteriveForPrint(intIpono)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Order Sheet")
            Exit Sub
        End Try

        ' These hold grid column numbers. f is the first size column, e is one past the last size
        ' column, and n, m, o, h and d follow e in that order. p is one further right and is used
        ' only as the right edge for the fill colour and the borders.
        Dim d, e, f, h, m, n, o, p As Integer
        Dim R() As DataRow

        Dim RR() As DataRow
        Dim SavePath As String
        Dim strCode As String = ""
        ' OrdNo is used twice: as the password in XLWS.Protect and in both save file names.
        Dim OrdNo As String = intIpono.ToString
        Dim Xls_txtPassword As String
        Dim intSizeTot() As Integer
        Dim intRowTot As Integer


        ' With fewer than eight tables the order is treated as missing. The method returns before
        ' Excel is created.
        If dsOrderSheet.Tables.Count < 8 Then
            MsgBox("Record not Found", MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            ' The names depend on the order in which the service returns the tables. All later
            ' lookups by name, such as "Size", "Color" and "Packing", rely on this mapping.
            dsOrderSheet.Tables(0).TableName = "Header"
            dsOrderSheet.Tables(1).TableName = "Size"
            dsOrderSheet.Tables(2).TableName = "Color"
            dsOrderSheet.Tables(3).TableName = "ColorSizeQty"
            dsOrderSheet.Tables(4).TableName = "Packing"
            dsOrderSheet.Tables(5).TableName = "SplIns"
            dsOrderSheet.Tables(6).TableName = "ImageDate"
            dsOrderSheet.Tables(7).TableName = "TermsAndCond"

            ' Each ratio table is named only when it is present in the result. Ratio
            ' printing below requires both.
            If dsOrderSheet.Tables.Count > 8 Then
                dsOrderSheet.Tables(8).TableName = "RatioColor"
                If dsOrderSheet.Tables.Count > 9 Then dsOrderSheet.Tables(9).TableName = "RatioColorSizeQty"


            End If

        End If


        ' Xl, XLWB and XLWS are not declared in this method. They are class fields, so each run
        ' replaces whatever they held before.
        Xl = New Excel.ApplicationClass
        ' Everything that builds the sheet is inside this Try. Any exception closes Excel without
        ' a prompt and is rethrown, so no workbook is saved when a step fails.
        Try
        XLWB = Xl.Workbooks.Add
        XLWS = XLWB.ActiveSheet
        XLWS.Name = "FINAL QUANTITY PO WISE"

        XLWS.PageSetup.BottomMargin = 0.5
        XLWS.PageSetup.TopMargin = 0.5
        XLWS.PageSetup.LeftMargin = 0.5
        XLWS.PageSetup.RightMargin = 0.5
        XLWS.PageSetup.Orientation = Excel.XlPageOrientation.xlLandscape
        XLWS.PageSetup.PaperSize = Excel.XlPaperSize.xlPaperA4
        ' Zoom must be False for FitToPagesWide and FitToPagesTall to take effect. Together they
        ' shrink the whole sheet onto one landscape A4 page.
        XLWS.PageSetup.Zoom = False
        XLWS.PageSetup.FitToPagesWide = 1
        XLWS.PageSetup.FitToPagesTall = 1
        ' The footer date is built from day, month and year without leading zeros, day first. It
        ' records when the sheet was produced.
        XLWS.PageSetup.RightFooter = "Prepared by : " & Trim(gblUserName) & " Dated : " & Now.Day.ToString & "/" & Now.Month.ToString & "/" & Now.Year.ToString

        'Company name 
        XLWS.Range(XLWS.Cells(1, 2), XLWS.Cells(1, 6)).Merge()
        With XLWS.Range(XLWS.Cells(1, 2), XLWS.Cells(1, 5))
            ' The company name and address come from the global gblCompDet. They take the top two
            ' rows, columns 2 to 6.
            .Value = gblCompDet.Company
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
        End With
        XLWS.Range(XLWS.Cells(2, 2), XLWS.Cells(2, 6)).Merge()
        With XLWS.Range(XLWS.Cells(2, 2), XLWS.Cells(2, 6))
            .Value = gblCompDet.Addr1 & " " & gblCompDet.Addr2
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
        End With
        'Order No
        With XLWS.Cells(3, 2)
            .Value = "Ipono No :"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = 1
        End With
        'OrderNo
        With XLWS.Cells(3, 3)
            .Value = intIpono
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = 1
        End With
        'Date
        With XLWS.Cells(3, 4)
            .Value = "Date"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = 1
        End With
        'DateFrom
        With XLWS.Cells(3, 5)
            ' This is the date the sheet was printed, not a date from the order data.
            .Value = Format(Now, "dd-MMM-yy")
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = 1
        End With

        'Buyer
        With XLWS.Cells(4, 2)
            .Value = "Buyer :"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = 1
        End With

        XLWS.Range(XLWS.Cells(4, 3), XLWS.Cells(4, 5)).Merge()
        With XLWS.Range(XLWS.Cells(4, 3), XLWS.Cells(4, 5))
            ' This reads Header row 0 directly. An empty Header table throws here, and the outer
            ' handler then closes Excel.
            .Value = dsOrderSheet.Tables(0).Rows(0).Item("Buyer").ToString
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = 1
        End With

        'Heading
        XLWS.Range(XLWS.Cells(2, 7), XLWS.Cells(2, 20)).Merge()
        With XLWS.Range(XLWS.Cells(2, 7), XLWS.Cells(2, 20))
            .Value = "Order Sheet"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = ColColor
            .Font.Bold = True
            .Font.Underline = True
        End With


        ''Start Table Header 
        'Supplier Code
        With XLWS.Cells(6, 2)
            ' Row 6 is the grid's caption row. Data rows start at row 7, which is the starting
            ' value of intImgLen.
            .Value = "Supplier Code"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With
        'PoNo
        With XLWS.Cells(6, 3)
            .Value = "PONO"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With
        'Image
        With XLWS.Cells(6, 4)
            .Value = "Image"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        'Style Code
        With XLWS.Cells(6, 8)
            .Value = "Style"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        'Factory
        With XLWS.Cells(6, 5)
            .Value = "Factory"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .VerticalAlignment = Excel.Constants.xlCenter
            .ColumnWidth = ColCountry
        End With

        'ModelNo
        With XLWS.Cells(6, 6)
            .Value = "ModelNo"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        'Article No
        With XLWS.Cells(6, 7)
            .Value = "ArtNo"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With


        'Style
        With XLWS.Cells(6, 8)
            ' Cell (6,8) was already filled above with the same caption. This second pass sets the
            ' width to 20, and that is the width that stays.
            .Value = "Style"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 20
        End With

        'Garment
        With XLWS.Cells(6, 9)
            .Value = "Garment"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 15
        End With

        'Country
        With XLWS.Cells(6, ColCountry)
            .Value = "Country"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With
        'Dest
        With XLWS.Cells(6, ColDest)
            .Value = "Dest."
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With


        'Color

        With XLWS.Cells(6, ColColor)
            .Value = "Color Code"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 15
        End With

        'Fabric Code
        With XLWS.Cells(6, ColFabric)
            .Value = "Fabric"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 20
        End With
        With XLWS.Cells(6, ColPackType)
            .Value = "Pack Type"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry

        End With

        'Size
        f = 15
        ' With 4 sizes, the sizes fill columns 15 to 18 and e is 19.
        e = f + dsOrderSheet.Tables("Size").Rows.Count
        ' ReDim's bound is the last index, so this makes Count + 1 slots (0 to Count). Only slots
        ' 0 to Count-1 are filled and printed.
        ReDim intSizeTot(dsOrderSheet.Tables("Size").Rows.Count)
        For i As Integer = 0 To dsOrderSheet.Tables("Size").Rows.Count - 1
            With XLWS.Cells(6, (f + i))
                ' Text format keeps size labels such as "08" or "10" exactly as given, so Excel
                ' does not turn them into numbers.
                .NumberFormat = "@"
                .Value = dsOrderSheet.Tables("Size").Rows(i).Item("ASize").ToString 'General Size Printing
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 3
            End With

        Next

        ' With 4 sizes: n=19 holds the per-colour total of sizes, m=20 the order Qty, o=21 the
        ' ship date, h=22 the factory price, d=23 the buyer price, and p=24 is the right edge.
        n = e
        m = n + 1
        o = m + 1
        h = o + 1
        d = h + 1
        p = d + 1

        ' Both n and m are captioned "Total". Column n gets the sum of each colour's size
        ' quantities, and column m gets the Qty value from the order header.
        XLWS.Cells(6, n).Value = "Total"
        XLWS.Cells(6, n).HorizontalAlignment = Excel.Constants.xlCenter
        XLWS.Cells(6, n).VerticalAlignment = Excel.Constants.xlCenter
        XLWS.Cells(6, n).Font.Name = "Arial"
        XLWS.Cells(6, n).Font.Size = 9
        XLWS.Cells(6, n).Font.Bold = True
        XLWS.Cells(6, n).WrapText = True
        XLWS.Cells(6, n).ColumnWidth = ColCountry

        XLWS.Cells(6, m).Value = "Total"
        XLWS.Cells(6, m).HorizontalAlignment = Excel.Constants.xlCenter
        XLWS.Cells(6, m).VerticalAlignment = Excel.Constants.xlCenter
        XLWS.Cells(6, m).Font.Name = "Arial"
        XLWS.Cells(6, m).Font.Size = 9
        XLWS.Cells(6, m).Font.Bold = True
        XLWS.Cells(6, m).WrapText = True
        XLWS.Cells(6, m).ColumnWidth = ColCountry

        ' The whole ship-date column is made text so the dd/MM/yyyy string written later stays as
        ' it is and is not re-read as a date under the machine's locale.
        XLWS.Columns(o).numberFormat = "@"
        XLWS.Cells(6, o).Value = "Ship Date"
        XLWS.Cells(6, o).HorizontalAlignment = Excel.Constants.xlCenter
        XLWS.Cells(6, o).VerticalAlignment = Excel.Constants.xlCenter
        XLWS.Cells(6, o).Font.Name = "Arial"
        XLWS.Cells(6, o).Font.Size = 9
        XLWS.Cells(6, o).Font.Bold = True
        XLWS.Cells(6, o).WrapText = True
        XLWS.Cells(6, o).ColumnWidth = ColCountry

        XLWS.Cells(6, h).Value = "Factory Price"
        XLWS.Cells(6, h).HorizontalAlignment = Excel.Constants.xlCenter
        XLWS.Cells(6, h).VerticalAlignment = Excel.Constants.xlCenter
        XLWS.Cells(6, h).Font.Name = "Arial"
        XLWS.Cells(6, h).Font.Size = 9
        XLWS.Cells(6, h).Font.Bold = True
        XLWS.Cells(6, h).WrapText = True
        XLWS.Cells(6, h).ColumnWidth = ColCountry

        XLWS.Cells(6, d).Value = "Buyer Price"
        XLWS.Cells(6, d).HorizontalAlignment = Excel.Constants.xlCenter
        XLWS.Cells(6, d).VerticalAlignment = Excel.Constants.xlCenter
        XLWS.Cells(6, d).Font.Name = "Arial"
        XLWS.Cells(6, d).Font.Size = 9
        XLWS.Cells(6, d).Font.Bold = True
        XLWS.Cells(6, d).WrapText = True
        XLWS.Cells(6, d).ColumnWidth = ColCountry

        ' intImgLen is the row cursor for the rest of the method. It is advanced once per colour
        ' row and once between orders, and later sections continue from it.
        Dim intImgLen As Integer = 7 ' Used To Move Row

        Dim bytEmpHead() As Byte
        ' The picture comes from the first ImageDate row only. A missing row throws here. So does
        ' a DBNull value, because it cannot be assigned to a byte array. Either way the outer
        ' handler closes Excel.
        bytEmpHead = dsOrderSheet.Tables("ImageDate").Rows(0).Item("ImageData")
        ' A zero- or one-byte value is treated as "no image" and skipped.
        If bytEmpHead.Length > 1 Then
            Using str2 As New System.IO.MemoryStream(bytEmpHead)
            ' Any failure while decoding, saving or inserting the picture is swallowed, and the
            ' sheet is produced without the picture.
            Try
                Using objIImage As System.Drawing.Image = System.Drawing.Image.FromStream(str2)
                ' The picture goes through a fixed file on disk. Any earlier copy is deleted
                ' first. If the folder does not exist, Save throws and the inner Catch drops the
                ' picture.
                If System.IO.File.Exists("C:\XmlData\1.jpg") Then
                    System.IO.File.Delete("C:\XmlData\1.jpg")
                End If
                objIImage.Save("C:\XmlData\1.jpg")
                ' The picture is placed at the top left of column 4, row 7. It is as wide as that
                ' column and 50 points high, so it overlaps the first data rows. Both tri-state
                ' flags are true, so the file is linked and also stored in the workbook.
                XLWS.Shapes.AddPicture("C:\XmlData\1.jpg", Microsoft.Office.Core.MsoTriState.msoTrue, Microsoft.Office.Core.MsoTriState.msoTrue, XLWS.Range(XLWS.Cells(intImgLen, 4), XLWS.Cells(intImgLen + 4, 4)).Left, XLWS.Range(XLWS.Cells(intImgLen, 4), XLWS.Cells(intImgLen + 4, 4)).Top, XLWS.Range(XLWS.Cells(intImgLen, 4), XLWS.Cells(intImgLen + 4, 4)).Width, 50)
                End Using
            Catch ex As Exception
            End Try
            End Using
        End If


        Dim BlnAdd As Boolean = False
        Dim intCnt As Integer = 0

        ' Each Header row is one order. Its details go on the order's first row, and its colours
        ' then fill that row and the rows below.
        For i As Integer = 0 To dsOrderSheet.Tables(0).Rows.Count - 1

            BlnAdd = False

            'SupplierName
            With XLWS.Cells(intImgLen, 2)
                .Value = dsOrderSheet.Tables(0).Rows(i).Item("SupplierCode")
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True

            End With
            'Factory
            With XLWS.Cells(intImgLen, 5)
                If i > 0 Then
                    If Trim(dsOrderSheet.Tables(0).Rows(i - 1).Item("Factory")) <> Trim(dsOrderSheet.Tables(0).Rows(i).Item("Factory")) Then
                        BlnAdd = True
                    End If
                End If
                ' Factory is written only for the first order. Later orders leave column 5 empty.
                If i = 0 Then
                    .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("Factory"))
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = True
                End If
            End With

            'Style Code
            With XLWS.Cells(intImgLen, 8)
                .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("StyleNo"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            'Garment
            With XLWS.Cells(intImgLen, 9)
                .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("Garment"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            'Fabric Code
            With XLWS.Cells(intImgLen, ColFabric)
                .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("Fabric"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            'PoNo
            With XLWS.Cells(intImgLen, 3)
                .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("Pono"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            'Model No
            With XLWS.Cells(intImgLen, 6)
                .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("ModelNo"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With
            'Art No
            With XLWS.Cells(intImgLen, 7)
                .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("Article"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            ''Country
            With XLWS.Cells(intImgLen, ColCountry)
                .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("Country"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            'Dest
            With XLWS.Cells(intImgLen, ColDest)
                .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("Dest"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            'Qty
            With XLWS.Cells(intImgLen, m)
                ' Val turns the header Qty into a number. Text that does not start with a number
                ' becomes 0.
                .Value = Val(dsOrderSheet.Tables(0).Rows(i).Item("Qty"))
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
            End With

            'Ship Date
            If i = 0 Then
                ' The ship date and the two prices are printed only for the first order, on its
                ' first row.
                XLWS.Columns(o).numberFormat = "@"
                With XLWS.Cells(intImgLen, o)
                    ' A null or non-date ShipDt in the first row makes CDate throw. Excel is
                    ' then closed and the exception is passed on.
                    .Value = Format(CDate(dsOrderSheet.Tables(0).Rows(i).Item("ShipDt")), "dd/MM/yyyy")
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = True
                    .WrapText = True
                End With

                'Factory_price
                With XLWS.Cells(intImgLen, h)
                    .Value = Val(dsOrderSheet.Tables(0).Rows(i).Item("Factory_Price"))
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = True
                    .WrapText = True
                End With


                'Buyear_Price
                With XLWS.Cells(intImgLen, d)
                    .Value = Val(dsOrderSheet.Tables(0).Rows(i).Item("Buyer_Price"))
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = True
                    .WrapText = True
                End With
            End If

            ' Shift To Interior

            With XLWS.Range(XLWS.Cells(intImgLen, m), XLWS.Cells(intImgLen, p)).Interior
                ' Columns m to p of each order's first row are filled yellow (ColorIndex 6),
                ' covering Qty, ship date and both prices.
                .ColorIndex = 6
            End With


            ' Colour rows are chosen by a numeric OrderId comparison. Val turns an empty OrderId
            ' into 0. With no match, the order keeps its single header row and gets no colour,
            ' pack type or quantities.
            R = dsOrderSheet.Tables("Color").Select("Orderid=" & Val(dsOrderSheet.Tables("Header").Rows(i).Item("OrderId").ToString))
            intRowTot = 0
            If R.Length > 0 Then
                For j As Integer = 0 To R.Length - 1
                    ' This is reset for each colour, so column n shows the total for that colour's
                    ' row, not for the whole order.
                    intRowTot = 0
                    'Colorid
                    With XLWS.Cells(intImgLen, ColColor)
                        ' Code and description are joined with a hyphen, and each part is trimmed
                        ' first.
                        .Value = Trim(R(j).Item("ColorCode").ToString) & "-" & Trim(R(j).Item("ColorDesc").ToString)
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With
                    ''Pack Type
                    Dim rgePack As Excel.Range = XLWS.Cells(intImgLen, ColPackType)
                    ' "S" prints as Solid. Any other AssortType prints as Assorted and adds its
                    ' OrderId, followed by a comma, to strCode. For example, assorted colours in
                    ' orders 12 and 15 give "12,15,". An order with two assorted colours appears
                    ' twice.
                    If Trim(R(j).Item("AssortType").ToString) = "S" Then
                        rgePack.Value = "Solid"
                    Else
                        rgePack.value = "Assorted"
                        strCode = strCode & R(j).Item("OrderId").ToString & ","
                    End If
                    With rgePack
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With

                    '' Shift To Interior
                    If Trim(R(j).Item("AssortType").ToString) = "R" Then
                        ' Only AssortType "R" gets the yellow pack-type cell. Other non-"S" codes
                        ' print Assorted with no fill.
                        With XLWS.Range(XLWS.Cells(intImgLen, ColPackType), XLWS.Cells(intImgLen, ColPackType)).Interior
                            .ColorIndex = 6
                        End With
                    End If

                    'Po No
                    Dim rgeP As Excel.Range = XLWS.Cells(intImgLen, 3)
                    ' PONO, Model, Article, Country and Dest are written again on every colour
                    ' row, so each colour line carries them. Supplier, Style, Garment and Fabric
                    ' appear only on the order's first row.
                    With rgeP
                        .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("Pono"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With

                    'Model No
                    Dim rgeM As Excel.Range = XLWS.Cells(intImgLen, 6)
                    With rgeM
                        .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("ModelNo"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With

                    ''Article No
                    Dim rgeA As Excel.Range = XLWS.Cells(intImgLen, 7)
                    With rgeA
                        .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("Article"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With

                    ''Country
                    Dim rgeC As Excel.Range = XLWS.Cells(intImgLen, ColCountry)
                    With rgeC
                        .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("Country"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With

                    'Dest
                    Dim RGEd As Excel.Range = XLWS.Cells(intImgLen, ColDest)
                    With RGEd
                        .Value = Trim(dsOrderSheet.Tables(0).Rows(i).Item("Dest"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With


                    ' Quantities are matched by order, colour and colour serial number together.
                    ' The same colour can therefore appear under more than one serial, each with
                    ' its own row of sizes.
                    RR = dsOrderSheet.Tables("ColorSizeQty").Select("Orderid = '" & dsOrderSheet.Tables("Header").Rows(i).Item("OrderId") & "' and ColorId = '" & Val(R(j).Item("ColorId")) & "' and ColorSlno = '" & Val(R(j).Item("ColorSlno")) & "'")
                    If RR.Length > 0 Then
                        ' Quantities are placed by position: the K-th matching row goes into the
                        ' K-th size column. The rows must therefore come in the same order as the
                        ' Size table. For example, with sizes S, M, L and rows 10, 20, 30, column
                        ' 15 gets 10, column 16 gets 20 and column 17 gets 30.
                        For K As Integer = 0 To RR.Length - 1
                            ''Quantity
                            With XLWS.Cells(intImgLen, (f + K))
                                .Value = Val(RR(K).Item("Qty").ToString)
                                ' Each quantity is added to the colour's row total and to that
                                ' size's running column total. The column totals feed the grand
                                ' total row.
                                intRowTot += Val(RR(K).Item("Qty").ToString)
                                intSizeTot(K) = intSizeTot(K) + Val(RR(K).Item("Qty").ToString)
                                .HorizontalAlignment = Excel.Constants.xlRight
                                .VerticalAlignment = Excel.Constants.xlCenter
                                .Font.Name = "Arial"
                                .Font.Size = 9
                                .Font.Bold = False
                                .WrapText = True
                                .ColumnWidth = ColCountry
                            End With
                        Next
                        ' The row total is written only when the colour has quantity rows.
                        ' Otherwise column n stays blank.
                        With XLWS.Cells(intImgLen, n)
                            .Value = Val(intRowTot)
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .VerticalAlignment = Excel.Constants.xlCenter
                            .Font.Name = "Arial"
                            .Font.Size = 9
                            .Font.Bold = True
                            .WrapText = True
                        End With
                    End If

                    ' The cursor moves down one row per colour, so the next colour lands on a
                    ' fresh row.
                    intImgLen += 1
                Next j

            End If
            ' After an order's colours this leaves one blank row before the next order. An order
            ' with no colours uses just its header row.
            intImgLen += 1
        Next i
        If intImgLen < 4 Then intImgLen = 5
        ' The grand total row is the row after the last order's blank spacer. The label spans
        ' every column from 2 up to the pack-type column.
        XLWS.Range(XLWS.Cells(intImgLen, 2), XLWS.Cells(intImgLen, ColPackType)).Merge()
        With XLWS.Range(XLWS.Cells(intImgLen, 2), XLWS.Cells(intImgLen, ColPackType))
            .Value = "Grand Total"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
        End With

        intRowTot = 0
        ' Each size column gets the sum collected in intSizeTot, and those sums are added again to
        ' give the overall total.
        For i As Integer = 0 To dsOrderSheet.Tables("Size").Rows.Count - 1
            With XLWS.Cells(intImgLen, (f + i))
                .Value = Val(intSizeTot(i).ToString)
                intRowTot += Val(intSizeTot(i).ToString)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = ColCountry
            End With
        Next
        'Total
        With XLWS.Cells(intImgLen, e)
            ' The same overall total goes into both Total columns, e (same as n) and e+1 (same as
            ' m). It is the sum of the size quantities; the header Qty values in column m are not
            ' added up.
            .Value = Val(intRowTot)
            .HorizontalAlignment = Excel.Constants.xlRight
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(intImgLen, e + 1)
            .Value = Val(intRowTot)
            .HorizontalAlignment = Excel.Constants.xlRight
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        ' The grand total row is filled yellow from column m to p, matching each order's first
        ' row.
        With XLWS.Range(XLWS.Cells(intImgLen, e + 1), XLWS.Cells(intImgLen, p)).Interior
            .ColorIndex = 6
        End With


        ' Set Boder
        Dim intRowCnt As Integer
        intRowCnt = 0
        Dim intColCnt As Integer
        intColCnt = 0
        ' Border errors are swallowed. If reading the used range fails, intRowCnt stays 0, and the
        ' next section then starts from row 0.
        Try
            ' Row 1 holds the company name, so the used range starts at row 1 and its row count
            ' equals the last used row. Here that is the grand total row.
            intRowCnt = XLWS.UsedRange.Rows.Count
            intColCnt = p
            ' A thick black outline goes around the grid from the caption row to the last used
            ' row, columns 2 to p, with thin grey lines inside.
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intRowCnt, intColCnt)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThick
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intRowCnt, intColCnt)).Borders(Excel.XlBordersIndex.xlEdgeLeft)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThick
                .ColorIndex = 1
            End With

            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intRowCnt, intColCnt)).Borders(Excel.XlBordersIndex.xlEdgeTop)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThick
                .ColorIndex = 1
            End With

            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intRowCnt, intColCnt)).Borders(Excel.XlBordersIndex.xlEdgeRight)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThick
                .ColorIndex = 1
            End With

            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intRowCnt, intColCnt)).Borders(Excel.XlBordersIndex.xlInsideHorizontal)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 16
            End With

            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intRowCnt, intColCnt)).Borders(Excel.XlBordersIndex.xlInsideVertical)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 16
            End With

        Catch ex As Exception
        End Try

        ' strOrd holds the row number that the packing section continues from.
        Dim strOrd As Integer
        ' The ratio section runs only when some colour was assorted and both ratio tables came
        ' back. Its return value becomes the row to continue from. Otherwise writing continues
        ' from the last grid row.
        If Len(strCode) > 0 And dsOrderSheet.Tables.Count > 9 Then
            ' OrderSheetRatioPrinting receives the last grid row, the data set and the
            ' comma-joined OrderIds of assorted colours.
            strOrd = OrderSheetRatioPrinting(intRowCnt, dsOrderSheet, strCode)
        Else
            strOrd = intRowCnt
        End If
        intImgLen = strOrd

        'Packing
        If dsOrderSheet.Tables("Packing").Rows.Count > 0 AndAlso Len(Trim(dsOrderSheet.Tables("Packing").Rows(0).Item(0).ToString)) > 0 Then
            ' The packing section is written only when the first Packing row's first column is not
            ' blank. A two-row gap comes first, then the heading, then a further two-row gap.
            intImgLen = intImgLen + 2

            With XLWS.Cells(intImgLen, 2)
                .Value = "Packing Instruction"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .Font.Underline = True
                .WrapText = False
            End With
            intImgLen = intImgLen + 2
            ' Each instruction row goes into column 3, one line per row, from the "Ins" column.
            ' Wrapping is off, so long text runs across the cells to its right.
            For i As Integer = 0 To dsOrderSheet.Tables("Packing").Rows.Count - 1
                With XLWS.Cells(intImgLen, 3)
                    .Value = dsOrderSheet.Tables("Packing").Rows(i).Item("Ins")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = False
                End With
                intImgLen = intImgLen + 1
            Next
        End If

        'Special Instruction
        If dsOrderSheet.Tables("SplIns").Rows.Count > 0 AndAlso Len(Trim(dsOrderSheet.Tables("SplIns").Rows(0).Item(0).ToString)) > 0 Then
            ' The special instructions follow the packing section (or the grid) after a one-row
            ' gap. Otherwise the layout matches the packing section.
            intImgLen = intImgLen + 1
            With XLWS.Cells(intImgLen, 2)
                .Value = "Special Instruction"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .Font.Underline = True
                .WrapText = False
            End With
            intImgLen = intImgLen + 2
            For i As Integer = 0 To dsOrderSheet.Tables("SplIns").Rows.Count - 1
                With XLWS.Cells(intImgLen, 3)
                    .Value = dsOrderSheet.Tables("SplIns").Rows(i).Item("Ins")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = False
                End With
                intImgLen = intImgLen + 1
            Next
        End If

        ' A three-row gap separates the last instruction from the signature line.
        intImgLen = intImgLen + 3

        With XLWS.Cells(intImgLen, 2)
            .Value = "Prepared By"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = False
        End With


        ' The "Received By" column comes from the used width, so it lands near the right edge of
        ' the grid. For example, with 23 used columns it goes in column 19.
        With XLWS.Cells(intImgLen, XLWS.UsedRange.Columns.Count - 4)
            .Value = "Received By"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = False
        End With


        ' The sheet is locked with the order number as password. The True arguments protect
        ' drawing objects, contents and scenarios. UserInterfaceOnly is also True, so code can
        ' still change a protected sheet while the user cannot.
        XLWS.Protect(OrdNo, True, True, True, True)
        Catch
            ' Alerts are turned off so Quit does not stop on a save prompt. The exception is then
            ' rethrown to the caller.
            Xl.DisplayAlerts = False
            Xl.Quit()
            Xl = Nothing
            Throw
        End Try

        Try
            ' GetSetting reads the copy folder from the application's registry settings. If none
            ' is set, it falls back to HtmlFilePath_For_Write.
            SavePath = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
            SavePath = SavePath & "\" & "OrderSheet - " & OrdNo & ".Xls"
            ' SaveAs fails when a file with this name is already open, for example from an earlier
            ' run. The Catch then saves under a time-stamped name.
            XLWB.SaveAs(SavePath)

        Catch ex As Exception
            Try
                Xls_txtPassword = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
                ' The time stamp parts are not zero-padded, and minute and second are joined with
                ' no separator. For example, 14:05:07 becomes "14-57".
                SavePath = Xls_txtPassword & "\" & "OrderSheet - " & OrdNo & "-" & Now.Day.ToString & "-" & Now.Month.ToString & "-" & Now.Year.ToString & " " & Now.Hour.ToString & "-" & Now.Minute.ToString & Now.Second.ToString & ".Xls"
                XLWB.SaveAs(SavePath)

                MsgBox("File Already open in Same Name,Currently Stored in another File " & vbNewLine & vbNewLine & SavePath, MsgBoxStyle.Information)

            Catch ex1 As Exception
                ' If the second save also fails, only a message is shown. Cleanup still runs, and
                ' SavePath then points to a file that was not written.
                MsgBox(ex1.ToString, MsgBoxStyle.Information, "Order Sheet Saving")
            End Try

        End Try

        Try
            ' The workbook and Excel are closed. Clearing Xl and collecting twice, with finalizers
            ' in between, lets the COM wrappers release so the Excel process can exit.
            XLWB.Close()
            Xl.Workbooks.Close()
            Xl.Quit()
            Xl = Nothing
            GC.Collect()

            GC.WaitForPendingFinalizers()
            GC.Collect()
            ' Process.Start opens the saved file in its associated program. Any failure here,
            ' including a missing file, is shown in a message box.
            Process.Start(SavePath)
            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Factory Order Sheet Opening...")
        End Try


    End Sub

End Class
