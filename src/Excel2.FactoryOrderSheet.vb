' Builds a printable Factory Order Sheet workbook in Excel for one IPO number and work order
' number, then saves it and opens it. The web service returns a DataSet whose tables are named by
' position. A grid is written with one sheet row per order color, holding per-size quantities
' taken from the ColorSizeQty table. The per-size sums are kept in TotalArray for the Grand Total
' row. After that come an optional ratio section from FactoryOrderSheetRatioPrinting, instruction
' blocks, a signature area, sheet protection, a save and the launch of the file. The method relies
' on the class-level Xl, XLWB and XLWS objects and on the ColDest, ColColor, ColFabric and
' ColPackType column constants. Grid rows must be written before the steps that place text using
' UsedRange.
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Excel
Partial Public Class Excel2
#Region "Factory Process Shoftsheet"
    ''' <summary>
    ''' If the fetch fails or too few tables come back, a message box is shown and the method
    ''' returns without touching Excel. Any later exception quits the Excel instance and is rethrown
    ''' to the caller.
    ''' </summary>
    Public Sub FactoryOrderSheet(ByVal intIpono As Integer, ByVal intWono As Integer)
        ' str1 gathers the OrderId of every non-solid color row, each followed by a comma, and is
        ' passed to the ratio printer. strDestinationPath ends up as the path that is saved and
        ' then opened.
        Dim strDestinationPath, str1 As String
        Dim intColumn, j, k, n, OrderTotalCol As Integer
        Dim intTotalCol, ShipDateCol, FactoryPriceCol, LastCol As Integer
        Dim objds As DataSet
        Dim rowSizeArray(), rowSizeArray1() As DataRow
        Dim intgRowCount, rowStart, TotalColNo, i As Integer
        Dim dtbl As DataTable
        Dim dr As DataRow
        Dim FinishDateOptional As Object
        ' temp receives the used row count after the main grid. introw is the row where the ratio
        ' section ends, or temp when there is no ratio section.
        Dim introw, RowMerge, temp, Heading, RowMergeSeq, tempCol, totalcol As Integer
        ' TotalArray holds one running quantity per size position, summed over every order and
        ' color, and feeds the Grand Total row.
        Dim TotalArray() As Integer
        Dim strSTyleNo, strwono As String
        Dim blnChange As Boolean
        Dim bytimg As Byte()
        Dim ims As IO.MemoryStream
        Dim img As Image

        Dim rng, rngTotal As Excel.Range

        'Create object of webservice
        Dim objweb As New WovenServ.WovenService
        Dim xmldoc As New Xml.XmlDocument
        'Create object of dataset
        objds = New DataSet
        Try
            'Calling the web service to fetch data
            objds = objweb.FactoryOrderSheetReteriveForPrint(intIpono, intWono)

        Catch ex As Exception
            ' On any fetch error nothing is created and no workbook is left open.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Factory Order Sheet")
            Exit Sub
        End Try

        ' Fewer than nine tables is treated as "no record".
        If objds.Tables.Count < 9 Then
            MsgBox("Record not Found")
            Exit Sub

        End If

        'Assigning the DataSet Name to a Datatable in the DataSet
        'Assigning the Name to the First table
        objds.Tables(0).TableName = "Header"
        'Assigning the Name to the Second table
        objds.Tables(1).TableName = "Size"
        'Assigning the Name to the Third table
        objds.Tables(2).TableName = "Color"
        'Assigning the Name to the Fourth table
        objds.Tables(3).TableName = "ColorSizeQty"
        'Assigning the Name to the Fifth table
        objds.Tables(4).TableName = "Packing"
        'Assigning the Name to the Sixth table
        objds.Tables(5).TableName = "SplIns"
        'Assigning the Name to the Seventh table
        objds.Tables(6).TableName = "ImageDate"
        objds.Tables(7).TableName = "TermsAndCond"
        objds.Tables(8).TableName = "Process"
        ' A tenth table is optional and is named RatioColor only when it exists. The ratio section
        ' further down runs only when more than ten tables came back.
        If objds.Tables.Count > 9 Then
            objds.Tables(9).TableName = "RatioColor"
        End If
        ' The table at index ColDest gets the RatioColorSizeQty name only when the DataSet has
        ' more tables than that index.
        If objds.Tables.Count > ColDest Then
            objds.Tables(ColDest).TableName = "RatioColorSizeQty"
        End If

        'Start OF Excel ObjecT
        Try
        ' Everything from here to the end sits in one Try. Its Catch quits this Excel instance
        ' without prompts before rethrowing, so a failure part way through does not leave the
        ' process running.
        Xl = New Excel.ApplicationClass
        XLWB = Xl.Workbooks.Add
        XLWS = XLWB.ActiveSheet
        XLWS.Name = "FINAL QUANTITY PO WISE"
        dtbl = New DataTable
        XLWS.PageSetup.BottomMargin = 0.5
        XLWS.PageSetup.TopMargin = 0.5
        XLWS.PageSetup.LeftMargin = 0.5
        XLWS.PageSetup.RightMargin = 0.5
        XLWS.PageSetup.Orientation = XlPageOrientation.xlLandscape
        XLWS.PageSetup.PaperSize = XlPaperSize.xlPaperA4
        ' Zoom must be False for FitToPagesWide and FitToPagesTall to apply, so the whole printout
        ' is scaled onto one landscape A4 page.
        XLWS.PageSetup.Zoom = False
        XLWS.PageSetup.FitToPagesWide = 1
        XLWS.PageSetup.FitToPagesTall = 1

        Dim s As Excel.PageSetup = XLWS.PageSetup
        ' The footer date joins Day, Month and Year without padding, so a single-digit day or
        ' month prints as one digit.
        s.RightFooter = "Prepared by : " & Trim(gblUserName) & " Dated : " & Now.Day.ToString() & "/" & Now.Month.ToString() & "/" & Now.Year.ToString()

        ' Rows 1 to 4 in columns 2 to 5 carry the company name, the address, the IPO/FOS number
        ' with today's date, and the buyer.
        rng = XLWS.Range(XLWS.Cells(1, 2), XLWS.Cells(1, 5))
        rng.Merge()
        rng = XLWS.Range(XLWS.Cells(1, 2), XLWS.Cells(1, 4))
        rng.Value = gblCompDet.Company
        rng.HorizontalAlignment = Excel.Constants.xlLeft
        rng.Font.Name = "Arial"
        rng.Font.Size = 8
        rng.Font.Bold = True
        rng = Nothing

        rng = XLWS.Range(XLWS.Cells(2, 2), XLWS.Cells(2, 5))
        rng.Merge()
        rng = XLWS.Range(XLWS.Cells(2, 2), XLWS.Cells(2, 5))
        rng.Value = gblCompDet.Addr1 & " " & gblCompDet.Addr2
        rng.HorizontalAlignment = Excel.Constants.xlLeft
        rng.Font.Name = "Arial"
        rng.Font.Size = 8
        rng.Font.Bold = True

        rng = Nothing

        rng = XLWS.Cells(3, 2)
        rng.Value = "IPONO / FOS No :"
        rng.HorizontalAlignment = Excel.Constants.xlLeft
        rng.Font.Name = "Arial"
        rng.Font.Size = 8
        rng.Font.Bold = True
        rng.Borders.LineStyle = 1

        rng = Nothing

        rng = XLWS.Cells(3, 3)
        rng.Value = CStr(intIpono) & "/" & CStr(intWono)
        rng.HorizontalAlignment = Excel.Constants.xlLeft
        rng.Font.Name = "Arial"
        rng.Font.Size = 8
        rng.Font.Bold = True
        rng.Borders.LineStyle = 1
        rng = Nothing

        rng = XLWS.Cells(3, 4)
        rng.Value = "Date"
        rng.HorizontalAlignment = Excel.Constants.xlLeft
        rng.Font.Name = "Arial"
        rng.Font.Size = 8
        rng.Font.Bold = True
        rng.Borders.LineStyle = 1

        rng = Nothing

        rng = XLWS.Cells(3, 5)
        rng.Value = Format(Now(), "dd-MMM-yy")
        rng.HorizontalAlignment = Excel.Constants.xlLeft
        rng.Font.Name = "Arial"
        rng.Font.Size = 8
        rng.Font.Bold = True
        rng.Borders.LineStyle = 1
        rng = Nothing

        rng = XLWS.Cells(4, 2)
        rng.Value = "Buyer :"
        rng.HorizontalAlignment = Excel.Constants.xlLeft
        rng.Font.Name = "Arial"
        rng.Font.Size = 8
        rng.Font.Bold = True
        rng.Borders.LineStyle = 1
        rng = Nothing

        rng = XLWS.Range(XLWS.Cells(4, 3), XLWS.Cells(4, 4))
        rng.Merge()
        rng = XLWS.Range(XLWS.Cells(4, 3), XLWS.Cells(4, 4))
        ' The buyer comes from the first Header row. An empty Header table throws here and ends in
        ' the outer Catch.
        rng.Value = objds.Tables(0).Rows(0)("Buyer").ToString
        rng.HorizontalAlignment = Excel.Constants.xlLeft
        rng.Font.Name = "Arial"
        rng.Font.Size = 8
        rng.Font.Bold = True
        rng.Borders.LineStyle = 1
        rng = Nothing

        ' The title is merged across columns 6 to 19 and its font size is taken from the ColFabric
        ' constant.
        rng = XLWS.Range(XLWS.Cells(2, 6), XLWS.Cells(2, 19))
        rng.Merge()
        rng = XLWS.Range(XLWS.Cells(2, 6), XLWS.Cells(2, 19))
        rng.Value = "Factory Order Sheet"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = ColFabric
        rng.Font.Bold = True
        rng.Font.Underline = True
        rng = Nothing

        ' dtbl's column order must match the sheet columns from 2 onward, because each finished
        ' row's ItemArray is written straight across the sheet. The twelve fixed columns fill
        ' sheet columns 2 to 13, which is why the size columns start at 14.
        dtbl.Columns.Add("Pono", System.Type.GetType("System.String"))
        dtbl.Columns.Add("Image", System.Type.GetType("System.Byte"))
        dtbl.Columns.Add("Factory", System.Type.GetType("System.String"))
        dtbl.Columns.Add("ModelNo", System.Type.GetType("System.String"))
        dtbl.Columns.Add("Article", System.Type.GetType("System.String"))
        dtbl.Columns.Add("Style", System.Type.GetType("System.String"))
        dtbl.Columns.Add("Garment", System.Type.GetType("System.String"))
        dtbl.Columns.Add("Country", System.Type.GetType("System.String"))
        dtbl.Columns.Add("Dest", System.Type.GetType(" System.String"))
        dtbl.Columns.Add("ColorCode", System.Type.GetType("System.String"))
        dtbl.Columns.Add("Fabric", System.Type.GetType("System.String"))
        dtbl.Columns.Add("PackType", System.Type.GetType("System.String"))


        ' Row 6 is the grid header row. Each column's width is set together with its label.
        rng = XLWS.Cells(6, 2)
        rng.Value = "PONO"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        rng = XLWS.Cells(6, 3)
        rng.Value = "Image"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        rng = XLWS.Cells(6, 3)
        rng.Value = "Style Pic."
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        rng = XLWS.Cells(6, 4)
        rng.Value = "Factory"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.ColumnWidth = 50
        rng = Nothing

        rng = XLWS.Cells(6, 5)
        rng.Value = "ModelNo"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        rng = XLWS.Cells(6, 6)
        rng.Value = "ArtNo"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        rng = XLWS.Cells(6, 7)
        rng.Value = "Style"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        rng = XLWS.Cells(6, 8)
        rng.Value = "Garment"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = 25
        rng = Nothing

        rng = XLWS.Cells(6, 9)
        rng.Value = "Country"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        rng = XLWS.Cells(6, ColDest)
        rng.Value = "Destination"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        rng = XLWS.Cells(6, ColColor)
        rng.Value = "Color"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = 15
        rng = Nothing

        rng = XLWS.Cells(6, ColFabric)
        rng.Value = "Fabric"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = 50
        rng = Nothing


        rng = XLWS.Cells(6, ColPackType)
        rng.Value = "Pack Type"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        ' Size columns start at sheet column 14. intgRowCount is 14 plus the size count, and that
        ' column holds each row's Total, not a row count.
        intColumn = 14
        intgRowCount = intColumn + objds.Tables("Size").Rows.Count
        ' ReDim gives indices 0 through the size count, one element more than there are sizes.
        ReDim TotalArray(objds.Tables("Size").Rows.Count)
        'Column Add


        For j = 0 To objds.Tables("Size").Rows.Count - 1

            rng = XLWS.Cells(6, intColumn + j)
            ' Text format keeps size labels such as numbers or ranges exactly as the service sends
            ' them, instead of letting Excel convert them.
            rng.NumberFormat = "@"
            rng.Value = objds.Tables("Size").Rows(j)("ASize").ToString
            rng.HorizontalAlignment = Excel.Constants.xlCenter
            rng.VerticalAlignment = Excel.Constants.xlCenter
            rng.Font.Name = "Arial"
            rng.Font.Size = 9
            rng.Font.Bold = True
            rng.WrapText = True
            rng.ColumnWidth = 6
            rng = Nothing
            ' Size columns are named Size1, Size2 and so on by position. Quantities are later
            ' matched to them by row order, not by size name.
            dtbl.Columns.Add("Size" & j + 1, System.Type.GetType("System.String"))
        Next
        dtbl.Columns.Add("Total", System.Type.GetType("System.Double"))
        dtbl.Columns.Add("OrderTotal", System.Type.GetType("System.Double"))

        ' Example with 4 sizes: sizes go in 14 to 17, intTotalCol is 18, OrderTotalCol is 19,
        ' ShipDateCol is 20, FactoryPriceCol is 21 and LastCol is 22.
        intTotalCol = intgRowCount
        OrderTotalCol = intTotalCol + 1
        ShipDateCol = OrderTotalCol + 1
        FactoryPriceCol = ShipDateCol + 1
        LastCol = FactoryPriceCol + 1

        rng = XLWS.Cells(6, intTotalCol) 'Total here
        rng.Value = "Total"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        rng = XLWS.Cells(6, OrderTotalCol)
        rng.Value = "Total"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        ' The whole ship-date column is set to text so the dd/MM/yyyy string is stored as written
        ' and not reparsed by Excel's locale.
        rng = XLWS.Columns(ShipDateCol)
        rng.NumberFormat = "@"

        rng = XLWS.Cells(6, ShipDateCol)
        rng.Value = "Ship Date"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        rng = XLWS.Cells(6, FactoryPriceCol)
        rng.Value = "Factory Price"
        rng.HorizontalAlignment = Excel.Constants.xlCenter
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        ' Data starts at row 7. n is the current sheet row: it advances once per color row and
        ' once more after each Header row, which leaves a blank row between orders.
        rowStart = 7
        n = rowStart
        blnChange = False
        totalcol = 0
        For i = 0 To objds.Tables(0).Rows.Count - 1
            dr = dtbl.NewRow
            blnChange = False
            If i > 0 Then
                If Trim(CStr(objds.Tables(0).Rows(i - 1)("Factory"))) <> Trim(CStr(objds.Tables(0).Rows(i)("Factory"))) Then
                    blnChange = True
                End If
            End If
            ' Factory, Style and Garment are filled only for the first Header row. Columns 4, 7
            ' and 8 are later merged from row 7 down, so each shows once for the whole grid.
            If i = 0 Then
                dr("Factory") = Trim(CStr(objds.Tables(0).Rows(i)("Factory"))) & "(" & Trim(CStr(objds.Tables(0).Rows(i)("SupplierCode"))) & ")"
            End If
            If i = 0 Then
                dr("Style") = Trim(objds.Tables(0).Rows(i)("StyleNo"))
            End If

            ' These values are always taken from the first Header row. Slashes become spaces
            ' because the style number goes into the fallback file name, where a slash would act
            ' as a path separator.
            strSTyleNo = Trim(objds.Tables(0).Rows(0)("StyleNo"))
            strSTyleNo = strSTyleNo.Replace("/", " ")
            ' The work order number later serves as the sheet protection password and as part of
            ' the main file name.
            strwono = Trim(objds.Tables(0).Rows(0)("WoNo")).ToString

            If i = 0 Then
                dr("Garment") = Trim(CStr(objds.Tables(0).Rows(i)("Garment")))
            Else
                dr("Garment") = ""
            End If
            dr("Fabric") = Trim(CStr(objds.Tables(0).Rows(i)("Fabric")))
            dr("Pono") = Trim(CStr(objds.Tables(0).Rows(i)("Pono")))
            dr("ModelNo") = Trim(CStr(objds.Tables(0).Rows(i)("ModelNo")))
            dr("Article") = Trim(CStr(objds.Tables(0).Rows(i)("Article")))
            dr("Country") = Trim(CStr(objds.Tables(0).Rows(i)("Country")))
            dr("Dest") = Trim(CStr(objds.Tables(0).Rows(i)("Dest")))
            ' The order's own quantity, ship date and factory price go on the order's first sheet
            ' row only. Val turns a non-numeric quantity into 0.
            rng = XLWS.Cells(n, OrderTotalCol)
            rng.Value = Val(objds.Tables(0).Rows(i)("Qty"))
            rng.HorizontalAlignment = Excel.Constants.xlRight
            rng.VerticalAlignment = Excel.Constants.xlCenter
            rng.Font.Name = "Arial"
            rng.Font.Size = 9
            rng.Font.Bold = True
            rng.WrapText = True
            rng = Nothing

            rng = XLWS.Columns(ShipDateCol)
            rng.NumberFormat = "@"
            rng = XLWS.Cells(n, ShipDateCol)
            ' CType to Date throws if ShipDt cannot be converted, and that sends control to the
            ' outer Catch.
            rng.Value = Format(CType(objds.Tables(0).Rows(i)("ShipDt"), Date), "dd/MM/yyyy")
            rng.HorizontalAlignment = Excel.Constants.xlRight
            rng.VerticalAlignment = Excel.Constants.xlCenter
            rng.Font.Name = "Arial"
            rng.Font.Size = 9
            rng.Font.Bold = True
            rng.WrapText = True
            rng = Nothing

            rng = XLWS.Cells(n, FactoryPriceCol)
            rng.Value = Val(objds.Tables(0).Rows(i)("Factory_Price"))
            rng.HorizontalAlignment = Excel.Constants.xlRight
            rng.VerticalAlignment = Excel.Constants.xlCenter
            rng.Font.Name = "Arial"
            rng.Font.Size = 9
            rng.Font.Bold = True
            rng.WrapText = True
            rng = Nothing

            ' Yellow fill from the order total column to LastCol marks the first row of each
            ' order.
            rng = XLWS.Range(XLWS.Cells(n, OrderTotalCol), XLWS.Cells(n, LastCol))
            rng.Interior.ColorIndex = 6


            'Count ColorWise Start
            rowSizeArray = objds.Tables("Color").Select("Orderid=" & CStr(Val(objds.Tables("Header").Rows(i)("OrderId").ToString)))
            TotalColNo = 0
            If rowSizeArray.Length > 0 Then
                ' Each color becomes its own sheet row. The first color reuses the DataRow started
                ' for the Header row, so Fabric and the first-row-only fields appear only on that
                ' row. Later colors get a fresh row.
                For k = 0 To rowSizeArray.Length - 1 'Loop for how many colors those Oreder Have
                    TotalColNo = 0
                    If k <> 0 Then
                        dr = dtbl.NewRow
                    End If
                    dr("ColorCode") = Trim(rowSizeArray(k)("ColorCode").ToString()) & "-" & Trim(rowSizeArray(k)("ColorDesc").ToString())
                    ' Only "S" counts as Solid. Any other type is labeled Assorted and its OrderId
                    ' is appended to str1 once per such color, so order 12 with two assorted
                    ' colors adds "12,12,".
                    If Trim(rowSizeArray(k)("AssortType").ToString()) = "S" Then
                        dr("PackType") = "Solid"
                    Else
                        dr("PackType") = "Assorted"
                        str1 = str1 & rowSizeArray(k)("OrderId").ToString & ","
                    End If

                    ' Only type "R" highlights the pack type cell. Other non-solid types stay
                    ' unfilled.
                    If Trim(rowSizeArray(k)("AssortType").ToString()) = "R" Then
                        With XLWS.Range(XLWS.Cells(n, ColPackType), XLWS.Cells(n, ColPackType)).Interior
                            .ColorIndex = 6
                        End With
                    End If

                    '--start  Pono 
                    rng = XLWS.Cells(n, 2)
                    ' These direct writes matter when a color has no size rows: no ItemArray is
                    ' written then, and these cells are all that row shows. When size rows exist,
                    ' the ItemArray write repeats the same values.
                    dr("Pono") = Trim(CStr(objds.Tables(0).Rows(i)("Pono")))
                    rng.Value = Trim(CStr(objds.Tables(0).Rows(i)("Pono")))
                    rng.HorizontalAlignment = Excel.Constants.xlLeft
                    rng.VerticalAlignment = Excel.Constants.xlCenter
                    rng.Font.Name = "Arial"
                    rng.Font.Size = 9
                    rng.Font.Bold = False
                    rng.WrapText = True

                    rng = Nothing

                    rng = XLWS.Cells(n, 5)
                    dr("ModelNo") = Trim(CStr(objds.Tables(0).Rows(i)("ModelNo")))
                    rng.Value = Trim(CStr(objds.Tables(0).Rows(i)("ModelNo")))
                    rng.HorizontalAlignment = Excel.Constants.xlLeft
                    rng.VerticalAlignment = Excel.Constants.xlCenter
                    rng.Font.Name = "Arial"
                    rng.Font.Size = 9
                    rng.Font.Bold = False
                    rng.WrapText = True
                    rng = Nothing

                    rng = XLWS.Cells(n, 6)
                    dr("Article") = Trim(CStr(objds.Tables(0).Rows(i)("Article")))
                    rng.Value = Trim(CStr(objds.Tables(0).Rows(i)("Article")))
                    rng.HorizontalAlignment = Excel.Constants.xlLeft
                    rng.VerticalAlignment = Excel.Constants.xlCenter
                    rng.Font.Name = "Arial"
                    rng.Font.Size = 9
                    rng.Font.Bold = False
                    rng.WrapText = True
                    rng = Nothing


                    rng = XLWS.Cells(n, 9)
                    dr("Country") = Trim(CStr(objds.Tables(0).Rows(i)("Country")))
                    rng.Value = Trim(CStr(objds.Tables(0).Rows(i)("Country")))
                    rng.HorizontalAlignment = Excel.Constants.xlLeft
                    rng.VerticalAlignment = Excel.Constants.xlCenter
                    rng.Font.Name = "Arial"
                    rng.Font.Size = 9
                    rng.Font.Bold = False
                    rng.WrapText = True
                    rng = Nothing

                    rng = XLWS.Cells(n, ColDest)
                    dr("Dest") = Trim(CStr(objds.Tables(0).Rows(i)("Dest")))
                    rng.Value = Trim(CStr(objds.Tables(0).Rows(i)("Dest")))
                    rng.HorizontalAlignment = Excel.Constants.xlLeft
                    rng.VerticalAlignment = Excel.Constants.xlCenter
                    rng.Font.Name = "Arial"
                    rng.Font.Size = 9
                    rng.Font.Bold = False
                    rng.WrapText = True
                    rng = Nothing


                    ' Here OrderId and ColorId are compared as quoted strings. ColorId goes
                    ' through Val, so a non-numeric id is matched as 0.
                    rowSizeArray1 = objds.Tables("ColorSizeQty").Select("Orderid = '" & objds.Tables("Header").Rows(i)("OrderId") & "' and ColorId = '" & Val(rowSizeArray(k)("ColorId")) & "'")
                    If rowSizeArray1.Length > 0 Then
                        For j = 0 To rowSizeArray1.Length - 1
                            ' The j-th ColorSizeQty row fills the j-th size column and the j-th
                            ' TotalArray slot. Correct placement depends on the service returning
                            ' size rows in the same order as the Size table.
                            dr("Size" & j + 1) = Val(rowSizeArray1(j)("Qty").ToString)
                            TotalColNo = TotalColNo + Val(rowSizeArray1(j)("Qty").ToString)
                            TotalArray(j) = TotalArray(j) + Val(rowSizeArray1(j)("Qty").ToString)

                        Next

                        dr("Total") = Val(TotalColNo)
                        ' The ItemArray holds one value more than the range from column 2 to
                        ' intTotalCol, so Excel writes only the values that fit. OrderTotal is
                        ' dropped and Total lands in intTotalCol. For example, with 3 sizes there
                        ' are 17 values for 16 cells.
                        dtbl.Rows.Add(dr)
                        XLWS.Range(XLWS.Cells(n, 2), XLWS.Cells(n, intTotalCol)).Value = dr.ItemArray
                    End If

                    ' n advances even when a color had no size rows, so such a color still takes
                    ' up a sheet row.
                    n = n + 1
                Next

                'Count ColorWise END

                bytimg = objds.Tables("ImageDate").Rows(0).Item("ImageData")
                ' Byte arrays of zero or one byte are skipped and no picture is inserted.
                If bytimg.Length > 1 Then
                    ims = New IO.MemoryStream(bytimg)
                    ' Any failure decoding, saving or inserting the picture is swallowed so the
                    ' sheet is still built. Finally disposes the image and the stream either way.
                    Try
                        img = Image.FromStream(ims)
                        ' Shapes.AddPicture needs a file, so the image is first saved to a fixed
                        ' JPEG path. Deleting any earlier file first stops Save from failing on an
                        ' existing file. The picture is embedded with the document.
                        If File.Exists("C:\XmlData\1.jpg") Then
                            File.Delete("C:\XmlData\1.jpg")
                        End If
                        img.Save("C:\XmlData\1.jpg")
                        With XLWS
                            .Shapes.AddPicture("C:\XmlData\1.jpg", Microsoft.Office.Core.MsoTriState.msoTrue, Microsoft.Office.Core.MsoTriState.msoTrue, _
                            CSng(.Range(.Cells(rowStart, 3), .Cells(rowStart + 4, 3)).Left), CSng(.Range(.Cells(rowStart, 3), .Cells(rowStart + 4, 3)).Top), CSng(.Range(.Cells(rowStart, 3), .Cells(rowStart + 4, 3)).Width), 40)
                        End With

                    Catch ex As Exception

                    Finally
                        If img IsNot Nothing Then img.Dispose()
                        img = Nothing
                        ims.Dispose()
                    End Try

                End If
                ' Columns 4, 7 and 8 are merged from row 7 down to the current n, so the first
                ' row's Factory, Style and Garment show as one block. This repeats after each
                ' order that has colors, so the merge grows as n grows.
                XLWS.Range(XLWS.Cells(7, 4), XLWS.Cells(n, 4)).Merge()
                XLWS.Range(XLWS.Cells(7, 4), XLWS.Cells(n, 4)).HorizontalAlignment = Excel.Constants.xlCenter
                XLWS.Range(XLWS.Cells(7, 4), XLWS.Cells(n, 4)).VerticalAlignment = Excel.Constants.xlCenter
                XLWS.Range(XLWS.Cells(7, 7), XLWS.Cells(n, 7)).Merge()
                XLWS.Range(XLWS.Cells(7, 7), XLWS.Cells(n, 7)).HorizontalAlignment = Excel.Constants.xlCenter
                XLWS.Range(XLWS.Cells(7, 7), XLWS.Cells(n, 7)).VerticalAlignment = Excel.Constants.xlCenter
                XLWS.Range(XLWS.Cells(7, 8), XLWS.Cells(n, 8)).Merge()
                XLWS.Range(XLWS.Cells(7, 8), XLWS.Cells(n, 8)).HorizontalAlignment = Excel.Constants.xlCenter
                XLWS.Range(XLWS.Cells(7, 8), XLWS.Cells(n, 8)).VerticalAlignment = Excel.Constants.xlCenter
            End If ' Length > 0 End Here 
            ' This extra step leaves one blank row after each order, including orders with no
            ' colors.
            n = n + 1
        Next

        Dim ds As DataSet
        ds = New DataSet
        ds.Tables.Add(dtbl)

        If n < 4 Then
            n = 5
        End If
        ' The Grand Total row sits at the row after the last order's blank row. Its label is
        ' merged across columns 2 to ColPackType.
        rng = XLWS.Range(XLWS.Cells(n, 2), XLWS.Cells(n, ColPackType))
        rng.Merge()
        rngTotal = XLWS.Range(XLWS.Cells(n, 2), XLWS.Cells(n, ColPackType))
        rngTotal.Value = "Grand Total"
        rngTotal.HorizontalAlignment = Excel.Constants.xlCenter
        rngTotal.VerticalAlignment = Excel.Constants.xlCenter
        rngTotal.Font.Name = "Arial"
        rngTotal.Font.Size = 9
        rngTotal.Font.Bold = True
        rngTotal.WrapText = True
        rngTotal = Nothing
        TotalColNo = 0
        ' Each size total is written under its size column, and TotalColNo is rebuilt as their
        ' sum. For example, totals of 10, 20 and 5 give 35.
        For j = 0 To objds.Tables("Size").Rows.Count - 1

            rng = XLWS.Cells(n, intColumn + j)
            rng.Value = Val(TotalArray(j).ToString)
            TotalColNo = TotalColNo + Val(TotalArray(j).ToString)
            rng.HorizontalAlignment = Excel.Constants.xlRight
            rng.VerticalAlignment = Excel.Constants.xlCenter
            rng.Font.Name = "Arial"
            rng.Font.Size = 9
            rng.Font.Bold = True
            rng.WrapText = True
            rng.ColumnWidth = ColDest
            rng = Nothing


        Next
        ' The same overall sum goes into both the Total column and the order total column beside
        ' it.
        rng = XLWS.Cells(n, intgRowCount)
        rng.Value = Val(TotalColNo)
        rng.HorizontalAlignment = Excel.Constants.xlRight
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        rng = XLWS.Cells(n, intgRowCount + 1)
        rng.Value = Val(TotalColNo)
        rng.HorizontalAlignment = Excel.Constants.xlRight
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = True
        rng.ColumnWidth = ColDest
        rng = Nothing

        ' Yellow fill from the order total column to LastCol matches the highlight used on each
        ' order's first row.
        With XLWS.Range(XLWS.Cells(n, intgRowCount + 1), XLWS.Cells(n, LastCol)).Interior
            .ColorIndex = 6
        End With

        ' Errors in this formatting and header-placement block are ignored, so the sheet is still
        ' saved even if borders or the factory details fail.
        Try
            ' temp is the used row count. Row 1 holds the company name, so that count reaches the
            ' Grand Total row and bounds the bordered area.
            temp = XLWS.UsedRange.Rows.Count
            tempCol = LastCol

            ' Every row from the header row down to temp gets a height of 25.
            XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(temp, tempCol)).RowHeight = 25

            ' The grid gets a thick outline on all four edges. The inside lines are set thin and
            ' in a different color index.
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(temp, tempCol)).Borders(XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThick
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(temp, tempCol)).Borders(XlBordersIndex.xlEdgeLeft)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThick
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(temp, tempCol)).Borders(XlBordersIndex.xlEdgeTop)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThick
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(temp, tempCol)).Borders(XlBordersIndex.xlEdgeRight)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThick
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(temp, tempCol)).Borders(XlBordersIndex.xlInsideHorizontal)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 16
            End With
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(temp, tempCol)).Borders(XlBordersIndex.xlInsideVertical)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 16
            End With

            ' The factory label and its name are placed relative to the used column count, so they
            ' move right as more size columns are added.
            rng = XLWS.Cells(3, XLWS.UsedRange.Columns.Count - 8)
            rng.Value = "Factory :"
            rng.HorizontalAlignment = Excel.Constants.xlLeft
            rng.Font.Name = "Arial"
            rng.Font.Size = 8
            rng.Font.Bold = True
            rng.Borders.LineStyle = 1
            rng = Nothing

            rng = XLWS.Range(XLWS.Cells(3, XLWS.UsedRange.Columns.Count - 7), XLWS.Cells(3, XLWS.UsedRange.Columns.Count + 1))
            rng.Merge()
            rng = XLWS.Range(XLWS.Cells(3, XLWS.UsedRange.Columns.Count - 7), XLWS.Cells(3, XLWS.UsedRange.Columns.Count + 1))
            ' The factory name here comes from the first Header row without the supplier code that
            ' the grid cell carries.
            rng.Value = Trim(CStr(objds.Tables(0).Rows(0)("Factory")))
            rng.HorizontalAlignment = Excel.Constants.xlLeft
            rng.Font.Name = "Arial"
            rng.Font.Size = 8
            rng.Font.Bold = True
            rng.Borders.LineStyle = 1
            rng = Nothing


            rng = XLWS.Cells(4, XLWS.UsedRange.Columns.Count - 8)
            ' A bordered empty cell sits beside the address so the two header rows line up.
            rng.Value = ""
            rng.HorizontalAlignment = Excel.Constants.xlLeft
            rng.Font.Name = "Arial"
            rng.Font.Size = 8
            rng.Font.Bold = True
            rng.Borders.LineStyle = 1
            rng = Nothing

            rng = XLWS.Range(XLWS.Cells(4, XLWS.UsedRange.Columns.Count - 7), XLWS.Cells(4, XLWS.UsedRange.Columns.Count + 1))
            rng.Merge()
            rng = XLWS.Range(XLWS.Cells(4, XLWS.UsedRange.Columns.Count - 7), XLWS.Cells(4, XLWS.UsedRange.Columns.Count + 1))
            ' The factory address is the first Header row's Addr1 and Addr2, joined by a comma.
            rng.Value = Trim(CStr(objds.Tables(0).Rows(0)("Addr1"))) & "," & Trim(CStr(objds.Tables(0).Rows(0)("Addr2")))
            rng.HorizontalAlignment = Excel.Constants.xlLeft
            rng.Font.Name = "Arial"
            rng.Font.Size = 8
            rng.Font.Bold = True
            rng.Borders.LineStyle = 1
            rng = Nothing
        Catch ex As Exception

        End Try


        ''------------For Ratio Case------------

        If Len(str1) > 0 And objds.Tables.Count > 10 Then
            ' The ratio section runs only when at least one non-solid color was seen and more than
            ' ten tables exist. It receives the last grid row, the DataSet and the OrderId list,
            ' and its return value becomes the row to continue from.
            introw = FactoryOrderSheetRatioPrinting(temp, objds, str1)

        Else
            ' With no ratio section, the instruction blocks continue from the last used grid row.
            introw = temp
        End If

        rowStart = introw

        'Packing
        If Len(Trim(objds.Tables("Packing").Rows(0).Item(0).ToString)) > 0 Then
            ' Each instruction block runs only when the first column of its first row is
            ' non-blank, and an empty table throws into the outer Catch. This block starts two
            ' rows down, then has a heading, a blank row and one row per instruction.
            rowStart = rowStart + 2
            rng = XLWS.Cells(rowStart, 2)
            rng.Value = "Packing Instruction"
            rng.HorizontalAlignment = Excel.Constants.xlLeft
            rng.VerticalAlignment = Excel.Constants.xlCenter
            rng.Font.Name = "Arial"
            rng.Font.Size = 9
            rng.Font.Bold = True
            rng.Font.Underline = True
            rng.WrapText = False
            rng = Nothing
            rowStart = rowStart + 2

            For i = 0 To objds.Tables("Packing").Rows.Count - 1
                rng = XLWS.Cells(rowStart, 2)
                rng.Value = objds.Tables("Packing").Rows(i).Item("Ins")
                rng.HorizontalAlignment = Excel.Constants.xlLeft
                rng.VerticalAlignment = Excel.Constants.xlCenter
                rng.Font.Name = "Arial"
                rng.Font.Size = 9
                rng.Font.Bold = False
                rng.WrapText = False
                rng = Nothing
                rowStart = rowStart + 1
            Next
        End If

        ' Special instructions follow the previous block after a one-row gap, with the same
        ' heading, blank row and list layout.
        If Len(Trim(objds.Tables("SplIns").Rows(0).Item(0).ToString)) > 0 Then
            rowStart = rowStart + 1
            rng = XLWS.Cells(rowStart, 2)
            rng.Value = "Special Instruction"
            rng.HorizontalAlignment = Excel.Constants.xlLeft
            rng.VerticalAlignment = Excel.Constants.xlCenter
            rng.Font.Name = "Arial"
            rng.Font.Size = 9
            rng.Font.Bold = True
            rng.Font.Underline = True
            rng.WrapText = False
            rng = Nothing
            rowStart = rowStart + 2
            For i = 0 To objds.Tables("SplIns").Rows.Count - 1
                rng = XLWS.Cells(rowStart, 2)
                rng.Value = objds.Tables("SplIns").Rows(i)("Ins")
                rng.HorizontalAlignment = Excel.Constants.xlLeft
                rng.VerticalAlignment = Excel.Constants.xlCenter
                rng.Font.Name = "Arial"
                rng.Font.Size = 9
                rng.Font.Bold = False
                rng.WrapText = False
                rng = Nothing

                rowStart = rowStart + 1
            Next
        End If

        ' Terms and conditions use the same layout, reading their text from the TermsAndCond
        ' column.
        If Len(Trim(objds.Tables("TermsAndCond").Rows(0).Item(0).ToString)) > 0 Then
            rowStart = rowStart + 1
            rng = XLWS.Cells(rowStart, 2)
            rng.Value = "Terms And Conditions"
            rng.HorizontalAlignment = Excel.Constants.xlLeft
            rng.VerticalAlignment = Excel.Constants.xlCenter
            rng.Font.Name = "Arial"
            rng.Font.Size = 9
            rng.Font.Bold = True
            rng.Font.Underline = True
            rng.WrapText = False
            rng = Nothing
            rowStart = rowStart + 2
            For i = 0 To objds.Tables("TermsAndCond").Rows.Count - 1
                rng = XLWS.Cells(rowStart, 2)
                rng.Value = objds.Tables("TermsAndCond").Rows(i)("TermsAndCond")
                rng.HorizontalAlignment = Excel.Constants.xlLeft
                rng.VerticalAlignment = Excel.Constants.xlCenter
                rng.Font.Name = "Arial"
                rng.Font.Size = 9
                rng.Font.Bold = False
                rng.WrapText = False
                rng = Nothing

                rowStart = rowStart + 1
            Next
        End If

        ' Process lines use the same layout, reading their text from the Process column.
        If Len(Trim(objds.Tables("Process").Rows(0).Item(0).ToString)) > 0 Then
            rowStart = rowStart + 1
            rng = XLWS.Cells(rowStart, 2)
            rng.Value = "Process"
            rng.HorizontalAlignment = Excel.Constants.xlLeft
            rng.VerticalAlignment = Excel.Constants.xlCenter
            rng.Font.Name = "Arial"
            rng.Font.Size = 9
            rng.Font.Bold = True
            rng.Font.Underline = True
            rng.WrapText = False
            rng = Nothing
            rowStart = rowStart + 2
            For i = 0 To objds.Tables("Process").Rows.Count - 1
                rng = XLWS.Cells(rowStart, 2)
                rng.Value = objds.Tables("Process").Rows(i)("Process")
                rng.HorizontalAlignment = Excel.Constants.xlLeft
                rng.VerticalAlignment = Excel.Constants.xlCenter
                rng.Font.Name = "Arial"
                rng.Font.Size = 9
                rng.Font.Bold = False
                rng.WrapText = False
                rng = Nothing

                rowStart = rowStart + 1
            Next
        End If


        ' The signature area starts three rows below the last text. "Prepared By" goes on the left
        ' and "Received By" goes four columns left of the used width.
        rowStart = rowStart + 3
        rng = XLWS.Cells(rowStart, 2)
        rng.Value = "Prepared By"
        rng.HorizontalAlignment = Excel.Constants.xlLeft
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = False
        rng = Nothing

        rng = XLWS.Cells(rowStart, XLWS.UsedRange.Columns.Count - 4)
        rng.Value = "Received By"
        rng.HorizontalAlignment = Excel.Constants.xlLeft
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = True
        rng.WrapText = False
        rng = Nothing

        rowStart = rowStart + 2
        rng = XLWS.Cells(rowStart, 2)
        ' The current user's name goes two rows under "Prepared By", matching the name shown in
        ' the page footer.
        rng.Value = Trim(gblUserName)
        rng.HorizontalAlignment = Excel.Constants.xlLeft
        rng.VerticalAlignment = Excel.Constants.xlCenter
        rng.Font.Name = "Arial"
        rng.Font.Size = 9
        rng.Font.Bold = False
        rng.WrapText = False
        rng = Nothing
        rowStart = rowStart + 1
        ' The sheet is protected with the work order number as its password, covering drawing
        ' objects, contents and scenarios. UserInterfaceOnly is True, so code can still change the
        ' sheet while users cannot.
        XLWS.Protect(strwono, True, True, True, True)
        Try
            ' GetSetting reads the copy folder from the registry and falls back to
            ' HtmlFilePath_For_Write when it is not set. In SaveAs, the 1 in the seventh position
            ' is the AccessMode value xlNoChange.
            strDestinationPath = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
            strDestinationPath = strDestinationPath & "\" & "FactoryOrderSheet - " & strwono & ".Xls"
            XLWB.SaveAs(strDestinationPath, Type.Missing, _
           Type.Missing, Type.Missing, Type.Missing, Type.Missing, 1, Type.Missing, Type.Missing, _
           Type.Missing)

        Catch ex As Exception
            Try
                strDestinationPath = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
                ' If the first save fails, a second name is built from the style number and the
                ' current time so it does not clash with a file already open. Minute and second
                ' are joined with no separator, so 9:05:07 becomes "9-57".
                strDestinationPath = strDestinationPath & "\" & "FactoryOrderSheet - " & strSTyleNo & "-" & Now.Day.ToString() & "-" & Now.Month.ToString() & "-" & Now.Year.ToString() & " " & Now.Hour.ToString() & "-" & Now.Minute.ToString() & Now.Second.ToString() & ".Xls"

                XLWB.SaveAs(strDestinationPath, Type.Missing, _
         Type.Missing, Type.Missing, Type.Missing, Type.Missing, 1, Type.Missing, Type.Missing, _
         Type.Missing)
                ' The user is told the file was saved under the fallback path.
                MsgBox("File Already open in Same Name,Currently Stored in another File " & vbCrLf & vbCrLf & strDestinationPath, MsgBoxStyle.Information)
            Catch ex1 As Exception
                ' If the fallback save also fails, the first save's exception is shown, not the
                ' second.
                MsgBox(ex.ToString, MsgBoxStyle.Information, "Factory Order Sheet Saving")

            End Try

        End Try

        Try
            ' The workbook is closed before the saved file is opened with the shell's default
            ' handler. This avoids holding the file while the user opens it.
            XLWB.Close()
            Xl.Workbooks.Close()
            System.Diagnostics.Process.Start(strDestinationPath)
            System.Windows.Forms.Application.DoEvents()
            Xl.Quit()
            Xl = Nothing
            ' Collecting twice around WaitForPendingFinalizers releases the COM wrappers that
            ' still reference Excel, so the quit process can exit.
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()
            System.GC.Collect()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Factory Order Sheet Opening...")

        End Try

        Catch
            ' DisplayAlerts is turned off so quitting does not stop on a save prompt for the
            ' unsaved workbook. A bare Throw then passes the original exception up with its stack
            ' trace intact.
            If Xl IsNot Nothing Then
                Xl.DisplayAlerts = False
                Xl.Quit()
            End If
            Xl = Nothing
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()
            Throw
        End Try

    End Sub
#End Region
End Class
