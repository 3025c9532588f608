Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports microsoftVB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Core
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Math


Partial Public Class Excel_Reports

#Region "Factory Order Sheet"

    ''' <summary>
    ''' Builds the order sheet for one order number from the dataset the web service returns. It
    ''' fills the header on rows 1 to 4, the column captions on row 6, one row per colour from row
    ''' 7, and then a grand-total row. After that come the optional ratio, packing and
    ''' special-instruction sections and the signature captions. The sheet is protected, saved as an
    ''' .Xls file in the configured copy folder and then opened. The Excel objects sit in the class
    ''' fields Xl, XLWB and XLWS, which OrderSheetRatioPrinting also writes through.
    ''' </summary>
    Public Sub OrderSheetPrint_New(ByVal intIpono As Integer)
        Dim i As Integer
        Dim ds As New DataSet
        Dim objWWS As New Target.WovenServ.WovenService
        Dim ObjXML As New Xml.XmlDocument

        Dim intTCol As Integer
        Dim QtyLet As Integer
        Dim drClr() As DataRow
        Dim drclrSq() As DataRow
        Dim strXms As String
        Dim SumArr() As Integer
        Dim strAssort As String
        Dim kk As Integer
        Dim strExcTyp1 As Integer
        Dim strExcTyp2 As Integer
        Dim intTotalRow As Integer

        Dim StartNotoAddSno As Integer
        Dim intAdcol As Integer
        Dim blnMainS As Boolean

        Dim strSysPath As String
        ' The order number as text is used twice: as the sheet protection password and as part of
        ' the saved file name.
        Dim strFCUn As String = intIpono.ToString

        Try
            ' If the service call fails, the user sees the message and the method ends before
            ' Excel is started, so there is nothing to release.
            ds = objWWS.OrderSheetReteriveForPrint(intIpono)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Order Sheet")
            Exit Sub
        End Try

        ' With fewer than eight tables the sheet cannot be built, so the method stops before Excel
        ' is started.
        If ds.Tables.Count < 8 Then
            MsgBox("Record not Found")
            Exit Sub
        End If

        ' Tables are named by position, so the service must return them in this order. Later code
        ' mostly uses these names, but the header is also read as Tables(0).
        ds.Tables(0).TableName = "Header"
        ds.Tables(1).TableName = "Size"
        ds.Tables(2).TableName = "Color"
        ds.Tables(3).TableName = "ColorSizeQty"
        ds.Tables(4).TableName = "Packing"
        ds.Tables(5).TableName = "SplIns"
        ds.Tables(6).TableName = "ImageDate"
        ds.Tables(7).TableName = "TermsAndCond"

        ' The two ratio tables are named only when at least ten tables arrive. The ratio section
        ' further down checks the same count.
        If ds.Tables.Count > 9 Then

            ds.Tables(8).TableName = "RatioColor"

            ds.Tables(9).TableName = "RatioColorSizeQty"

        End If

        ' From here on, any unhandled exception reaches the outer Catch at the end, which shuts
        ' down this Excel instance and rethrows.
        Xl = New Excel.ApplicationClass()
        Try
        XLWB = Xl.Workbooks.Add
        XLWS = XLWB.ActiveSheet
        XLWS.Name = "FINAL QUANTITY PO WISE"
        XLWS.PageSetup.BottomMargin = 0.5
        XLWS.PageSetup.TopMargin = 0.5
        XLWS.PageSetup.LeftMargin = 0.5
        XLWS.PageSetup.RightMargin = 0.5
        XLWS.PageSetup.Orientation = 2 'XlPageOrientation.xlLandscape
        XLWS.PageSetup.PaperSize = 9
        ' Zoom has to be False for FitToPagesWide and FitToPagesTall to apply, so the whole sheet
        ' prints scaled onto a single page.
        XLWS.PageSetup.Zoom = False
        XLWS.PageSetup.FitToPagesWide = 1
        XLWS.PageSetup.FitToPagesTall = 1

        ' The footer date is built from unpadded day, month and year parts, so a single-digit day
        ' or month has no leading zero.
        XLWS.PageSetup.RightFooter = "Prepared by : " & (microsoftVB.Trim(gblUserName)) & " Dated : " & Now.Day.ToString & "/" & Now.Month.ToString & "/" & Now.Year.ToString

        XLWS.Range(XLWS.Cells(1, 2), XLWS.Cells(1, 6)).Merge()
        With XLWS.Range(XLWS.Cells(1, 2), XLWS.Cells(1, 5))
            .Value = gblCompDet.Company
            .HorizontalAlignment = -4131
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
        End With

        XLWS.Range(XLWS.Cells(2, 2), XLWS.Cells(2, 6)).Merge()

        With XLWS.Range(XLWS.Cells(2, 2), XLWS.Cells(2, 6))
            .Value = gblCompDet.Addr1 & " " & gblCompDet.Addr2
            .HorizontalAlignment = -4131
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
        End With

        With XLWS.Range("A" & 3, "R" & 3)
            .HorizontalAlignment = -4131
            .VerticalAlignment = -4108
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
        End With

        XLWS.Cells(3, 2).Value = "Ipono No :"
        XLWS.Cells(3, 3).Value = intIpono
        XLWS.Cells(3, 4).Value = "Date"
        XLWS.Cells(3, 5).Value = Format(Now, "dd-MMM-yy")

        With XLWS.Cells(4, 2)
            .Value = "Buyer :"
            .HorizontalAlignment = -4131
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = 1
        End With

        XLWS.Range(XLWS.Cells(4, 3), XLWS.Cells(4, 5)).Merge()
        With XLWS.Range(XLWS.Cells(4, 3), XLWS.Cells(4, 5))
            .Value = ds.Tables(0).Rows(0).Item("Buyer").ToString()
            .HorizontalAlignment = -4131
            .Font.Name = "Arial"
            .Font.Size = 8
            .Font.Bold = True
            .Borders.LineStyle = 1
        End With

        XLWS.Range(XLWS.Cells(2, 7), XLWS.Cells(2, 20)).Merge()
        With XLWS.Range(XLWS.Cells(2, 7), XLWS.Cells(2, 20))
            .Value = "Order Sheet"
            .HorizontalAlignment = -4108
            .Font.Name = "Arial"
            .Font.Size = 12
            .Font.Bold = True
            .Font.Underline = True
        End With

        With XLWS.Range("A" & 6, "R" & 6)
            .HorizontalAlignment = -4131
            .VerticalAlignment = -4108
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .Borders.LineStyle = 1
        End With

        XLWS.Cells(6, 2).Value = "Supplier Code"
        ' ColCountry is used both as the Country column index and as the width of most columns on
        ' the sheet.
        XLWS.Cells(6, 2).ColumnWidth = ColCountry

        XLWS.Cells(6, 3).Value = "PONO"
        XLWS.Cells(6, 3).ColumnWidth = ColCountry

        XLWS.Cells(6, 4).Value = "Image"
        XLWS.Cells(6, 4).ColumnWidth = ColCountry

        XLWS.Cells(6, 5).Value = "Factory"
        XLWS.Cells(6, 5).ColumnWidth = ColCountry

        XLWS.Cells(6, 6).Value = "ModelNo"
        XLWS.Cells(6, 6).ColumnWidth = ColCountry

        XLWS.Cells(6, 7).Value = "ArtNo"
        XLWS.Cells(6, 7).ColumnWidth = ColCountry

        XLWS.Cells(6, 8).Value = "Style"
        XLWS.Cells(6, 8).ColumnWidth = ColCountry


        XLWS.Cells(6, 9).Value = "Garment"
        XLWS.Cells(6, 9).ColumnWidth = 15

        XLWS.Cells(6, ColCountry).Value = "Country"
        XLWS.Cells(6, ColCountry).ColumnWidth = ColCountry

        XLWS.Cells(6, ColDest).Value = "Dest."
        XLWS.Cells(6, ColDest).ColumnWidth = ColCountry

        XLWS.Cells(6, ColColor).Value = "Color Code"
        XLWS.Cells(6, ColColor).ColumnWidth = 15

        XLWS.Cells(6, ColFabric).Value = "Fabric"
        XLWS.Cells(6, ColFabric).ColumnWidth = ColCountry

        XLWS.Cells(6, ColPackType).Value = "Pack Type"
        XLWS.Cells(6, ColPackType).ColumnWidth = ColCountry

        ' Size columns start at column 15, one per row of the Size table and in that table's row
        ' order.
        StartNotoAddSno = 15 'Starting number for Column adding 

        ' intAdcol is the first column after the sizes, and the totals, ship date, price and
        ' style-total columns follow it. Example: with 6 sizes, the sizes fill columns 15 to 20,
        ' CQ and intAdcol are 21, IQ is 22, SL is 23, FP is 24 and st is 25.
        intAdcol = StartNotoAddSno + ds.Tables("Size").Rows.Count
        ' ReDim takes an upper bound, so SumArr has Count+1 slots. The k-th size quantity of every
        ' colour row is added into SumArr(k).
        ReDim SumArr(ds.Tables("Size").Rows.Count)

        Dim CQ As Integer = intAdcol
        Dim IQ As Integer = CQ + 1
        Dim SL As Integer = IQ + 1
        Dim FP As Integer = SL + 1
        Dim st As Integer = FP + 1


        For i = 0 To ds.Tables("Size").Rows.Count - 1
            With XLWS.Cells(6, StartNotoAddSno + i)
                .NumberFormat = "@"
                .Value = ds.Tables("Size").Rows(i).Item("ASize").ToString()
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 6

            End With

        Next

        XLWS.Cells(6, CQ).Value = "Total"
        XLWS.Cells(6, CQ).ColumnWidth = ColCountry


        XLWS.Cells(6, IQ).Value = "Total"
        XLWS.Cells(6, IQ).ColumnWidth = ColCountry

        ' The whole Ship Date column is formatted as text so that the dd/MM/yyyy string is kept as
        ' written rather than converted by Excel.
        XLWS.Columns(SL).numberFormat = "@"
        XLWS.Cells(6, SL).Value = "Ship Date"
        XLWS.Cells(6, SL).ColumnWidth = ColCountry

        XLWS.Cells(6, FP).Value = "Factory Price"
        XLWS.Cells(6, FP).ColumnWidth = ColCountry

        XLWS.Cells(6, st).Value = "Style Total"
        XLWS.Cells(6, st).ColumnWidth = ColCountry


        Dim intRowS As Integer = 7

        Dim arrByt() As Byte

        ' Only the first ImageDate row is used. An array of one byte or fewer counts as no
        ' picture.
        arrByt = ds.Tables("ImageDate").Rows(0).Item("ImageData")

        If arrByt.Length > 1 Then
            Using ms As New System.IO.MemoryStream(arrByt)

            ' The bytes are decoded, saved to a fixed file path (replacing any earlier file) and
            ' inserted over the Image column at row 7. The picture takes the column's width and a
            ' height of 50 points. Any failure in decoding or inserting is swallowed, and the
            ' sheet is built without the picture.
            Try
                Using imgTest As Image = Image.FromStream(ms)

                If File.Exists("C:\XmlData\1.jpg") Then System.IO.File.Delete("C:\XmlData\1.jpg")

                imgTest.Save("C:\XmlData\1.jpg")

                XLWS.Shapes.AddPicture("C:\XmlData\1.jpg", MsoTriState.msoTrue, MsoTriState.msoTrue, CSng(XLWS.Range(XLWS.Cells(intRowS, 4), XLWS.Cells(intRowS + 4, 4)).Left), CSng(XLWS.Range(XLWS.Cells(intRowS, 4), XLWS.Cells(intRowS + 4, 4)).Top), CSng(XLWS.Range(XLWS.Cells(intRowS, 4), XLWS.Cells(intRowS + 4, 4)).Width), 50)
                End Using

            Catch ex As Exception

            End Try
            End Using


        End If

        blnMainS = False
        Dim i1 As Integer = 0

        ' Each header row is one order line. Its colours become consecutive sheet rows, and one
        ' blank row is left after each header row's block.
        For ii As Integer = 0 To ds.Tables(0).Rows.Count - 1

            blnMainS = False

            With XLWS.Range("A" & intRowS, "R" & intRowS)
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = False
                .WrapText = True
                .Borders.LineStyle = 1
            End With

            With XLWS.Cells(intRowS, 2)
                .Value = ds.Tables(0).Rows(ii).Item("SupplierCode")
            End With
            With XLWS.Cells(intRowS, 5)
                If ii > 0 Then
                    If microsoftVB.Trim(ds.Tables(0).Rows(ii - 1).Item("Factory")) <> (microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("Factory"))) Then blnMainS = True
                End If
                ' Factory, Ship Date and Factory Price are written only for the first header row.
                If ii = 0 Then .Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("Factory"))
            End With
            XLWS.Cells(intRowS, 8).Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("StyleNo"))
            XLWS.Cells(intRowS, 9).Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("Garment"))
            XLWS.Cells(intRowS, ColFabric).Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("Fabric"))
            XLWS.Cells(intRowS, 3).Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("Pono"))
            XLWS.Cells(intRowS, 6).Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("ModelNo"))
            XLWS.Cells(intRowS, 7).Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("Article"))
            XLWS.Cells(intRowS, ColCountry).Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("Country"))

            XLWS.Cells(intRowS, ColDest).Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("Dest"))

            ' IQ holds the header row's own Qty value. CQ (the same column as intAdcol) holds each
            ' colour's sum of size quantities.
            XLWS.Cells(intRowS, IQ).Value = Val(ds.Tables(0).Rows(ii).Item("Qty"))
            If ii = 0 Then
                XLWS.Columns(SL).numberFormat = "@"
                With XLWS.Cells(intRowS, SL)
                    .Value = Format(CDate(ds.Tables(0).Rows(ii).Item("ShipDt")), "dd/MM/yyyy")
                End With

                With XLWS.Cells(intRowS, FP)
                    .Value = Val(ds.Tables(0).Rows(ii).Item("Factory_Price"))
                    .Font.Bold = True
                End With
            End If


            ' Columns IQ through st are shaded on the first row of each header row's block.
            With XLWS.Range(XLWS.Cells(intRowS, IQ), XLWS.Cells(intRowS, st)).Interior
                .ColorIndex = 6
            End With


            Dim intCol As Integer

            ' Colours are selected by OrderId. Val turns the id into a number, so the filter
            ' compares numbers.
            drClr = ds.Tables("Color").Select("Orderid=" & Val(ds.Tables("Header").Rows(ii).Item("OrderId").ToString()))

            intCol = 0

            If drClr.Length > 0 Then

                For a As Integer = 0 To drClr.Length - 1

                    ' intCol starts again at zero for each colour, so it totals only that colour's
                    ' sizes across its row.
                    intCol = 0

                    With XLWS.Cells(intRowS, ColColor)
                        .Value = microsoftVB.Trim(drClr(a).Item("ColorCode").ToString()) & "-" & microsoftVB.Trim(drClr(a).Item("ColorDesc").ToString())
                        .HorizontalAlignment = -4131
                        .VerticalAlignment = -4108
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True

                    End With

                    With XLWS.Cells(intRowS, ColPackType)

                        ' "S" is shown as Solid. Every other value, blank included, prints
                        ' Assorted and adds the OrderId and a comma to strAssort. An order with
                        ' several assorted colours therefore appears more than once. A non-empty
                        ' strAssort later switches on the ratio section.
                        If microsoftVB.Trim(drClr(a).Item("AssortType").ToString()) = "S" Then

                            .Value = "Solid"
                        Else
                            .value = "Assorted"
                            strAssort = strAssort & drClr(a).Item("OrderId").ToString() & ","
                        End If

                        .HorizontalAlignment = -4131
                        .VerticalAlignment = -4108
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .Font.Bold = False
                        .WrapText = True

                    End With

                    ' Only "R" gets the pack-type cell shaded, even though every value other than
                    ' "S" prints Assorted.
                    If microsoftVB.Trim(drClr(a).Item("AssortType").ToString()) = "R" Then

                        With XLWS.Range(XLWS.Cells(intRowS, ColPackType), XLWS.Cells(intRowS, ColPackType)).Interior
                            .ColorIndex = 6
                        End With

                    End If
                    ' These header fields are written again on every colour row, so each row
                    ' carries its own PONO, model, article, country and destination.
                    XLWS.Cells(intRowS, 3).Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("Pono"))
                    XLWS.Cells(intRowS, 6).Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("ModelNo"))
                    XLWS.Cells(intRowS, 7).Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("Article"))
                    XLWS.Cells(intRowS, ColCountry).Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("Country"))

                    XLWS.Cells(intRowS, ColDest).Value = microsoftVB.Trim(ds.Tables(0).Rows(ii).Item("Dest"))

                    ' Quantities are matched on OrderId and ColorId. The k-th matching row goes
                    ' into the k-th size column, so rows and sizes line up by position, not by
                    ' size name. This relies on the rows arriving in Size-table order.
                    drclrSq = ds.Tables("ColorSizeQty").Select("Orderid = '" & ds.Tables("Header").Rows(ii).Item("OrderId") & "' and ColorId = '" & Val(drClr(a).Item("ColorId")) & "'")

                    If drclrSq.Length > 0 Then

                        For k As Integer = 0 To drclrSq.Length - 1

                            With XLWS.Cells(intRowS, StartNotoAddSno + k)
                                .Value = Val(drclrSq(k).Item("Qty").ToString())
                                intCol = intCol + Val(drclrSq(k).Item("Qty").ToString())
                                SumArr(k) = SumArr(k) + Val(drclrSq(k).Item("Qty").ToString())
                                .HorizontalAlignment = -4152
                                .VerticalAlignment = -4108
                                .Font.Name = "Arial"
                                .Font.Size = 9
                                .Font.Bold = False
                                .WrapText = True
                                .ColumnWidth = ColCountry
                            End With

                        Next

                        ' Example: size quantities 10, 20 and 30 put 60 in this colour's total
                        ' column.
                        XLWS.Cells(intRowS, intAdcol).Value = Val(intCol)

                    End If
                    ' The row moves down once per colour, even when the colour has no quantities.
                    intRowS += 1
                Next
            End If

            intRowS += 1
        Next

        If intRowS < 4 Then intRowS = 4 + 1

        ' The Grand Total row is the row after the last blank separator row. Its caption is merged
        ' across the columns from 2 to ColPackType.
        XLWS.Range(XLWS.Cells(intRowS, 2), XLWS.Cells(intRowS, ColPackType)).Merge()
        With XLWS.Range(XLWS.Cells(intRowS, 2), XLWS.Cells(intRowS, ColPackType))
            .Value = "Grand Total"
            .HorizontalAlignment = -4108
            .VerticalAlignment = -4108
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True

        End With

        Dim TQty As Integer

        TQty = 0

        ' Each size total comes from SumArr, and TQty adds them up. Example: SumArr values of 60
        ' and 40 give a TQty of 100.
        For itemp As Integer = 0 To ds.Tables("Size").Rows.Count - 1
            With XLWS.Cells(intRowS, StartNotoAddSno + itemp)
                .Value = Val(SumArr(itemp).ToString)
                TQty = TQty + Val(SumArr(itemp).ToString())
                .HorizontalAlignment = -4152
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = ColCountry
            End With
        Next itemp

        With XLWS.Cells(intRowS, CQ)
            .Value = Val(TQty)
            .HorizontalAlignment = -4152
            .VerticalAlignment = -4108
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        ' CQ + 1 is IQ, so the same size-quantity total is written in both total columns. The IQ
        ' figure here is not a sum of the header rows' Qty values.
        With XLWS.Cells(intRowS, CQ + 1)
            .Value = Val(TQty)
            .HorizontalAlignment = -4152
            .VerticalAlignment = -4108
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        With XLWS.Range(XLWS.Cells(intRowS, CQ + 1), XLWS.Cells(intRowS, st)).Interior
            .ColorIndex = 6
        End With

        ' The style total is written once, in the first data row, and holds the overall total.
        With XLWS.Cells(7, st)   'Style Total

            .Value = Val(TQty)
            .HorizontalAlignment = -4152
            .VerticalAlignment = -4108
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = ColCountry
        End With

        Try

            ' Row 1 holds the company name, so the used range starts at row 1 and its row count
            ' equals the last used row. That last row becomes the bottom of the bordered block.
            strExcTyp1 = XLWS.UsedRange.Rows.Count
            strExcTyp2 = st

            ' The block from row 6, column 2 to the style-total column gets black outer edges with
            ' weight 4 and grey inner lines with weight 2. Any formatting error is ignored.
            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(strExcTyp1, strExcTyp2)).Borders(9)
                .LineStyle = 1
                .Weight = 4
                .ColorIndex = 1
            End With

            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(strExcTyp1, strExcTyp2)).Borders(7)
                .LineStyle = 1
                .Weight = 4
                .ColorIndex = 1
            End With

            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(strExcTyp1, strExcTyp2)).Borders(8)
                .LineStyle = 1
                .Weight = 4
                .ColorIndex = 1
            End With

            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(strExcTyp1, strExcTyp2)).Borders(10)
                .LineStyle = 1
                .Weight = 4
                .ColorIndex = 1
            End With

            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(strExcTyp1, strExcTyp2)).Borders(12)
                .LineStyle = 1
                .Weight = 2
                .ColorIndex = 16
            End With

            With XLWS.Range(XLWS.Cells(6, 2), XLWS.Cells(strExcTyp1, strExcTyp2)).Borders(11)
                .LineStyle = 1
                .Weight = 2
                .ColorIndex = 16
            End With

        Catch ex As Exception

        End Try


        ' The ratio section is printed only when at least one colour was not "S" and the dataset
        ' has the two ratio tables. Its return value is the row that the instructions continue
        ' from.
        If Len(strAssort) > 0 And ds.Tables.Count > 9 Then
            intTotalRow = OrderSheetRatioPrinting(strExcTyp1, ds, strAssort)
        Else
            intTotalRow = strExcTyp1
        End If

        ' Every section below moves intRowS down and writes from there, so the order of the
        ' sections sets their vertical layout.
        intRowS = intTotalRow
        ' Each section is printed only when the first cell of its first row is not blank. A table
        ' with no rows is skipped.
        If ds.Tables("Packing").Rows.Count > 0 AndAlso Len(microsoftVB.Trim(ds.Tables("Packing").Rows(0).Item(0).ToString)) > 0 Then
            ' Packing instructions start two rows below the table. The caption is followed by
            ' another two-row gap, then one instruction per row in column 3.
            intRowS = intRowS + 2
            With XLWS.Cells(intRowS, 2)
                .Value = "Packing Instruction"
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .Font.Underline = True
                .WrapText = False

            End With

            intRowS = intRowS + 2

            For ij As Integer = 0 To ds.Tables("Packing").Rows.Count - 1
                With XLWS.Cells(intRowS, 3)

                    .Value = ds.Tables("Packing").Rows(ij).Item("Ins")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = False

                End With
                intRowS = intRowS + 1
            Next
        End If

        If ds.Tables("SplIns").Rows.Count > 0 AndAlso Len(microsoftVB.Trim(ds.Tables("SplIns").Rows(0).Item(0).ToString)) > 0 Then

            ' Special instructions start one row after the last packing line, or one row after the
            ' table when packing is skipped.
            intRowS = intRowS + 1
            With XLWS.Cells(intRowS, 2)
                .Value = "Special Instruction"
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .Font.Underline = True
                .WrapText = False

            End With

            intRowS = intRowS + 2

            For ij As Integer = 0 To ds.Tables("SplIns").Rows.Count - 1
                With XLWS.Cells(intRowS, 3)

                    .Value = ds.Tables("SplIns").Rows(ij).Item("Ins")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = False
                    .WrapText = False

                End With
                intRowS = intRowS + 1
            Next
        End If

        ' The signature captions go three rows below the last section.
        intRowS = intRowS + 3

        With XLWS.Cells(intRowS, 2)

            .Value = "Prepared By"
            .HorizontalAlignment = -4131
            .VerticalAlignment = -4108
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = False

        End With

        ' Received By is placed four columns before the used-range column count. Example: with st
        ' at 25 and nothing wider, it lands in column 21.
        With XLWS.Cells(intRowS, XLWS.UsedRange.Columns.Count - 4)
            .Value = "Received By"
            .HorizontalAlignment = -4131
            .VerticalAlignment = -4108
            .Font.Name = "Arial"
            .Font.Size = 9
            .Font.Bold = True
            .WrapText = False
        End With

        ' The order number is the password. The four flags are DrawingObjects, Contents, Scenarios
        ' and UserInterfaceOnly, in that order.
        XLWS.Protect(strFCUn, True, True, True, True)
        Try
            ' The folder is read from the stored "Mail/Path/CopyFolder" setting. When that setting
            ' is absent, HtmlFilePath_For_Write is used instead.
            strSysPath = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
            strSysPath = strSysPath & "\OrderSheet - " & strFCUn & ".Xls"

            XLWB.saveas(strSysPath)
        Catch ex As Exception
            ' Any failure of the first save, whatever its cause, leads to a retry under a
            ' time-stamped name. The user is then told where the file went.
            Try
                strSysPath = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
                ' The time-stamp parts are unpadded, and minute and second run together with no
                ' separator between them.
                strSysPath = strSysPath & "\OrderSheet - " & strFCUn & "-" & Now.Day.ToString & "-" & Now.Month.ToString & "-" & Now.Year.ToString & " " & Now.Hour.ToString & "-" & Now.Minute.ToString & (Now.Second.ToString) & ".Xls"
                XLWB.saveas(strSysPath)
                MsgBox("File Already open in Same Name,Currently Stored in another File " & vbNewLine & vbNewLine & strSysPath, MsgBoxStyle.Information)
            Catch ex1 As Exception
                MsgBox(ex1.ToString, MsgBoxStyle.Information, "Order Sheet Saving")
            End Try
        End Try
        ' The workbook is closed, Excel quits, and garbage collection runs around
        ' WaitForPendingFinalizers so the COM wrappers are released. The saved file is then opened
        ' with its default program. A failure here is only shown to the user.
        Try
            XLWB.Close()
            Xl.Workbooks.Close()
            Xl.Quit()
            Xl = Nothing

            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()
            System.GC.Collect()
            System.Diagnostics.Process.Start(strSysPath)

            System.Windows.Forms.Application.DoEvents()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Factory Order Sheet Opening...")
        End Try
        Catch
            ' Alerts are turned off so Quit does not stop to ask about the unsaved workbook. The
            ' COM object is then released and the exception rethrown to the caller.
            Xl.DisplayAlerts = False
            Xl.Quit()
            releaseObject(Xl)
            Xl = Nothing
            Throw
        End Try
    End Sub

#End Region

End Class
