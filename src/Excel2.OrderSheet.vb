' Builds an Excel order sheet for one purchase order from a data set returned by a web service,
' protects it, saves it to a configured folder and opens the saved file. OrderSheetPrint fetches
' the tables and names them by position. It then fills the worksheet from top to bottom: company
' header, column headings, one block per order with a row per colour and its size quantities, a
' grand-total row, borders, and optional ratio, packing, special-instruction and terms sections. A
' running row counter carries the write position from one section to the next, and size totals
' build up in an array until the grand-total row. The Excel application, workbook and sheet live
' in Xl, XLWB and XLWS, which are not declared here, and the ratio section is handed to
' OrderSheetRatioPrinting, whose returned row is where the layout resumes.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core
Partial Public Class Excel2

    ''' <summary>
    ''' Produces no return value; its results are the saved file, the opened copy and message boxes.
    ''' A service failure or a short data set ends the method before Excel starts. Once Excel is
    ''' running, an exception that escapes the inner handlers passes through the Finally at the end,
    ''' which quits Excel, and then reaches the caller.
    ''' </summary>
    Public Sub OrderSheetPrint(ByVal intIpono As Integer)
        Dim objWovenService As New WovenServ.WovenService
        Dim xlDoc As Xml.XmlDocument = New Xml.XmlDocument
        Dim ds As DataSet = New DataSet
        Try
            ' The service call is the only data source. Any exception it raises is shown in a
            ' message box and the method returns, so ds is not read afterward.
            ds = objWovenService.OrderSheetReteriveForPrint(intIpono)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Order Sheet")
            Exit Sub
        End Try

        ' Fewer than eight tables counts as no order, and nothing is opened in Excel.
        If ds.Tables.Count < 8 Then
            MsgBox("Record not Found")
            Exit Sub
        End If
        With ds
            ' Tables are named by position, so the service must return them in exactly this order:
            ' header rows, sizes, colours, colour-size quantities, packing, special instructions,
            ' image and terms. Later code uses both Tables(0) and Tables("Header"), which are the
            ' same table after this rename.
            .Tables(0).TableName = "Header"
            .Tables(1).TableName = "Size"
            .Tables(2).TableName = "Color"
            .Tables(3).TableName = "ColorSizeQty"
            .Tables(4).TableName = "Packing"
            .Tables(5).TableName = "SplIns"
            .Tables(6).TableName = "ImageDate"
            .Tables(7).TableName = "TermsAndCond"

            ' The ratio tables are named only when at least ten tables come back. With exactly
            ' nine, table 8 keeps its default name, and the ratio section is skipped later because
            ' that check uses the same count.
            If .Tables.Count > 9 Then
                .Tables(8).TableName = "RatioColor"
                .Tables(9).TableName = "RatioColorSizeQty"
            End If
        End With

        ' These column numbers carry headings that differ from their names: column 10 holds
        ' Country, 11 Dest., 12 Color and 13 Fabric. ColDest also serves as the common column
        ' width of 10, and ColFabric as the title font size of 12.
        Const ColDest As Integer = 10
        Const ColColor As Integer = 11
        Const ColFabric As Integer = 12
        Const ColPackType As Integer = 13

        Dim i, j As Integer
        Dim k As Boolean
        Dim intColCount As Integer,
            intColTot As Integer,
            intColGTot As Integer,
            intColStTot As Integer,
            intColShipDt As Integer,
            intColFactPrice As Integer

        Dim s As String
        Dim intMaxX As Integer
        Dim intStTot As Integer
        ' The order number as text is used later as the sheet's protection password and inside the
        ' saved file name.
        Dim FB As String = intIpono.ToString

        ' Xl is created before the Try, so the Finally at the end can see it and quit Excel on any
        ' later failure. Everything after this writes into the single active sheet of a new
        ' workbook.
        Xl = New Excel.Application
        Try
        XLWB = Xl.Workbooks.Add
        XLWS = XLWB.ActiveSheet
        XLWS.Name = "FINAL QUANTITY PO WISE"

        XLWS.PageSetup.BottomMargin = 0.5
        XLWS.PageSetup.TopMargin = 0.5
        XLWS.PageSetup.LeftMargin = 0.5
        XLWS.PageSetup.RightMargin = 0.5

        ' Landscape A4 with Zoom turned off and a fit of one page wide by one page tall makes
        ' Excel shrink the whole sheet onto one printed page, however many size columns or order
        ' rows it has.
        XLWS.PageSetup.Orientation = Excel.XlPageOrientation.xlLandscape
        XLWS.PageSetup.PaperSize = Excel.XlPaperSize.xlPaperA4
        XLWS.PageSetup.Zoom = False
        XLWS.PageSetup.FitToPagesWide = 1
        XLWS.PageSetup.FitToPagesTall = 1

        With XLWS.PageSetup
            ' The footer date is built from day, month and year numbers joined with slashes and no
            ' zero padding. The date cell in row 3 uses the dd-MMM-yy format instead.
            .RightFooter = "Prepared by : " & Trim(gblUserName) & " Dated : " & Now.Day.ToString & "/" & Now.Month.ToString & "/" & Now.Year.ToString
        End With

        ' Rows 1 to 4 form the left header: company name and address from gblCompDet, a bordered
        ' FOS No field left blank, today's date, and the buyer.
        With XLWS.Range(XLWS.Cells(1, 2), XLWS.Cells(1, 6))
            .Merge()
        End With
        With XLWS.Range(XLWS.Cells(1, 2), XLWS.Cells(1, 5))
            .Value = gblCompDet.Company
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
        End With

        With XLWS.Range(XLWS.Cells(2, 2), XLWS.Cells(2, 6))
            .Merge()
        End With
        With XLWS.Range(XLWS.Cells(2, 2), XLWS.Cells(2, 6))
            .Value = gblCompDet.Addr1 & " " & gblCompDet.Addr2
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
        End With

        With XLWS.Cells(3, 2)
            .Value = "FOS No :"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = Excel.Constants.xlSolid
        End With
        With XLWS.Cells(3, 3)
            .Value = ""
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = Excel.Constants.xlSolid
        End With

        With XLWS.Cells(3, 4)
            .Value = "Date"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = Excel.Constants.xlSolid
        End With

        With XLWS.Cells(3, 5)
            .Value = Format(Now, "dd-MMM-yy")
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = Excel.Constants.xlSolid
        End With

        With XLWS.Cells(4, 2)
            .Value = "Buyer :"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = Excel.Constants.xlSolid
        End With

        With XLWS.Range(XLWS.Cells(4, 3), XLWS.Cells(4, 5))
            .Merge()
        End With
        With XLWS.Range(XLWS.Cells(4, 3), XLWS.Cells(4, 5))
            ' The buyer comes from the first header row alone. An empty header table makes Rows(0)
            ' throw here, and the exception leaves through the Finally, which closes Excel.
            .Value = ds.Tables(0).Rows(0).Item("Buyer").ToString()
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = Excel.Constants.xlSolid
        End With

        With XLWS.Range(XLWS.Cells(2, 7), XLWS.Cells(2, 20))
            .Merge()
        End With
        '12/02/2015 
        With XLWS.Range(XLWS.Cells(2, 7), XLWS.Cells(2, 20))
            .Value = "Order Sheet"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = ColFabric
            .Font.Bold = True
            .Font.Underline = True
        End With

        ' Row 6 holds the headings for columns 2 to 14, and data rows start at row 7. Column 4
        ' gets no text in the data rows; the picture is laid over it instead.
        With XLWS.Cells(6, 2)
            .Value = "Supplier Code"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With

        With XLWS.Cells(6, 3)
            .Value = "PONO"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With

        With XLWS.Cells(6, 4)
            .Value = "Image"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With

        With XLWS.Cells(6, 4)
            .Value = "Image"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With
        With XLWS.Cells(6, 5)
            .Value = "Factory"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .VerticalAlignment = Excel.Constants.xlCenter
            .ColumnWidth = ColDest
        End With

        With XLWS.Cells(6, 6)
            .Value = "ModelNo"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With

        With XLWS.Cells(6, 7)
            .Value = "ArtNo"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With

        With XLWS.Cells(6, 8)
            .Value = "Style"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With
        '03-10-2011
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

        With XLWS.Cells(6, ColDest)
            .Value = "Country"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With

        With XLWS.Cells(6, ColColor)
            .Value = "Dest."
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With

        With XLWS.Cells(6, ColFabric)
            .Value = "Color"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 15
        End With

        With XLWS.Cells(6, ColPackType)
            .Value = "Fabric"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With
        With XLWS.Cells(6, 14)
            .Value = "Pack Type"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With

        ' Size columns start at column 15, right after Pack Type. j stays 15 for the rest of the
        ' method and is reused for each colour's quantities and for the grand-total row.
        j = 15

        intColCount = ds.Tables("Size").Rows.Count + j
        ' intQty keeps one running quantity per size position, summed over every colour of every
        ' order. VB array bounds are inclusive, so the array has one more slot than there are
        ' sizes.
        Dim intQty(ds.Tables("Size").Rows.Count) As Integer
        For i = 0 To ds.Tables("Size").Rows.Count - 1
            With XLWS.Cells(6, j + i)
                .Value = ds.Tables("Size").Rows(i).Item("ASize").ToString
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 6
            End With
        Next

        ' The trailing columns follow the sizes in a fixed order. With 4 sizes, the sizes fill
        ' columns 15 to 18, intColCount and intColTot are 19, intColGTot is 20, intColShipDt 21,
        ' intColFactPrice 22 and intColStTot 23. intColCount is reassigned later, first to the
        ' rightmost column and then to a row number.
        intColTot = intColCount
        intColGTot = intColTot + 1
        intColShipDt = intColGTot + 1
        intColFactPrice = intColShipDt + 1
        intColStTot = intColFactPrice + 1

        With XLWS.Cells(6, intColTot)
            .Value = "Total"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With

        With XLWS.Cells(6, intColGTot)
            .Value = "Total"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With

        ' Text format on the whole Ship Date column keeps the dd/MM/yyyy string written later as
        ' text, so Excel does not turn it into a date serial.
        XLWS.Columns(intColShipDt).numberFormat = "@"
        With XLWS.Cells(6, intColShipDt)
            .Value = "Ship Date"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With

        With XLWS.Cells(6, intColFactPrice)
            .Value = "Factory Price"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With
        With XLWS.Cells(6, intColStTot)
            .Value = "Style Total"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With

        Dim xlRow As Integer = 7
        ' The picture comes from the first image row only and is placed once, over column 4 from
        ' row 7, however many orders follow. A byte array of length 0 or 1 counts as no picture.
        Dim ImgData() As Byte = ds.Tables("ImageDate").Rows(0).Item("ImageData")
        If ImgData.Length > 1 Then
            Dim ms As New IO.MemoryStream(ImgData)
            Dim myImg As Image = Nothing

            Try
                myImg = Image.FromStream(ms)
                ' The image goes through a fixed file path because AddPicture takes a file name.
                ' Any existing file is deleted first so Save writes a fresh copy. Any failure in
                ' this block, such as bytes that do not decode or a missing folder, is caught and
                ' ignored, and the sheet is built without a picture.
                If IO.File.Exists("C:\XmlData\1.jpg") Then IO.File.Delete("C:\XmlData\1.jpg")
                myImg.Save("C:\XmlData\1.jpg")

                ' Left, top and width come from the five-cell block in column 4 that starts at the
                ' first data row, and the height is fixed at 50 points. The two True arguments
                ' link the picture to the file and save it with the document.
                XLWS.Shapes.AddPicture("C:\XmlData\1.jpg", True, True, XLWS.Range(XLWS.Cells(xlRow, 4), XLWS.Cells(xlRow + 4, 4)).Left, XLWS.Range(XLWS.Cells(xlRow, 4), XLWS.Cells(xlRow + 4, 4)).Top, _
                    XLWS.Range(XLWS.Cells(xlRow, 4), XLWS.Cells(xlRow + 4, 4)).Width, 50)

            Catch Exp As Exception
            Finally
                If myImg IsNot Nothing Then myImg.Dispose()
                ms.Dispose()
            End Try

        End If

        k = False
        Dim m As Integer = 0
        ' Each header row is one order. The order's descriptive fields go on its first sheet row,
        ' and the first colour row starts on that same row, so the first colour shares it.
        For i = 0 To ds.Tables(0).Rows.Count - 1
            k = False
            With XLWS.Cells(xlRow, 2)
                .Value = ds.Tables(0).Rows(i).Item("SupplierCode")
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            With XLWS.Cells(xlRow, 5)
                If i > 0 Then
                    If Trim(ds.Tables(0).Rows(i - 1).Item("Factory")) <> Trim(ds.Tables(0).Rows(i).Item("Factory")) Then
                        k = True
                    End If
                End If
                .Value = Trim(ds.Tables(0).Rows(i).Item("Factory"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            With XLWS.Cells(xlRow, 8)
                .Value = Trim(ds.Tables(0).Rows(i).Item("StyleNo"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With
            '03-10-2011
            With XLWS.Cells(xlRow, 9)
                .Value = Trim(ds.Tables(0).Rows(i).Item("Garment"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            With XLWS.Cells(xlRow, ColPackType)
                .Value = Trim(ds.Tables(0).Rows(i).Item("Fabric"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            With XLWS.Cells(xlRow, 3)
                .Value = Trim(ds.Tables(0).Rows(i).Item("Pono"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With
            With XLWS.Cells(xlRow, 6)
                .Value = Trim(ds.Tables(0).Rows(i).Item("ModelNo"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With
            With XLWS.Cells(xlRow, 7)
                .Value = Trim(ds.Tables(0).Rows(i).Item("Article"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            With XLWS.Cells(xlRow, ColDest)
                .Value = Trim(ds.Tables(0).Rows(i).Item("Country"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            With XLWS.Cells(xlRow, ColColor)
                .Value = Trim(ds.Tables(0).Rows(i).Item("Dest"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            With XLWS.Cells(xlRow, intColGTot)
                ' The order's overall Qty from the header row goes in the second Total column. It
                ' is kept apart from the per-colour totals worked out from ColorSizeQty.
                .Value = Val(ds.Tables(0).Rows(i).Item("Qty"))
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
            End With

            ' Ship date and factory price are written only on the first order's row; later orders
            ' leave these cells empty.
            If i = 0 Then
                XLWS.Columns(intColShipDt).numberFormat = "@"
                With XLWS.Cells(xlRow, intColShipDt)
                    .Value = Format(CDate(ds.Tables(0).Rows(i).Item("ShipDt")), "dd/MM/yyyy")
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = True
                    .WrapText = True

                End With
                With XLWS.Cells(xlRow, intColFactPrice)
                    .Value = Val(ds.Tables(0).Rows(i).Item("Factory_Price"))
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = True
                    .WrapText = True
                End With
            End If
            ' On every order's first row, the cells from the second Total column through Style
            ' Total are filled yellow (colour index 6).
            With XLWS.Range(XLWS.Cells(xlRow, intColGTot), XLWS.Cells(xlRow, intColStTot)).Interior
                .ColorIndex = 6
            End With

            ' Colours are matched to the order by OrderId, with Val turning the id text into a
            ' number for the filter. If no colour matches, the order takes a single row and
            ' nothing is merged.
            Dim drv() As DataRow = ds.Tables("Color").Select("Orderid=" & Val(ds.Tables("Header").Rows(i).Item("OrderId").ToString))
            intStTot = 0
            Dim intOrdRow As Integer = xlRow
            If drv.Length > 0 Then
                For P As Integer = 0 To drv.Length - 1
                    ' intStTot is reset for each colour, so the Total column on a colour row is
                    ' that colour's sum across sizes, not the order's sum.
                    intStTot = 0
                    With XLWS.Cells(xlRow, ColFabric)
                        .Value = Trim(drv(P).Item("ColorCode").ToString) & "-" & Trim(drv(P).Item("ColorDesc").ToString)
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With
                    With XLWS.Cells(xlRow, 14)
                        ' Any AssortType other than S is shown as Assorted, and its OrderId is
                        ' added to s with a trailing comma. For example, two assorted colours of
                        ' order 12 give 12,12,. A non-empty s later turns on the ratio section.
                        ' Only type R also gets the yellow fill in column 14.
                        If Trim(drv(P).Item("AssortType").ToString) = "S" Then
                            .Value = "Solid"
                        Else
                            .value = "Assorted"
                            s = s & drv(P).Item("OrderId").ToString & ","
                        End If

                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With
                    If Trim(drv(P).Item("AssortType").ToString) = "R" Then

                        With XLWS.Range(XLWS.Cells(xlRow, 14), XLWS.Cells(xlRow, 14)).Interior
                            .ColorIndex = 6
                        End With
                    End If

                    ' Order-level fields are written again on every colour row. Columns 5, 8 and 9
                    ' are different: they are written once and then merged down the block.
                    With XLWS.Cells(xlRow, 3)
                        .Value = Trim(ds.Tables(0).Rows(i).Item("Pono"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With
                    With XLWS.Cells(xlRow, 6)
                        .Value = Trim(ds.Tables(0).Rows(i).Item("ModelNo"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With
                    With XLWS.Cells(xlRow, 7)
                        .Value = Trim(ds.Tables(0).Rows(i).Item("Article"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With

                    With XLWS.Cells(xlRow, ColDest)
                        .Value = Trim(ds.Tables(0).Rows(i).Item("Country"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With

                    With XLWS.Cells(xlRow, ColColor)
                        .Value = Trim(ds.Tables(0).Rows(i).Item("Dest"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With


                    ' Quantities are placed by their position among the returned rows, starting at
                    ' column j; they are not matched to a size id. The service must therefore
                    ' return one row per size, in the same order as the Size table. Each quantity
                    ' is added to the colour total and to intQty at the same position.
                    Dim drvs() As DataRow = ds.Tables("ColorSizeQty").Select("Orderid = '" & ds.Tables("Header").Rows(i).Item("OrderId") & "' and ColorId = '" & Val(drv(P).Item("ColorId")) & "'")
                    If drvs.Length > 0 Then
                        For k1 As Integer = 0 To drvs.Length - 1
                            With XLWS.Cells(xlRow, j + k1)
                                .Value = Val(drvs(k1).Item("Qty").ToString)
                                .HorizontalAlignment = Excel.Constants.xlRight
                                .VerticalAlignment = Excel.Constants.xlCenter
                                .Font.Name = "Arial"
                                .Font.Size = 9
                                .Font.Bold = False
                                .WrapText = True
                                .ColumnWidth = ColDest
                            End With

                            intStTot = intStTot + Val(drvs(k1).Item("Qty").ToString)
                            intQty(k1) = intQty(k1) + Val(drvs(k1).Item("Qty").ToString)
                        Next
                        With XLWS.Cells(xlRow, intColTot)
                            .Value = Val(intStTot)
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .VerticalAlignment = Excel.Constants.xlCenter
                            .Font.Name = "Arial"
                            .Font.Size = 9
                            .Font.Bold = True
                            .WrapText = True
                        End With

                    End If
                    xlRow = xlRow + 1
                Next

                ' The merges run from the order's first row down to the row after the last colour, which is the
                ' blank separator row.
                XLWS.Range(XLWS.Cells(intOrdRow, 5), XLWS.Cells(xlRow, 5)).Merge()
                XLWS.Range(XLWS.Cells(intOrdRow, 8), XLWS.Cells(xlRow, 8)).Merge()
                XLWS.Range(XLWS.Cells(intOrdRow, 9), XLWS.Cells(xlRow, 9)).Merge()

            End If
            ' This step leaves one blank row after each block. For example, an order at row 7 with
            ' two colours fills rows 7 and 8 and leaves xlRow at 9 after the colour loop. Columns
            ' 5, 8 and 9 are merged over rows 7 to 9, and this step moves the next order to row
            ' 10.
            xlRow = xlRow + 1
        Next
        If xlRow < 4 Then xlRow = 5
        ' Grand Total goes on the row xlRow now points to, below the last order's block, with the
        ' label merged across descriptive columns 2 to 14.
        XLWS.Range(XLWS.Cells(xlRow, 2), XLWS.Cells(xlRow, 14)).Merge()
        With XLWS.Range(XLWS.Cells(xlRow, 2), XLWS.Cells(xlRow, 14))
            .Value = "Grand Total"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
        End With

        intStTot = 0
        ' Each size column gets its accumulated intQty value, and intStTot is rebuilt as their
        ' sum. With size totals of 10, 20, 30 and 40, the loop writes those four values and leaves
        ' intStTot at 100.
        For i = 0 To ds.Tables("Size").Rows.Count - 1
            With XLWS.Cells(xlRow, j + i)
                .Value = Val(intQty(i).ToString)
                intStTot = intStTot + Val(intQty(i).ToString)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = ColDest
            End With
        Next
        ' The same grand sum goes into both Total columns. The second one repeats the size sum
        ' rather than adding up the header Qty values shown above it.
        With XLWS.Cells(xlRow, intColCount)
            .Value = Val(intStTot)
            .HorizontalAlignment = Excel.Constants.xlRight
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With
        With XLWS.Cells(xlRow, intColCount + 1)
            .Value = Val(intStTot)
            .HorizontalAlignment = Excel.Constants.xlRight
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With
        With XLWS.Range(XLWS.Cells(xlRow, intColCount + 1), XLWS.Cells(xlRow, intColStTot)).Interior
            .ColorIndex = 6
        End With
        ' Style Total is written only once, on row 7 (the first order's row), and holds the grand
        ' sum of all size quantities on the sheet.
        With XLWS.Cells(7, intColStTot)
            .Value = Val(intStTot)
            .HorizontalAlignment = Excel.Constants.xlRight
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColDest
        End With

        Try
            ' intMaxX is the used range's row count. It sets the bottom of the bordered table,
            ' which runs from row 6, column 2, to the Style Total column. When no ratio section
            ' runs, the trailing sections also continue from it. An exception anywhere in this
            ' block is caught and discarded, and the later sections are still written.
            intMaxX = XLWS.UsedRange.Rows.Count
            intColCount = intColStTot
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intMaxX, intColCount)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThick
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intMaxX, intColCount)).Borders(Excel.XlBordersIndex.xlEdgeLeft)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThick
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intMaxX, intColCount)).Borders(Excel.XlBordersIndex.xlEdgeTop)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThick
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intMaxX, intColCount)).Borders(Excel.XlBordersIndex.xlEdgeRight)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThick
                .ColorIndex = 1
            End With
            ' Thick black outer edges (colour index 1) frame the table, and thin grey lines
            ' (colour index 16) separate the inner cells.
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intMaxX, intColCount)).Borders(Excel.XlBordersIndex.xlInsideHorizontal)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 16

            End With

            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intMaxX, intColCount)).Borders(Excel.XlBordersIndex.xlInsideVertical)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 16

            End With

            ' The factory block on rows 3 and 4 is placed from the used range's column count, so
            ' it moves right as size columns are added. Each label sits eight columns left of that
            ' count, and each merged value spans nine columns starting seven to the left. Both
            ' values come from the first header row only.
            With XLWS.Cells(3, XLWS.UsedRange.Columns.Count - 8)
                .Value = "Factory :"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .Font.Name = "Arial"
                .Font.Size = 8
                .Font.Bold = True
                .Borders.LineStyle = Excel.Constants.xlSolid
            End With

            With XLWS.Range(XLWS.Cells(3, XLWS.UsedRange.Columns.Count - 7), XLWS.Cells(3, XLWS.UsedRange.Columns.Count + 1))
                .Merge()
            End With

            With XLWS.Range(XLWS.Cells(3, XLWS.UsedRange.Columns.Count - 7), XLWS.Cells(3, XLWS.UsedRange.Columns.Count + 1))
                .Value = Trim(ds.Tables(0).Rows(0).Item("Factory").ToString)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .Font.Name = "Arial"
                .Font.Size = 8
                .Font.Bold = True
                .Borders.LineStyle = Excel.Constants.xlSolid
            End With

            With XLWS.Cells(4, XLWS.UsedRange.Columns.Count - 8)
                .Value = ""
                .HorizontalAlignment = Excel.Constants.xlLeft
                .Font.Name = "Arial"
                .Font.Size = 8
                .Font.Bold = True
                .Borders.LineStyle = Excel.Constants.xlSolid
            End With

            With XLWS.Range(XLWS.Cells(4, XLWS.UsedRange.Columns.Count - 7), XLWS.Cells(4, XLWS.UsedRange.Columns.Count + 1))
                .Merge()
            End With

            With XLWS.Range(XLWS.Cells(4, XLWS.UsedRange.Columns.Count - 7), XLWS.Cells(4, XLWS.UsedRange.Columns.Count + 1))
                .Value = Trim(ds.Tables(0).Rows(0).Item("Addr1").ToString) & "," & Trim(ds.Tables(0).Rows(0).Item("Addr2").ToString)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .Font.Name = "Arial"
                .Font.Size = 8
                .Font.Bold = True
                .Borders.LineStyle = Excel.Constants.xlSolid
            End With

        Catch ex As Exception

        End Try

        ' The ratio section runs only when an assorted colour was seen and both ratio tables
        ' came back. Its return value becomes the row to continue from. Otherwise writing
        ' continues after the last used row.
        If Len(s) > 0 And ds.Tables.Count > 9 Then
            intColCount = OrderSheetRatioPrinting(intMaxX, ds, s)
        Else
            intColCount = intMaxX
        End If

        ' From here on, xlRow is either the row returned by the ratio section or intMaxX.
        ' intColCount only holds that row number for a moment.
        xlRow = intColCount

        ' Each optional section appears only when the first column of its first row is not blank,
        ' and then every row of that table is written in column 3. Each of these tables needs at
        ' least one row, or Rows(0) throws and the exception leaves through the Finally, which
        ' quits Excel. Each heading is followed by one blank row before its lines.
        If Len(Trim(ds.Tables("Packing").Rows(0).Item(0).ToString)) > 0 Then
            xlRow = xlRow + 2
            With XLWS.Cells(xlRow, 2)
                .Value = "Packing Instruction"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .Font.Underline = True
                .WrapText = False
            End With
            xlRow = xlRow + 2

            For i = 0 To ds.Tables("Packing").Rows.Count - 1
                With XLWS.Cells(xlRow, 3)
                    .Value = ds.Tables("Packing").Rows(i).Item("Ins")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = False
                End With
                xlRow = xlRow + 1
            Next
        End If

        If Len(Trim(ds.Tables("SplIns").Rows(0).Item(0).ToString)) > 0 Then
            xlRow = xlRow + 1
            With XLWS.Cells(xlRow, 2)
                .Value = "Special Instruction"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .Font.Underline = True
                .WrapText = False
            End With
            xlRow = xlRow + 2

            For i = 0 To ds.Tables("SplIns").Rows.Count - 1
                With XLWS.Cells(xlRow, 3)
                    .Value = ds.Tables("SplIns").Rows(i).Item("Ins")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = False
                End With
                xlRow = xlRow + 1
            Next

        End If
        If Len(Trim(ds.Tables("TermsAndCond").Rows(0).Item(0).ToString)) > 0 Then
            xlRow = xlRow + 1
            With XLWS.Cells(xlRow, 2)
                .Value = "Terms And Conditions"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .Font.Underline = True
                .WrapText = False
            End With
            xlRow = xlRow + 2

            For i = 0 To ds.Tables("TermsAndCond").Rows.Count - 1
                With XLWS.Cells(xlRow, 3)
                    .Value = ds.Tables("TermsAndCond").Rows(i).Item("TermsAndCond")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = False
                End With
                xlRow = xlRow + 1
            Next

        End If
        ' The signature row sits three rows below the last written row: Prepared By goes in column
        ' 2, and Received By goes four columns left of the used range's column count.
        xlRow = xlRow + 3
        With XLWS.Cells(xlRow, 2)
            .Value = "Prepared By"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = False
        End With
        With XLWS.Cells(xlRow, XLWS.UsedRange.Columns.Count - 4)
            .Value = "Received By"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = False
        End With

        ' The sheet is protected with the order number text as its password, covering drawing
        ' objects, contents and scenarios. The last True limits protection to the user interface,
        ' so code can still change the sheet.
        XLWS.Protect(FB, True, True, True, True)


        Try
            ' The target folder is read from the per-user settings that GetSetting uses, under
            ' Mail, Path and CopyFolder, with HtmlFilePath_For_Write as the default. The first try
            ' uses the name FactoryOrderSheet - <order>.Xls. If that save fails, for instance
            ' because a file with that name is open, the second name adds day-month-year, then
            ' hour-minute with the seconds appended directly, none zero-padded.
            s = Microsoft.VisualBasic.GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write) & "\FactoryOrderSheet - " & FB & ".Xls"
            XLWB.SaveAs(s)
        Catch ex As Exception
            Try
                s = Microsoft.VisualBasic.GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write) & "\FactoryOrderSheet - " & FB & "-" & Now.Day.ToString & "-" & Now.Month.ToString & "-" & Now.Year.ToString & " " & Now.Hour.ToString & "-" & Now.Minute.ToString & Now.Second.ToString & ".Xls"
                XLWB.SaveAs(s)
                MsgBox("File Already open in Same Name,Currently Stored in another File " & vbCrLf & vbCrLf & s, MsgBoxStyle.Information)
            Catch ex1 As Exception
                ' If the second save also fails, the message shows the first save's exception. s
                ' keeps the second path, and the closing steps below still run with it.
                MsgBox(ex.ToString, MsgBoxStyle.Information, "Factory Order Sheet Saving")
            End Try
        End Try

        Try
            ' The workbook and Excel are closed before Process.Start reopens the saved file
            ' through the shell, in whatever program is registered for .Xls. Xl is then set to
            ' Nothing and the garbage collector runs twice, waiting for finalizers in between, so
            ' the COM references to Excel are released and its process can exit.
            XLWB.Close()
            Xl.Workbooks.Close()
            Process.Start(s)
            Application.DoEvents()
            Xl.Quit()
            Xl = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Factory Order Sheet Opening...")
            Exit Sub
        End Try
        Finally
            ' Runs on every path once Excel exists. After success Xl is already Nothing. After an
            ' exception, Excel is quit with alerts turned off, so a save prompt for the unsaved
            ' workbook cannot block the quit.
            If Xl IsNot Nothing Then
                Xl.DisplayAlerts = False
                Xl.Quit()
                Xl = Nothing
            End If
        End Try
    End Sub

End Class
