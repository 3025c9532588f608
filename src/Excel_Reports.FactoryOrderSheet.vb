' Builds a one-sheet Factory Order Sheet workbook in Excel through COM automation for one order
' and work-order number, then saves it and opens the file. A single method fetches a DataSet from
' the Woven service and names its tables by position. It then writes the sheet from top to bottom:
' company and order header, a column header row whose size columns depend on the Size table, a
' block of rows per header row with one row per colour, a grand-total row, borders, a factory
' block, an optional ratio section, packing, special instructions, terms and signature labels. A
' running row cursor, intStartRowPo, carries the current output row from each section into the
' next, so the sections must run in this order. Per-size totals build up in arr_size_cell_indx
' while rows are written and are read back only for the grand-total row.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Web.Mail
Imports System.Data.OleDb

Partial Public Class Excel_Reports


    ''' <summary>
    ''' intIpono and intWono both go to the service call, and intWono is also printed as the FOS
    ''' number. The DataSet tables are read by position: header, sizes, colours, colour-size
    ''' quantities, packing, special instructions, image, terms, and up to two ratio tables.
    ''' </summary>
    Public Sub FactoryOrderSheet(ByVal intIpono As Integer, ByVal intWono As Integer)
        Dim objWoven As New WovenServ.WovenService
        Dim xmlDoc As New Xml.XmlDocument
        Dim xmlNode As Xml.XmlElement
        Dim intHeadRow As Integer
        Dim strStyleNo As String
        Dim strFullWorkPath As String
        Dim lngByteSize As Long
        Dim imgData() As Byte
        Dim blnNewPo As Boolean
        ' Of these, arr_size_cell_indx holds the running total for each size position, summed over
        ' every colour row of every header row.
        Dim arr_cell_rem_indx, arr_cell_indx, arr_size_cell_indx(), arr_cell_rem_indx_Count, arr_cell_indx_Count As Integer
        Dim arr_intchkrymsg() As Integer
        Dim arr_intchkrymsg_Count As Integer
        Dim dtQry As DataRow()
        Dim arr_strcell_cell As String
        Dim dsFos, dsFOSRpt As New DataSet
        Dim intSizeRow As Integer
        Dim xlCellRange As Excel.Range
        Dim xlCellFormat As Excel.Interior
        Dim xlCellBorder As Excel.Border
        Dim DtQryStyle As DataRow()
        Dim strstyleid As String
        Dim strWinSysVol As String
        Dim blnRoom As Boolean
        Dim x As Long
        Dim intStartCol, intTotQtyCol, intTotStyleQtyCol, intStartRowPo As Integer
        Dim intCompLogoStartRow, intCompLogoEndRow As Integer
        Dim intShipdtCol, intFtyPriceCol, intTtlStyleQtyCol As Integer
        Dim _Excel As Excel.Application
        Dim _Workbook As Excel.Workbook
        Dim _Worksheet As Excel.Worksheet
        Dim intRow, intTtlHdrQty, intTtlHdrCol As Integer
        Dim intTtlCol, intLastRow As Integer
        Dim chkcolfmt As Excel.Range
        Dim dtr, dts As DataRow
        Dim strRemarks As String
        Dim dteShipDt As String
        Dim intInsCnt, intTermsCnt As Integer
        Dim ShipDtVal As String
        Dim arrDate() As String
        Dim strPath As String
        ' arrFileID is a comma-terminated list of order ids, with one entry added for each colour
        ' that is not solid. An order with two such colours appears twice, for example "12,12,". A
        ' non-empty list is one of the conditions for the ratio section.
        Dim arrFileID, arrFileID2 As String


        ' If the service call fails, a message is shown and the method returns before Excel is
        ' started, so nothing needs cleaning up on this path.
        Try
            dsFos = objWoven.FactoryOrderSheetReteriveForPrint(intIpono, intWono)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Factory Order Sheet")
            Exit Sub
        End Try

        ' Fewer than five tables is treated as no data for this order.
        If dsFos.Tables.Count < 5 Then
            MsgBox("Record not Found")
            Exit Sub
        End If

        ' Naming the tables by position lets the rest of the method refer to them by name. Tables
        ' 5 to 7 are named without a count check.
        dsFos.Tables(0).TableName = "Header"
        dsFos.Tables(1).TableName = "Size"
        dsFos.Tables(2).TableName = "Color"
        dsFos.Tables(3).TableName = "ColorSizeQty"
        dsFos.Tables(4).TableName = "Packing"
        dsFos.Tables(5).TableName = "SplIns"
        dsFos.Tables(6).TableName = "ImageDate"
        dsFos.Tables(7).TableName = "TermsAndCond"
        ' Each ratio table is named only when the service returns it.
        If dsFos.Tables.Count > 8 Then
            dsFos.Tables(8).TableName = "RatioColor"
        End If
        If dsFos.Tables.Count > 9 Then
            dsFos.Tables(9).TableName = "RatioColorSizeQty"
        End If
        ' Excel is started just before the Try whose Finally quits it, so every later failure or
        ' Exit Sub still shuts the Excel process down.
        Xl = New Excel.Application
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
        ' scale the whole sheet onto one landscape A4 page.
        XLWS.PageSetup.Zoom = False
        XLWS.PageSetup.FitToPagesWide = 1
        XLWS.PageSetup.FitToPagesTall = 1
        ' The footer date is built from day, month and year without zero padding, so single-digit
        ' days and months print as one digit.
        XLWS.PageSetup.RightFooter = "Prepared by : " + Trim(gblUserName) + " Dated : " + Now.Day.ToString + "/" + Now.Month.ToString + "/" + Now.Year.ToString

        ' The company name and address go into merged ranges in rows 1 and 2 starting at column B.
        ' Because the cells are merged, the value shows once across the block.
        XLWS.Range(XLWS.Cells(1, 2), XLWS.Cells(1, 6)).Merge()
        With XLWS.Range(XLWS.Cells(1, 2), XLWS.Cells(1, 5))
            .Value = gblCompDet.Company
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
        End With

        XLWS.Range(XLWS.Cells(2, 2), XLWS.Cells(2, 6)).Merge()
        With XLWS.Range(XLWS.Cells(2, 2), XLWS.Cells(2, 6))
            .Value = gblCompDet.Addr1 + " " + gblCompDet.Addr2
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
            .Borders.LineStyle = 1
        End With

        With XLWS.Cells(3, 3)
            .Value = intWono
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = 1
        End With

        With XLWS.Cells(3, 4)
            .Value = "Date"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = 1
        End With

        With XLWS.Cells(3, 5)
            ' The sheet's own print date is stored as text with a short month name. It is not
            ' taken from the data.
            .Value = Format(Now, "dd-MMM-yy")
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = 1
        End With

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
            ' Buyer comes from the first header row only, even when the service returns several
            ' header rows.
            .Value = dsFos.Tables(0).Rows(0).Item("Buyer").ToString
            .HorizontalAlignment = Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = 1
        End With

        XLWS.Range(XLWS.Cells(2, 7), XLWS.Cells(2, 20)).Merge()
        With XLWS.Range(XLWS.Cells(2, 7), XLWS.Cells(2, 20))
            .Value = "Factory Order Sheet"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = ColColor
            .Font.Bold = True
            .Font.Underline = True
        End With

        ' Row 6 is the column header row. Columns 2 to 9 are at fixed positions, and the other
        ' descriptive columns use ColCountry, ColDest, ColColor, ColFabric and ColPackType, so the
        ' data rows below must write to the same column variables.
        With XLWS.Cells(6, 2)
            .Value = "Supplier Code"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With
        With XLWS.Cells(6, 3)
            .Value = "PONO"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(6, 4)
            .Value = "Image"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(6, 4)
            .Value = "Style"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(6, 5)
            .Value = "Factory"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(6, 6)
            .Value = "ModelNo"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(6, 7)
            .Value = "ArtNo"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(6, 8)
            .Value = "Style"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(6, 9)
            .Value = "Garment"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 15
        End With

        With XLWS.Cells(6, ColCountry)
            .Value = "Country"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(6, ColDest)
            .Value = "Dest."
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(6, ColColor)
            .Value = "Color Code"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 15
        End With

        With XLWS.Cells(6, ColFabric)
            .Value = "Fabric"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(6, ColPackType)
            .Value = "Pack Type"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        ' Size columns start at column 15, one per row of the Size table. The first Total column
        ' follows directly after them.
        intStartCol = 15
        intTotQtyCol = intStartCol + dsFos.Tables("Size").Rows.Count
        ' ReDim gives the array an upper bound equal to the size count, so it has one spare slot.
        ' All slots start at zero, which the accumulation below relies on.
        ReDim arr_size_cell_indx(dsFos.Tables("Size").Rows.Count)
        For x = 0 To dsFos.Tables("Size").Rows.Count - 1
            With XLWS.Cells(6, intStartCol + x)
                ' Text format is set before the value, so size labels that look like numbers or
                ' fractions stay as typed and are not converted by Excel.
                .NumberFormat = "@"
                .Value = dsFos.Tables("Size").Rows(x).Item("ASize").ToString
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 6
            End With
        Next

        'Total Qty
        intTtlHdrCol = intTotQtyCol
        ' Worked example: with 4 sizes, sizes fill columns 15 to 18, Total is 19, the second Total
        ' is 20, Ship Date is 21, Factory Price is 22 and Style Total is 23, which is also the
        ' last bordered column.
        intTtlStyleQtyCol = intTtlHdrCol + 1
        intShipdtCol = intTtlStyleQtyCol + 1
        intFtyPriceCol = intShipdtCol + 1
        intTotStyleQtyCol = intFtyPriceCol + 1

        With XLWS.Cells(6, intTtlHdrCol)
            .Value = "Total"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(6, intTtlStyleQtyCol)
            .Value = "Total"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        ' The Ship Date column is made text so the dd/MM/yyyy string written later is kept as
        ' written and not reinterpreted under the machine's date settings.
        With XLWS.Columns(intShipdtCol)
            .numberFormat = "@"
        End With
        With XLWS.Cells(6, intShipdtCol)
            .Value = "Ship Date"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(6, intFtyPriceCol)
            .Value = "Factory Price"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Cells(6, intTotStyleQtyCol)
            .Value = "Style Total"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        ' Data rows begin at row 7, directly under the header row. The image, the merges and the
        ' Style Total grand total all use this same row.
        intStartRowPo = 7
        'Fill Image
        imgData = dsFos.Tables("ImageDate").Rows(0).Item("ImageData")
        If imgData.Length > 1 Then
            ' Excel's AddPicture takes a file path, not bytes. So the bytes are decoded with
            ' System.Drawing, saved to a fixed temporary file (any earlier copy is deleted first),
            ' and inserted from there. The picture uses the left, top and width of column D over
            ' rows 7 to 11, with a height of 50 points.
            Using ms As New IO.MemoryStream(imgData)
            Try
                Using returnImage As System.Drawing.Image = System.Drawing.Image.FromStream(ms)
                If System.IO.File.Exists("C:\XmlData\1.jpg") Then
                    System.IO.File.Delete("C:\XmlData\1.jpg")
                End If
                returnImage.Save("C:\XmlData\1.jpg")
                XLWS.Shapes.AddPicture("C:\XmlData\1.jpg", Microsoft.Office.Core.MsoTriState.msoTrue, Microsoft.Office.Core.MsoTriState.msoTrue, CSng(XLWS.Range(XLWS.Cells(intStartRowPo, 4), XLWS.Cells(intStartRowPo + 4, 4)).Left), CSng(XLWS.Range(XLWS.Cells(intStartRowPo, 4), XLWS.Cells(intStartRowPo + 4, 4)).Top), CSng(XLWS.Range(XLWS.Cells(intStartRowPo, 4), XLWS.Cells(intStartRowPo + 4, 4)).Width), 50)
                End Using
            Catch ex As Exception
            End Try
            End Using
        End If

        blnNewPo = False
        intTtlCol = 0
        ' Each header row is one order line. Its values go on the current row, then each of its
        ' colours takes a row, so the first colour shares a row with the header values.
        For x = 0 To dsFos.Tables(0).Rows.Count - 1
            blnNewPo = False
            'Supp Code
            With XLWS.Cells(intStartRowPo, 2)
                .Value = dsFos.Tables(0).Rows(x).Item("SupplierCode")
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            With XLWS.Cells(intStartRowPo, 5)
                If x > 0 Then
                    ' blnNewPo is set when the trimmed Factory differs from the previous header
                    ' row's Factory. It is reset at the start of every pass.
                    If Trim(dsFos.Tables(0).Rows(x - 1).Item("Factory")) <> Trim(dsFos.Tables(0).Rows(x).Item("Factory")) Then
                        blnNewPo = True
                    End If
                End If
                ' Factory, style and garment are written only on the first header row. Columns 5,
                ' 8 and 9 are later merged from row 7 downward, and the merged cell shows the
                ' value in row 7.
                If x = 0 Then
                    .Value = Trim(dsFos.Tables(0).Rows(x).Item("Factory"))
                End If
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            With XLWS.Cells(intStartRowPo, 8)
                If x = 0 Then .Value = Trim(dsFos.Tables(0).Rows(x).Item("StyleNo"))
                ' The style number is always taken from the first header row. It later becomes the
                ' sheet protection password and part of the saved file name.
                strStyleNo = Trim(dsFos.Tables(0).Rows(0).Item("StyleNo"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            With XLWS.Cells(intStartRowPo, 9)
                If x = 0 Then .Value = Trim(dsFos.Tables(0).Rows(x).Item("Garment"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            'Fabric
            With XLWS.Cells(intStartRowPo, ColFabric)
                .Value = Trim(dsFos.Tables(0).Rows(x).Item("Fabric"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            'Pono
            With XLWS.Cells(intStartRowPo, 3)
                .Value = Trim(dsFos.Tables(0).Rows(x).Item("Pono"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            'Model No
            With XLWS.Cells(intStartRowPo, 6)
                .Value = Trim(dsFos.Tables(0).Rows(x).Item("ModelNo"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            'Artno
            With XLWS.Cells(intStartRowPo, 7)
                .Value = Trim(dsFos.Tables(0).Rows(x).Item("Article"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            With XLWS.Cells(intStartRowPo, ColCountry)
                .Value = Trim(dsFos.Tables(0).Rows(x).Item("Country"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            With XLWS.Cells(intStartRowPo, ColDest)
                .Value = Trim(dsFos.Tables(0).Rows(x).Item("Dest"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
            End With

            'Total
            With XLWS.Cells(intStartRowPo, intTtlStyleQtyCol)
                .Value = Val(dsFos.Tables(0).Rows(x).Item("Qty"))
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
            End With

            ' Ship date and factory price are printed for the first header row only. CDate parses
            ' the stored value before it is formatted as dd/MM/yyyy text.
            If x = 0 Then
                'Ship Date
                With XLWS.Columns(intShipdtCol)
                    .numberFormat = "@"
                End With
                With XLWS.Cells(intStartRowPo, intShipdtCol)
                    .Value = Format(CDate(dsFos.Tables(0).Rows(x).Item("ShipDt")), "dd/MM/yyyy")
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = True
                    .WrapText = True
                End With

                'Factory Price
                With XLWS.Cells(intStartRowPo, intFtyPriceCol)
                    .Value = Val(dsFos.Tables(0).Rows(x).Item("Factory_Price"))
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = True
                    .WrapText = True
                End With
            End If

            ' ColorIndex 6 is yellow in Excel's default palette. It highlights the cells from the
            ' row Total through the Style Total column.
            xlCellFormat = XLWS.Range(XLWS.Cells(intStartRowPo, intTtlStyleQtyCol), XLWS.Cells(intStartRowPo, intTotStyleQtyCol)).Interior
            xlCellFormat.ColorIndex = 6


            ' Colours for this order are found by OrderId. Val turns the id into a numeric literal
            ' for the filter expression, so a non-numeric id becomes 0 and matches no colour.
            dtQry = dsFos.Tables("Color").Select("Orderid=" & Val(dsFos.Tables("Header").Rows(x).Item("OrderId").ToString))
            intTtlHdrQty = 0
            If dtQry.Length > 0 Then
                For row As Integer = 0 To dtQry.Length - 1
                    ' The quantity total is reset for every colour, so the Total column shows one
                    ' colour's quantity across all sizes, not the whole order's.
                    intTtlHdrQty = 0
                    'Color
                    With XLWS.Cells(intStartRowPo, ColColor)
                        .Value = Trim(dtQry(row).Item("ColorCode").ToString) + "-" + Trim(dtQry(row).Item("ColorDesc").ToString)
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With

                    With XLWS.Cells(intStartRowPo, ColPackType)
                        ' AssortType "S" prints as Solid. Any other value prints as Assorted and
                        ' adds the order id to arrFileID.
                        If Trim(dtQry(row).Item("AssortType").ToString) = "S" Then
                            .Value = "Solid"
                        Else
                            .value = "Assorted"
                            arrFileID = arrFileID + dtQry(row).Item("OrderId").ToString + ","
                        End If
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With
                    ' Type "R" rows also get a yellow Pack Type cell on top of the Assorted label.
                    If Trim(dtQry(row).Item("AssortType").ToString) = "R" Then
                        With XLWS.Range(XLWS.Cells(intStartRowPo, ColPackType), XLWS.Cells(intStartRowPo, ColPackType)).Interior
                            .ColorIndex = 6
                        End With
                    End If
                    'Po
                    With XLWS.Cells(intStartRowPo, 3)
                        .Value = Trim(dsFos.Tables(0).Rows(x).Item("Pono"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With
                    'Model No
                    With XLWS.Cells(intStartRowPo, 6)
                        .Value = Trim(dsFos.Tables(0).Rows(x).Item("ModelNo"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With
                    'Artno
                    With XLWS.Cells(intStartRowPo, 7)
                        .Value = Trim(dsFos.Tables(0).Rows(x).Item("Article"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With
                    'Country
                    With XLWS.Cells(intStartRowPo, ColCountry)
                        .Value = Trim(dsFos.Tables(0).Rows(x).Item("Country"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With
                    'Dest
                    With XLWS.Cells(intStartRowPo, ColDest)
                        .Value = Trim(dsFos.Tables(0).Rows(x).Item("Dest"))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True
                    End With

                    ' Quantity rows for this order and colour are placed by position only. The nth
                    ' returned row goes to size column intStartCol + n and adds into
                    ' arr_size_cell_indx(n), so their order must match the Size table. Example:
                    ' quantities 10, 20 and 30 give 60 in Total and add 10, 20 and 30 to slots 0
                    ' to 2.
                    DtQryStyle = dsFos.Tables("ColorSizeQty").Select("Orderid = '" & dsFos.Tables("Header").Rows(x).Item("OrderId") & "' and ColorId = '" & Val(dtQry(row).Item("ColorId")) & "'")
                    If DtQryStyle.Length > 0 Then
                        For row2 As Integer = 0 To DtQryStyle.Length - 1
                            'Size Qty
                            With XLWS.Cells(intStartRowPo, intStartCol + row2)
                                .Value = Val(DtQryStyle(row2).Item("Qty").ToString)
                                intTtlHdrQty += Val(DtQryStyle(row2).Item("Qty").ToString)
                                arr_size_cell_indx(row2) += Val(DtQryStyle(row2).Item("Qty").ToString)
                                .HorizontalAlignment = Excel.Constants.xlRight
                                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                                .Font.Name = "Arial"
                                .Font.Size = 9
                                .Font.Bold = False
                                .WrapText = True
                                .ColumnWidth = ColCountry
                            End With
                        Next
                        'Total Qty
                        With XLWS.Cells(intStartRowPo, intTtlHdrCol)
                            .Value = Val(intTtlHdrQty)
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                            .Font.Name = "Arial"
                            .Font.Size = 9
                            .Font.Bold = True
                            .WrapText = True
                        End With
                    End If
                    ' Each colour uses its own sheet row, whether or not it has quantity rows.
                    intStartRowPo += 1
                Next row

                ' These merges run after every header block and always start at row 7, so later
                ' merges cover the earlier ones. Only row 7 holds a value in these columns, so
                ' nothing is lost when the cells are merged.
                XLWS.Range(XLWS.Cells(7, 5), XLWS.Cells(intStartRowPo, 5)).Merge()
                XLWS.Range(XLWS.Cells(7, 8), XLWS.Cells(intStartRowPo, 8)).Merge()
                XLWS.Range(XLWS.Cells(7, 9), XLWS.Cells(intStartRowPo, 9)).Merge()

            End If
            ' One blank row separates each header block from the next. The Grand Total row also
            ' lands after this gap.
            intStartRowPo += 1
        Next

        If intStartRowPo < 4 Then
            intStartRowPo = 5
        End If
        ' The Grand Total label spans from column 2 to the Pack Type column, so the numbers below
        ' line up under the size columns.
        XLWS.Range(XLWS.Cells(intStartRowPo, 2), XLWS.Cells(intStartRowPo, ColPackType)).Merge()
        With XLWS.Range(XLWS.Cells(intStartRowPo, 2), XLWS.Cells(intStartRowPo, ColPackType))
            .Value = "Grand Total"
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
        End With

        intTtlHdrQty = 0
        ' The per-size sums collected during the colour loop are written here and added together
        ' again. Example: slots 25, 40 and 15 give 80 in both Total columns.
        For intSizeRow = 0 To dsFos.Tables("Size").Rows.Count - 1
            With XLWS.Cells(intStartRowPo, intStartCol + intSizeRow)
                .Value = Val(arr_size_cell_indx(intSizeRow).ToString)
                intTtlHdrQty += Val(arr_size_cell_indx(intSizeRow).ToString)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = ColCountry
            End With
        Next

        'Total
        With XLWS.Cells(intStartRowPo, intTotQtyCol)
            .Value = Val(intTtlHdrQty)
            .HorizontalAlignment = Excel.Constants.xlRight
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        'Total
        With XLWS.Cells(intStartRowPo, intTotQtyCol + 1)
            .Value = Val(intTtlHdrQty)
            .HorizontalAlignment = Excel.Constants.xlRight
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        xlCellFormat = XLWS.Range(XLWS.Cells(intStartRowPo, intTotQtyCol + 1), XLWS.Cells(intStartRowPo, intTotStyleQtyCol)).Interior
        xlCellFormat.ColorIndex = 6

        'Style Total
        With XLWS.Cells(7, intTotStyleQtyCol)
            .Value = Val(intTtlHdrQty)
            .HorizontalAlignment = Excel.Constants.xlRight
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        Try
            ' Row 1 holds the company name, so the used range starts at row 1 and its row count
            ' equals the last used row number. That row is used for the borders and as the start
            ' point for the later sections.
            intLastRow = XLWS.UsedRange.Rows.Count
            intTtlCol = intTotStyleQtyCol
            ' Border indices 7 to 10 are the left, top, bottom and right outer edges, drawn thick
            ' in black. Indices 11 and 12 are the inside vertical and horizontal lines, drawn thin
            ' in grey.
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intLastRow, intTtlCol)).Borders(9)
                .LineStyle = 1
                .Weight = 4
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intLastRow, intTtlCol)).Borders(7)
                .LineStyle = 1
                .Weight = 4
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intLastRow, intTtlCol)).Borders(8)
                .LineStyle = 1
                .Weight = 4
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intLastRow, intTtlCol)).Borders(10)
                .LineStyle = 1
                .Weight = 4
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intLastRow, intTtlCol)).Borders(12)
                .LineStyle = 1
                .Weight = 2
                .ColorIndex = 16
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(intLastRow, intTtlCol)).Borders(11)
                .LineStyle = 1
                .Weight = 2
                .ColorIndex = 16
            End With

            ' The factory name and address block is placed relative to the width of the used area.
            ' It therefore moves right when more size columns widen the sheet.
            With XLWS.Cells(3, XLWS.UsedRange.Columns.Count - 8)
                .Value = "Factory :"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .Font.Name = "Arial"
                .Font.Size = 8
                .Font.Bold = True
                .Borders.LineStyle = 1
            End With

            XLWS.Range(XLWS.Cells(3, XLWS.UsedRange.Columns.Count - 7), XLWS.Cells(3, XLWS.UsedRange.Columns.Count + 1)).Merge()
            With XLWS.Range(XLWS.Cells(3, XLWS.UsedRange.Columns.Count - 7), XLWS.Cells(3, XLWS.UsedRange.Columns.Count + 1))
                .Value = Trim(dsFos.Tables(0).Rows(0).Item("Factory"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .Font.Name = "Arial"
                .Font.Size = 8
                .Font.Bold = True
                .Borders.LineStyle = 1
            End With

            With XLWS.Cells(4, XLWS.UsedRange.Columns.Count - 8)
                .Value = ""
                .HorizontalAlignment = Excel.Constants.xlLeft
                .Font.Name = "Arial"
                .Font.Size = 8
                .Font.Bold = True
                .Borders.LineStyle = 1
            End With
            XLWS.Range(XLWS.Cells(4, XLWS.UsedRange.Columns.Count - 7), XLWS.Cells(4, XLWS.UsedRange.Columns.Count + 1)).Merge()
            With XLWS.Range(XLWS.Cells(4, XLWS.UsedRange.Columns.Count - 7), XLWS.Cells(4, XLWS.UsedRange.Columns.Count + 1))
                .Value = Trim(dsFos.Tables(0).Rows(0).Item("Addr1")) + "," + Trim(dsFos.Tables(0).Rows(0).Item("Addr2"))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .Font.Name = "Arial"
                .Font.Size = 8
                .Font.Bold = True
                .Borders.LineStyle = 1
            End With
        Catch ex As Exception

        End Try

        ' The ratio section runs only when at least one colour was not solid and both ratio
        ' tables came back. It returns the row to continue from. Otherwise the sections below
        ' start from the last used row.
        If Len(arrFileID) > 0 And dsFos.Tables.Count > 9 Then
            intStartRowPo = FactoryOrderSheetRatioPrinting(intLastRow, dsFos, arrFileID)
        Else
            intStartRowPo = intLastRow
        End If


        'Packing
        If dsFos.Tables("Packing").Rows.Count > 0 AndAlso Len(Trim(dsFos.Tables("Packing").Rows(0).Item(0).ToString)) > 0 Then
            intStartRowPo += 2
            With XLWS.Cells(intStartRowPo, 2)
                .Value = "Packing Instruction"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .Font.Underline = True
                .WrapText = False
            End With
            intStartRowPo += 2

            For x = 0 To dsFos.Tables("Packing").Rows.Count - 1
                With XLWS.Cells(intStartRowPo, 3)
                    .Value = dsFos.Tables("Packing").Rows(x).Item("Ins")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = False
                End With
                intStartRowPo += 1
            Next
        End If

        ' intInsCnt stays at its default of 0 when the table is empty, and that skips the section.
        ' Only the first row's first column decides whether it is shown.
        If dsFos.Tables("SplIns").Rows.Count > 0 Then intInsCnt = Len(Trim(dsFos.Tables("SplIns").Rows(0).Item(0).ToString))

        If intInsCnt > 0 Then
            intStartRowPo += 1
            With XLWS.Cells(intStartRowPo, 2)
                .Value = "Special Instruction"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .Font.Underline = True
                .WrapText = False
            End With

            intStartRowPo += 2

            For x = 0 To dsFos.Tables("SplIns").Rows.Count - 1
                With XLWS.Cells(intStartRowPo, 3)
                    .Value = dsFos.Tables("SplIns").Rows(x).Item("Ins")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = False
                End With
                intStartRowPo += 1
            Next
        End If

        ' Terms are shown when the first row's first column is not blank. Every row then prints in
        ' column C, like the sections above.
        intTermsCnt = Len(Trim(dsFos.Tables("TermsAndCond").Rows(0).Item(0).ToString))

        If intTermsCnt > 0 Then
            intStartRowPo += 1
            With XLWS.Cells(intStartRowPo, 2)
                .Value = "Terms And Conditions"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .Font.Underline = True
                .WrapText = False
            End With

            intStartRowPo += 2

            For x = 0 To dsFos.Tables("TermsAndCond").Rows.Count - 1
                With XLWS.Cells(intStartRowPo, 3)
                    .Value = dsFos.Tables("TermsAndCond").Rows(x).Item("TermsAndCond")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = False
                End With
                intStartRowPo += 1
            Next
        End If

        ' A three-row gap comes before the signature labels. Received By is placed four columns
        ' left of the used width, so it follows the right edge of the sheet.
        intStartRowPo += 3
        With XLWS.Cells(intStartRowPo, 2)
            .Value = "Prepared By"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = False
        End With


        With XLWS.Cells(intStartRowPo, XLWS.UsedRange.Columns.Count - 4)
            .Value = "Received By"
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = False
        End With

        ' Locks the sheet with the first style number as the password, blocking user edits to
        ' contents, drawings and scenarios. The last True lets automation code still change the
        ' sheet.
        XLWS.Protect(strStyleNo, True, True, True, True)


        Try
            ' The target folder is read from the stored Mail/Path/CopyFolder setting, with
            ' HtmlFilePath_For_Write as the fallback. The file is named after the style number.
            strPath = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
            strPath = strPath + "\FactoryOrderSheet - " + strStyleNo + ".Xls"
            XLWB.SaveAs(strPath)

        Catch ex As Exception
            Try
                strPath = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
                strPath = strPath + "\FactoryOrderSheet - " + strStyleNo + "-" + Now.Day.ToString + "-" + Now.Month.ToString + "-" + Now.Year.ToString + " " + Now.Hour.ToString + "-" + Now.Minute.ToString + Now.Second.ToString + ".Xls"
                XLWB.SaveAs(strPath)
                MsgBox("File Already open in Same Name,Currently Stored in another File " & vbCrLf & vbCrLf & strPath, MsgBoxStyle.Information)
            Catch ex1 As Exception
                MsgBox(ex1.ToString, MsgBoxStyle.Information, "Factory Order Sheet Saving")
                Exit Sub
            End Try

        End Try

        ' The workbook is closed and Excel quits before the saved file is opened through its shell
        ' association. This way the report opens in a separate session, not in the automation
        ' instance.
        Try
            XLWB.Close()
            Xl.Workbooks.Close()
            Xl.Quit()
            Xl = Nothing
            System.Diagnostics.Process.Start(strPath)
            System.Windows.Forms.Application.DoEvents()

            Xl = Nothing
            ' Running the collector twice around WaitForPendingFinalizers releases the remaining
            ' COM wrappers for Excel objects, so the automation process can end.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Factory Order Sheet Opening...")
            Exit Sub
        End Try

        Finally
            ' Finally runs on every exit, including each Exit Sub above. After a normal close Xl
            ' is already Nothing, so this only acts when an earlier step failed. Alerts are turned
            ' off so an unsaved workbook cannot block Quit with a prompt.
            If Xl IsNot Nothing Then
                Xl.DisplayAlerts = False
                Xl.Quit()
                Xl = Nothing
            End If
        End Try

    End Sub


End Class
