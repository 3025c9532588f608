Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports system.IO
Imports Microsoft.VisualBasic.compatibility
Imports System.Data.SqlClient

Partial Public Class Excel_Reports

    ''' <summary>
    ''' Writes the report into a new Excel instance, saves it and opens the saved file. NewDS needs
    ''' at least four tables. Table 0 has one row per order with the fields read below. Table 1 has
    ''' OrderNo and ModelNo rows keyed by Ipono, and table 2 has Factory rows keyed by Ipono. Table
    ''' 3 has the values for columns J to AA. The Str parameters are only printed in the heading.
    ''' </summary>
    Public Sub ProjectedProfitReport_New(ByVal NewDS As DataSet, ByVal StrCompany As String, ByVal StrBuyer As String, ByVal StrBuyerGroup As String, ByVal StrSeason As String, ByVal StrStyle As String, ByVal StrGarment As String)

        ' Holds the full path the workbook is saved under. It is set in the save block after the
        ' sheet is built and then passed to Process.Start, so the file that is opened is the one
        ' just written.
        Dim FirstCellValue As String
        ' ds starts as an empty DataSet and is pointed at NewDS as the first step inside the Try.
        ' Every read below therefore goes to the caller's tables, and the method only calls Select
        ' and reads rows from them.
        Dim ds As New DataSet()
        ' Totals for the last row of the sheet, each added to once per order inside the loop.
        Dim GtotShipVal As Double = 0, GtotFactoryVal As Double = 0, GTotBuyerVal As Double = 0, GTotPProfit As Double = 0, GTotAProfit As Double = 0, GTotShipQty As Double = 0, GTotBalQty As Double = 0, GTotOrdQty As Double = 0
        ' Everything from starting Excel to the last border runs inside this Try. Any exception,
        ' including a missing table or column in NewDS, jumps to the Catch, which quits Excel and
        ' leaves the method without saving.
        Try

            ' ds and NewDS now refer to the same DataSet object, so table indexes 0 to 3 below are
            ' those of the caller's DataSet.
            ds = NewDS


            ' Xl, XLWB and XLWS are fields of the class. The save and close steps after this Try
            ' work on the same workbook.
            Xl = New Excel.Application

            ' A new workbook is added to the fresh Excel instance. Nothing is made visible, so the
            ' user first sees the report when the saved file is opened at the end.
            XLWB = Xl.Workbooks.Add()

            ' Only the active sheet of the new workbook is written to; any other sheets the
            ' workbook starts with stay empty and are saved with it.
            XLWS = XLWB.ActiveSheet

            ' Sheet names are limited to 31 characters; this one has 23.
            XLWS.Name = "Projected Profit Report"

            'ESTABLISH PAGE BORDERS
            XLWS.PageSetup.BottomMargin = 0.5
            XLWS.PageSetup.TopMargin = 0.5
            XLWS.PageSetup.LeftMargin = 1
            XLWS.PageSetup.RightMargin = 0.5


            XLWS.PageSetup.Orientation = Excel.XlPageOrientation.xlLandscape

            XLWS.PageSetup.PaperSize = Excel.XlPaperSize.xlPaperA4

            ' Zoom must be False for FitToPagesWide and FitToPagesTall to take effect. Together
            ' they shrink the whole sheet onto one A4 landscape page, however many orders there
            ' are.
            XLWS.PageSetup.Zoom = False

            XLWS.PageSetup.FitToPagesWide = 1

            XLWS.PageSetup.FitToPagesTall = 1

            With XLWS.PageSetup

                ' The footer date uses the same unpadded day/month/year order as the run date.
                .RightFooter = "Prepared by : " & Trim("Alex Morgan") & " Dated : " & Now.Day.ToString() & "/" & Now.Month.ToString() & "/" & Now.Year.ToString

            End With

            ' Merges across columns 1 to 27, the full width of the A to AA table, so the title
            ' rows span the report.
            XLWS.Range(XLWS.Cells(1, 1), XLWS.Cells(1, 27)).Merge()
            ' Day, month and time parts are not zero-padded, so 9:05:07 appears as "9:5:7".
            XLWS.Cells(1, 1).Value = "Run Date : " & Now.Day.ToString() & "/" & Now.Month.ToString() & "/" & Now.Year.ToString() & "-" & Now.Hour.ToString() & ":" & Now.Minute.ToString() & ":" & Now.Second.ToString()
            ' Row 1 is merged across all 27 columns, so right alignment puts the run date at the
            ' right edge of the table, above the Remarks column.
            XLWS.Cells(1, 1).HorizontalAlignment = Excel.Constants.xlRight
            XLWS.Cells(1, 1).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(1, 1).Font.Name = "Arial"
            XLWS.Cells(1, 1).Font.Size = 8
            XLWS.Cells(1, 1).Font.Bold = True

            ' Rows 3 and 6 are merged empty rows separating the title, the filter block and the
            ' column headings.
            XLWS.Range(XLWS.Cells(3, 1), XLWS.Cells(3, 27)).Merge()
            XLWS.Range(XLWS.Cells(6, 1), XLWS.Cells(6, 27)).Merge()

            ' Row 2 holds the title and is merged over the same 27 columns as rows 1, 3 and 6.
            XLWS.Range(XLWS.Cells(2, 1), XLWS.Cells(2, 27)).Merge()
            XLWS.Cells(2, 1).Value = "Projected Profit Report"
            XLWS.Cells(2, 1).HorizontalAlignment = Excel.Constants.xlLeft
            XLWS.Cells(2, 1).Font.Name = "Arial"
            XLWS.Cells(2, 1).Font.Size = 15
            XLWS.Cells(2, 1).Font.Bold = True
            ' Alignment is set twice on this cell. The later xlCenter is the one that stays, so
            ' the title is centred across the merged row.
            XLWS.Cells(2, 1).HorizontalAlignment = Excel.Constants.xlCenter

            ' Rows 4 and 5 form the filter block, with three label and value pairs per row. Labels
            ' sit in A (merged A:B), F and K, and values go in the top left cell of the merged
            ' ranges C:E, G:J and L:O.
            XLWS.Range(XLWS.Cells(4, 1), XLWS.Cells(4, 2)).Merge()
            XLWS.Cells(4, 1).Value = "Company"
            XLWS.Cells(4, 1).HorizontalAlignment = Excel.Constants.xlLeft
            XLWS.Cells(4, 1).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(4, 1).Font.Name = "Arial"
            XLWS.Cells(4, 1).Font.Size = 10
            XLWS.Cells(4, 1).Font.Bold = True
            XLWS.Cells(4, 1).WrapText = True

            XLWS.Range(XLWS.Cells(4, 3), XLWS.Cells(4, 5)).Merge()
            ' Each Str parameter is written exactly as given, so an empty string leaves its merged
            ' value cell blank. WrapText keeps a long value wrapping inside its merged range.
            XLWS.Cells(4, 3).Value = StrCompany
            XLWS.Cells(4, 3).HorizontalAlignment = Excel.Constants.xlLeft
            XLWS.Cells(4, 3).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(4, 3).Font.Name = "Arial"
            XLWS.Cells(4, 3).Font.Size = 10
            XLWS.Cells(4, 3).WrapText = True

            XLWS.Cells(4, 6).Value = "Buyer"
            XLWS.Cells(4, 6).HorizontalAlignment = Excel.Constants.xlLeft
            XLWS.Cells(4, 6).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(4, 6).Font.Name = "Arial"
            XLWS.Cells(4, 6).Font.Size = 10
            XLWS.Cells(4, 6).Font.Bold = True
            XLWS.Cells(4, 6).WrapText = True

            XLWS.Range(XLWS.Cells(4, 7), XLWS.Cells(4, 10)).Merge()
            XLWS.Cells(4, 7).Value = StrBuyer
            XLWS.Cells(4, 7).HorizontalAlignment = Excel.Constants.xlLeft
            XLWS.Cells(4, 7).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(4, 7).Font.Name = "Arial"
            XLWS.Cells(4, 7).Font.Size = 10
            XLWS.Cells(4, 7).WrapText = True


            XLWS.Cells(4, 11).Value = "Buyer Group"
            XLWS.Cells(4, 11).HorizontalAlignment = Excel.Constants.xlLeft
            XLWS.Cells(4, 11).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(4, 11).Font.Name = "Arial"
            XLWS.Cells(4, 11).Font.Size = 10
            XLWS.Cells(4, 11).Font.Bold = True
            XLWS.Cells(4, 11).WrapText = True

            XLWS.Range(XLWS.Cells(4, 12), XLWS.Cells(4, 15)).Merge()
            XLWS.Cells(4, 12).Value = StrBuyerGroup
            XLWS.Cells(4, 12).HorizontalAlignment = Excel.Constants.xlLeft
            XLWS.Cells(4, 12).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(4, 12).Font.Name = "Arial"
            XLWS.Cells(4, 12).Font.Size = 10
            XLWS.Cells(4, 12).WrapText = True


            XLWS.Range(XLWS.Cells(5, 1), XLWS.Cells(5, 2)).Merge()
            XLWS.Cells(5, 1).Value = "Season"
            XLWS.Cells(5, 1).HorizontalAlignment = Excel.Constants.xlLeft
            XLWS.Cells(5, 1).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(5, 1).Font.Name = "Arial"
            XLWS.Cells(5, 1).Font.Size = 10
            XLWS.Cells(5, 1).Font.Bold = True
            XLWS.Cells(5, 1).WrapText = True

            XLWS.Range(XLWS.Cells(5, 3), XLWS.Cells(5, 5)).Merge()
            XLWS.Cells(5, 3).Value = StrSeason
            XLWS.Cells(5, 3).HorizontalAlignment = Excel.Constants.xlLeft
            XLWS.Cells(5, 3).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(5, 3).Font.Name = "Arial"
            XLWS.Cells(5, 3).Font.Size = 10
            XLWS.Cells(5, 3).WrapText = True

            XLWS.Cells(5, 6).Value = "Style"
            XLWS.Cells(5, 6).HorizontalAlignment = Excel.Constants.xlLeft
            XLWS.Cells(5, 6).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(5, 6).Font.Name = "Arial"
            XLWS.Cells(5, 6).Font.Size = 10
            XLWS.Cells(5, 6).Font.Bold = True
            XLWS.Cells(5, 6).WrapText = True

            XLWS.Range(XLWS.Cells(5, 7), XLWS.Cells(5, 10)).Merge()
            XLWS.Cells(5, 7).Value = StrStyle
            XLWS.Cells(5, 7).HorizontalAlignment = Excel.Constants.xlLeft
            XLWS.Cells(5, 7).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(5, 7).Font.Name = "Arial"
            XLWS.Cells(5, 7).Font.Size = 10
            XLWS.Cells(5, 7).WrapText = True


            XLWS.Cells(5, 11).Value = "Garment"
            XLWS.Cells(5, 11).HorizontalAlignment = Excel.Constants.xlLeft
            XLWS.Cells(5, 11).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(5, 11).Font.Name = "Arial"
            XLWS.Cells(5, 11).Font.Size = 10
            XLWS.Cells(5, 11).Font.Bold = True
            XLWS.Cells(5, 11).WrapText = True

            XLWS.Range(XLWS.Cells(5, 12), XLWS.Cells(5, 15)).Merge()
            XLWS.Cells(5, 12).Value = StrGarment
            XLWS.Cells(5, 12).HorizontalAlignment = Excel.Constants.xlLeft
            XLWS.Cells(5, 12).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(5, 12).Font.Name = "Arial"
            XLWS.Cells(5, 12).Font.Size = 10
            ' Unlike the other five filter values, the garment value is set bold, so it looks like
            ' the labels rather than the values.
            XLWS.Cells(5, 12).Font.Bold = True
            XLWS.Cells(5, 12).WrapText = True


            ' Row 7 carries 27 headings, one per column A to AA, each boxed. A to C use 10 point
            ' text and D onwards 9 point, and the heading text wraps in every column except B and
            ' C.
            XLWS.Cells(7, 1).Value = "Slno"
            XLWS.Cells(7, 1).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 1).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 1).Font.Name = "Arial"
            XLWS.Cells(7, 1).Font.Size = 10
            XLWS.Cells(7, 1).Font.Bold = True
            XLWS.Cells(7, 1).WrapText = True
            ' LineStyle 1 is xlContinuous, which gives a box around each heading cell.
            XLWS.Cells(7, 1).Borders.LineStyle = 1
            XLWS.Cells(7, 1).ColumnWidth = 6

            XLWS.Cells(7, 2).Value = "Buyer"
            XLWS.Cells(7, 2).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 2).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 2).Font.Name = "Arial"
            XLWS.Cells(7, 2).Font.Size = 10
            XLWS.Cells(7, 2).Font.Bold = True
            ' No ColumnWidth is set for B with its heading; its width comes only from the data
            ' formatting block below.
            XLWS.Cells(7, 2).Borders.LineStyle = 1

            XLWS.Cells(7, 3).Value = "Season"
            XLWS.Cells(7, 3).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 3).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 3).Font.Name = "Arial"
            XLWS.Cells(7, 3).Font.Size = 10
            XLWS.Cells(7, 3).Font.Bold = True
            XLWS.Cells(7, 3).ColumnWidth = 10
            XLWS.Cells(7, 3).Borders.LineStyle = 1

            XLWS.Cells(7, 4).Value = "OrdRcd. Dt"
            XLWS.Cells(7, 4).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 4).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 4).Font.Name = "Arial"
            XLWS.Cells(7, 4).Font.Size = 9
            XLWS.Cells(7, 4).Font.Bold = True
            XLWS.Cells(7, 4).WrapText = True
            XLWS.Cells(7, 4).Borders.LineStyle = 1
            XLWS.Cells(7, 4).ColumnWidth = 13

            XLWS.Cells(7, 5).Value = "LC Recd Date"
            XLWS.Cells(7, 5).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 5).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 5).Font.Name = "Arial"
            XLWS.Cells(7, 5).Font.Size = 9
            XLWS.Cells(7, 5).Font.Bold = True
            XLWS.Cells(7, 5).WrapText = True
            XLWS.Cells(7, 5).Borders.LineStyle = 1
            XLWS.Cells(7, 5).ColumnWidth = 15

            XLWS.Cells(7, 6).Value = "Ipono / Style"
            XLWS.Cells(7, 6).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 6).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 6).Font.Name = "Arial"
            XLWS.Cells(7, 6).Font.Size = 9
            XLWS.Cells(7, 6).Font.Bold = True
            XLWS.Cells(7, 6).WrapText = True
            XLWS.Cells(7, 6).Borders.LineStyle = 1
            XLWS.Cells(7, 6).ColumnWidth = 15

            ' Column G shows the distinct OrderNo values that table 1 holds for the order, and H
            ' shows the distinct ModelNo values, each joined with commas.
            XLWS.Cells(7, 7).Value = "PoNo"
            XLWS.Cells(7, 7).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 7).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 7).Font.Name = "Arial"
            XLWS.Cells(7, 7).Font.Size = 9
            XLWS.Cells(7, 7).Font.Bold = True
            XLWS.Cells(7, 7).WrapText = True
            XLWS.Cells(7, 7).Borders.LineStyle = 1
            XLWS.Cells(7, 7).ColumnWidth = 15

            XLWS.Cells(7, 8).Value = "Model"
            XLWS.Cells(7, 8).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 8).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 8).Font.Name = "Arial"
            XLWS.Cells(7, 8).Font.Size = 9
            XLWS.Cells(7, 8).Font.Bold = True
            XLWS.Cells(7, 8).WrapText = True
            XLWS.Cells(7, 8).Borders.LineStyle = 1
            XLWS.Cells(7, 8).ColumnWidth = 15

            XLWS.Cells(7, 9).Value = "Factory"
            XLWS.Cells(7, 9).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 9).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 9).Font.Name = "Arial"
            XLWS.Cells(7, 9).Font.Size = 9
            XLWS.Cells(7, 9).Font.Bold = True
            XLWS.Cells(7, 9).WrapText = True
            XLWS.Cells(7, 9).Borders.LineStyle = 1
            XLWS.Cells(7, 9).ColumnWidth = 8

            ' Column 10 (J) is where table 3's values begin. Position 0 of each ItemArray lands
            ' under this heading and position 17 under Remarks in column 27.
            XLWS.Cells(7, 10).Value = "Description"
            XLWS.Cells(7, 10).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 10).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 10).Font.Name = "Arial"
            XLWS.Cells(7, 10).Font.Size = 9
            XLWS.Cells(7, 10).Font.Bold = True
            XLWS.Cells(7, 10).WrapText = True
            XLWS.Cells(7, 10).Borders.LineStyle = 1
            XLWS.Cells(7, 10).ColumnWidth = 9

            XLWS.Cells(7, 11).Value = "Fabric"
            XLWS.Cells(7, 11).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 11).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 11).Font.Name = "Arial"
            XLWS.Cells(7, 11).Font.Size = 9
            XLWS.Cells(7, 11).Font.Bold = True
            XLWS.Cells(7, 11).WrapText = True
            XLWS.Cells(7, 11).Borders.LineStyle = 1
            XLWS.Cells(7, 11).ColumnWidth = 6

            ' The cells under this heading come from table 3, but the totals row sums the OrderQty
            ' field of table 0. The two sources need to agree for the total to match the column
            ' above it.
            XLWS.Cells(7, 12).Value = "Ord. Quantity"
            XLWS.Cells(7, 12).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 12).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 12).Font.Name = "Arial"
            XLWS.Cells(7, 12).Font.Size = 9
            XLWS.Cells(7, 12).Font.Bold = True
            XLWS.Cells(7, 12).WrapText = True
            XLWS.Cells(7, 12).Borders.LineStyle = 1
            XLWS.Cells(7, 12).ColumnWidth = 6


            ' The totals row writes an empty string under this heading and under BuyerPrice, so no
            ' price is totalled.
            XLWS.Cells(7, 13).Value = "Factory Price"
            XLWS.Cells(7, 13).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 13).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 13).Font.Name = "Arial"
            XLWS.Cells(7, 13).Font.Size = 9
            XLWS.Cells(7, 13).Font.Bold = True
            XLWS.Cells(7, 13).WrapText = True
            XLWS.Cells(7, 13).Borders.LineStyle = 1
            XLWS.Cells(7, 13).ColumnWidth = 10

            XLWS.Cells(7, 14).Value = "BuyerPrice"
            XLWS.Cells(7, 14).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 14).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 14).Font.Name = "Arial"
            XLWS.Cells(7, 14).Font.Size = 9
            XLWS.Cells(7, 14).Font.Bold = True
            XLWS.Cells(7, 14).WrapText = True
            XLWS.Cells(7, 14).Borders.LineStyle = 1
            XLWS.Cells(7, 14).ColumnWidth = 15


            ' Its total is the sum of FactoryValue from table 0, written with a "$" in front.
            XLWS.Cells(7, 15).Value = "Factory Value"
            XLWS.Cells(7, 15).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 15).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 15).Font.Name = "Arial"
            XLWS.Cells(7, 15).Font.Size = 9
            XLWS.Cells(7, 15).Font.Bold = True
            XLWS.Cells(7, 15).WrapText = True
            XLWS.Cells(7, 15).Borders.LineStyle = 1
            XLWS.Cells(7, 15).ColumnWidth = 12

            XLWS.Cells(7, 16).Value = "BuyerValue"
            XLWS.Cells(7, 16).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 16).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 16).Font.Name = "Arial"
            XLWS.Cells(7, 16).Font.Size = 9
            XLWS.Cells(7, 16).Font.Bold = True
            XLWS.Cells(7, 16).WrapText = True
            XLWS.Cells(7, 16).Borders.LineStyle = 1
            XLWS.Cells(7, 16).ColumnWidth = 10

            ' Its total is the average of PROFITPER from table 0, with a "%" sign appended.
            XLWS.Cells(7, 17).Value = "Profit Per"
            XLWS.Cells(7, 17).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 17).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 17).Font.Name = "Arial"
            XLWS.Cells(7, 17).Font.Size = 9
            XLWS.Cells(7, 17).Font.Bold = True
            XLWS.Cells(7, 17).WrapText = True
            XLWS.Cells(7, 17).Borders.LineStyle = 1
            XLWS.Cells(7, 17).ColumnWidth = 10


            ' This column is left blank in the totals row.
            XLWS.Cells(7, 18).Value = "Profit/Pc in Us$"
            XLWS.Cells(7, 18).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 18).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 18).Font.Name = "Arial"
            XLWS.Cells(7, 18).Font.Size = 9
            XLWS.Cells(7, 18).Font.Bold = True
            XLWS.Cells(7, 18).WrapText = True
            XLWS.Cells(7, 18).Borders.LineStyle = 1
            XLWS.Cells(7, 18).ColumnWidth = 10


            XLWS.Cells(7, 19).Value = "Total Profit Projected"
            XLWS.Cells(7, 19).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 19).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 19).Font.Name = "Arial"
            XLWS.Cells(7, 19).Font.Size = 9
            XLWS.Cells(7, 19).Font.Bold = True
            XLWS.Cells(7, 19).WrapText = True
            XLWS.Cells(7, 19).Borders.LineStyle = 1
            XLWS.Cells(7, 19).ColumnWidth = 10


            ' The Shipped Qty and Bal To Ship totals are sums of ShipQty and BalQty from table 0.
            ' They are written as plain numbers, without a "$" sign.
            XLWS.Cells(7, 20).Value = "Shipped Qty"
            XLWS.Cells(7, 20).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 20).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 20).Font.Name = "Arial"
            XLWS.Cells(7, 20).Font.Size = 9
            XLWS.Cells(7, 20).Font.Bold = True
            XLWS.Cells(7, 20).WrapText = True
            XLWS.Cells(7, 20).Borders.LineStyle = 1
            XLWS.Cells(7, 20).ColumnWidth = 10

            XLWS.Cells(7, 21).Value = "Bal To Ship"
            XLWS.Cells(7, 21).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 21).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 21).Font.Name = "Arial"
            XLWS.Cells(7, 21).Font.Size = 9
            XLWS.Cells(7, 21).Font.Bold = True
            XLWS.Cells(7, 21).WrapText = True
            XLWS.Cells(7, 21).Borders.LineStyle = 1
            XLWS.Cells(7, 21).ColumnWidth = 10


            XLWS.Cells(7, 22).Value = "Tot Profit Actual"
            XLWS.Cells(7, 22).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 22).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 22).Font.Name = "Arial"
            XLWS.Cells(7, 22).Font.Size = 9
            XLWS.Cells(7, 22).Font.Bold = True
            XLWS.Cells(7, 22).WrapText = True
            XLWS.Cells(7, 22).Borders.LineStyle = 1
            XLWS.Cells(7, 22).ColumnWidth = 10

            ' The five columns from here to Remarks get no figure in the totals row.
            XLWS.Cells(7, 23).Value = "Buyer ShipDate"
            XLWS.Cells(7, 23).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 23).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 23).Font.Name = "Arial"
            XLWS.Cells(7, 23).Font.Size = 9
            XLWS.Cells(7, 23).Font.Bold = True
            XLWS.Cells(7, 23).WrapText = True
            XLWS.Cells(7, 23).Borders.LineStyle = 1
            XLWS.Cells(7, 23).ColumnWidth = 10

            XLWS.Cells(7, 24).Value = "Factory ShipDate"
            XLWS.Cells(7, 24).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 24).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 24).Font.Name = "Arial"
            XLWS.Cells(7, 24).Font.Size = 9
            XLWS.Cells(7, 24).Font.Bold = True
            XLWS.Cells(7, 24).WrapText = True
            XLWS.Cells(7, 24).Borders.LineStyle = 1
            XLWS.Cells(7, 24).ColumnWidth = 10

            XLWS.Cells(7, 25).Value = "Actual ShipDate"
            XLWS.Cells(7, 25).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 25).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 25).Font.Name = "Arial"
            XLWS.Cells(7, 25).Font.Size = 9
            XLWS.Cells(7, 25).Font.Bold = True
            XLWS.Cells(7, 25).WrapText = True
            XLWS.Cells(7, 25).Borders.LineStyle = 1
            XLWS.Cells(7, 25).ColumnWidth = 10

            XLWS.Cells(7, 26).Value = "Ship Mode"
            XLWS.Cells(7, 26).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 26).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 26).Font.Name = "Arial"
            XLWS.Cells(7, 26).Font.Size = 9
            XLWS.Cells(7, 26).Font.Bold = True
            XLWS.Cells(7, 26).WrapText = True
            XLWS.Cells(7, 26).Borders.LineStyle = 1
            XLWS.Cells(7, 26).ColumnWidth = 10


            XLWS.Cells(7, 27).Value = "Remarks"
            XLWS.Cells(7, 27).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 27).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 27).Font.Name = "Arial"
            XLWS.Cells(7, 27).Font.Size = 9
            XLWS.Cells(7, 27).Font.Bold = True
            XLWS.Cells(7, 27).WrapText = True
            XLWS.Cells(7, 27).Borders.LineStyle = 1
            XLWS.Cells(7, 27).ColumnWidth = 10

            ' sno is an Integer that starts at 0. Below it first marks the last data row for the
            ' formatting ranges and is then reset to count orders.
            Dim sno As New Integer
            ' LoopI indexes table 0 and, with the same value, table 3. Row LoopI of both tables
            ' therefore ends up on the same sheet row.
            Dim LoopI As Integer
            ' Arr carries the text values for one order's columns A to I, and it is resized inside
            ' the loop before each use.
            Dim Arr(0) As String
            Dim Loop1 As Integer, Loop2 As Integer
            ' These hold the comma-joined lists of distinct order numbers, model numbers and
            ' factories, rebuilt for each order.
            Dim StrOrderNo As String, StrModel As String, StrFact As String

            ' DrOrdNo and DrFact hold the rows of tables 1 and 2 whose Ipono matches the current
            ' order.
            Dim DrOrdNo() As DataRow
            Dim DrFact() As DataRow

            ' The four edge borders are fetched for each of two boxes drawn after the totals row,
            ' and the same variables are reused for the second box.
            Dim BorderLeft As Excel.Border
            Dim BorderRight As Excel.Border

            Dim BorderBottom As Excel.Border


            Dim BorderTop As Excel.Border

            sno = 0
            ' Last row of the data area. The headings fill rows 1 to 7, so with 5 orders this is
            ' row 13. sno is reused as the serial counter further down.
            sno = ds.Tables(0).Rows.Count() + 8

            ' ColumnWidth applies to the whole column, so the widths set in this block replace
            ' those given with the headings. Column C, for example, ends at 15 rather than 10.
            With XLWS.Range("A" & 8, "A" & sno)
                ' The formatted range starts at row 8, one row above the first order, and that row
                ' stays empty. With no orders the ranges shrink to row 8 alone. The totals row,
                ' one below sno, lies outside these ranges and is formatted cell by cell later.
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 6
            End With

            With XLWS.Range("B" & 8, "B" & sno)
                ' Column B has no WrapText, unlike most data columns, so a long buyer name stays
                ' on one line.
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .ColumnWidth = 15
            End With

            With XLWS.Range("C" & 8, "C" & sno)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .ColumnWidth = 15
            End With

            With XLWS.Range("D" & 8, "D" & sno)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
            End With

            With XLWS.Range("E" & 8, "E" & sno)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
            End With

            With XLWS.Range("F" & 8, "F" & sno)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 15
            End With

            With XLWS.Range("G" & 8, "G" & sno)
                ' In the data rows, A, G and W to AA are centred, L to V are right aligned and the
                ' rest are left aligned.
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
            End With

            With XLWS.Range("H" & 8, "H" & sno)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 12
            End With

            With XLWS.Range("I" & 8, "I" & sno)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 15
            End With

            With XLWS.Range("J" & 8, "J" & sno)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 15
            End With

            With XLWS.Range("K" & 8, "K" & sno)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
            End With

            With XLWS.Range("L" & 8, "L" & sno)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
                ' NumberFormat changes only how numeric cells look; cells holding text display
                ' their text unchanged.
                .NumberFormat = "#0.00"
            End With

            With XLWS.Range("M" & 8, "M" & sno)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
                .NumberFormat = "#0.00"
                ' M to P are bold in the data rows as well, which sets the prices and values apart
                ' from the other figures.
                .Font.Bold = True
            End With

            With XLWS.Range("N" & 8, "N" & sno)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
                .NumberFormat = "#0.00"
                .Font.Bold = True
            End With

            With XLWS.Range("O" & 8, "O" & sno)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
                ' Factory and buyer values show with no decimals, while the prices keep two.
                .NumberFormat = "#0"
                .Font.Bold = True
            End With

            With XLWS.Range("P" & 8, "P" & sno)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
                .NumberFormat = "#0"
                .Font.Bold = True
            End With

            With XLWS.Range("Q" & 8, "Q" & sno)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
                ' Q to V, Y and AA show two decimals, so a numeric 3 from table 3 appears as 3.00.
                .NumberFormat = "#0.00"
            End With

            With XLWS.Range("R" & 8, "R" & sno)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
                .NumberFormat = "#0.00"
            End With

            With XLWS.Range("S" & 8, "S" & sno)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
                .NumberFormat = "#0.00"
            End With

            With XLWS.Range("T" & 8, "T" & sno)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
                .NumberFormat = "#0.00"
            End With

            With XLWS.Range("U" & 8, "U" & sno)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
                .NumberFormat = "#0.00"
            End With

            With XLWS.Range("V" & 8, "V" & sno)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
                .NumberFormat = "#0.00"
            End With

            With XLWS.Range("W" & 8, "W" & sno)
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
            End With

            With XLWS.Range("X" & 8, "X" & sno)
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
            End With

            With XLWS.Range("Y" & 8, "Y" & sno)
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
                .NumberFormat = "#0.00"
            End With

            With XLWS.Range("Z" & 8, "Z" & sno)
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
            End With

            With XLWS.Range("AA" & 8, "AA" & sno)
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 8
                .WrapText = True
                .ColumnWidth = 10
                .NumberFormat = "#0.00"
            End With


            ' Reset so the first order is numbered 1 in column A.
            sno = 0
            ' The loop makes one pass per row of table 0, in row order. With no rows the body
            ' never runs and control goes straight to the totals check below.
            For LoopI = 0 To ds.Tables(0).Rows.Count - 1
                ' sno now counts orders from 1, and that count goes into column A.
                sno = sno + 1
                ReDim Arr(26)
                ' The three lists are cleared at the start of each order, so values from the
                ' previous order never carry into this one.
                StrOrderNo = ""
                StrModel = ""
                StrFact = ""

                ' Val turns the Ipono into a number before it is quoted in the filter, so leading
                ' zeros and anything after the digits are dropped. For example, "0045A" becomes
                ' Ipono='45'. Table 1 has to hold Ipono in that plain numeric form for rows to
                ' match.
                DrOrdNo = ds.Tables(1).Select(" Ipono='" & Val(ds.Tables(0).Rows(LoopI)("Ipono")) & "'")

                ' The trailing comma is removed only inside this check. With no matching rows the
                ' lists stay empty, and there Remove(-1, 1) would throw.
                If DrOrdNo.Length > 0 Then
                    ' Order numbers and model numbers are deduplicated separately. For example,
                    ' two rows with the same OrderNo but different ModelNo add one order number
                    ' and two model numbers.
                    For Loop1 = 0 To DrOrdNo.Length - 1
                        ' A value is skipped when it already occurs as a whole entry in the list
                        ' built so far, compared without case. With "A123," already collected,
                        ' "a12" is still added. The test and the list both use the trimmed value.
                        If InStr("," & StrOrderNo, "," & Trim(DrOrdNo(Loop1)("OrderNo").ToString()) & ",", CompareMethod.Text) = 0 Then
                            ' Each entry is followed by a comma, so the list ends with one until
                            ' the Remove below. The leading comma added in the test lets the first
                            ' entry be matched as a whole entry too.
                            StrOrderNo = StrOrderNo & Trim(DrOrdNo(Loop1)("OrderNo").ToString()) & ","
                        End If

                        If InStr("," & StrModel, "," & Trim(DrOrdNo(Loop1)("ModelNo").ToString()) & ",", CompareMethod.Text) = 0 Then
                            StrModel = StrModel & Trim(DrOrdNo(Loop1)("ModelNo").ToString()) & ","
                        End If

                    Next

                    ' Drops the comma appended after the last entry, so "A1,A2," becomes "A1,A2".
                    StrOrderNo = StrOrderNo.Remove(StrOrderNo.Length - 1, 1)
                    StrModel = StrModel.Remove(StrModel.Length - 1, 1)
                End If

                ' Factory rows come from table 2. With fewer than three tables the Factory column
                ' stays blank, while tables 0, 1 and 3 are still read for every order.
                If ds.Tables.Count >= 3 Then

                    ' Uses the same Val-converted key as for table 1, and keeps each factory once,
                    ' skipping a value that is already a whole entry of the list so far.
                    DrFact = ds.Tables(2).Select(" Ipono='" & Val(ds.Tables(0).Rows(LoopI)("Ipono")) & "'")

                    ' As for table 1, the Remove below runs only when at least one factory row
                    ' matched; otherwise the Factory cell stays blank.
                    If DrFact.Length > 0 Then

                        ' Each matching row adds its trimmed Factory value unless that value is
                        ' already a whole entry in StrFact.
                        For Loop2 = 0 To DrFact.Length - 1
                            If InStr("," & StrFact, "," & Trim(DrFact(Loop2)("Factory").ToString()) & ",", CompareMethod.Text) = 0 Then
                                StrFact = StrFact & Trim(DrFact(Loop2)("Factory").ToString()) & ","
                            End If
                        Next


                        ' Drops the trailing comma, as for orders and models.
                        StrFact = StrFact.Remove(StrFact.Length - 1, 1)
                    End If

                End If

                ' Nine elements, indexes 0 to 8, one for each column A to I. The range assignment
                ' below relies on this width matching the nine columns.
                ReDim Arr(8)

                Arr(0) = sno
                Arr(1) = ds.Tables(0).Rows(LoopI)("Buyer")
                Arr(2) = ds.Tables(0).Rows(LoopI)("Season")
                ' Arr is a String array, so the serial number and the dates reach Excel as text,
                ' in the form the DataRow values convert to.
                Arr(3) = ds.Tables(0).Rows(LoopI)("OrderRcdDate")
                Arr(4) = ds.Tables(0).Rows(LoopI)("LCRcdDate")
                ' For example, Ipono "1045 " and Style "ST22" give "1045 / ST22".
                Arr(5) = Trim(ds.Tables(0).Rows(LoopI)("Ipono")) & " / " & Trim(ds.Tables(0).Rows(LoopI)("Style"))

                Arr(6) = Trim(StrOrderNo)
                Arr(7) = Trim(StrModel)
                Arr(8) = Trim(StrFact)

                ' The running totals use Val, so a text field that does not start with digits adds
                ' 0.
                GTotOrdQty = GTotOrdQty + Val(ds.Tables(0).Rows(LoopI)("OrderQty"))

                ' Each total takes its field from the table 0 row, not from table 3, even where
                ' the column above shows a table 3 value.
                GtotFactoryVal = GtotFactoryVal + Val(ds.Tables(0).Rows(LoopI)("FactoryValue"))
                GTotBuyerVal = GTotBuyerVal + Val(ds.Tables(0).Rows(LoopI)("BuyerValue"))
                ' These per-order figures add up to the total shown under "Total Profit Projected"
                ' in column S.
                GTotAProfit = GTotAProfit + Val(ds.Tables(0).Rows(LoopI)("TotalProjectedProfit"))
                GTotShipQty = GTotShipQty + Val(ds.Tables(0).Rows(LoopI)("ShipQty"))
                ' Shipped profit is shipped quantity times profit per piece, summed over all
                ' orders; 200 pieces at 1.50 add 300.00. This sum is shown under "Tot Profit
                ' Actual".
                GtotShipVal = GtotShipVal + (Val(ds.Tables(0).Rows(LoopI)("ShipQty")) * Val(ds.Tables(0).Rows(LoopI)("ProfitPerPc")))
                ' The Bal To Ship total sums BalQty as given; it is not worked out from the order
                ' and shipped quantities.
                GTotBalQty = GTotBalQty + Val(ds.Tables(0).Rows(LoopI)("BalQty"))
                ' PROFITPER values are summed here, and the sum is divided by the order count only
                ' when the totals row is written.
                GTotPProfit = GTotPProfit + Val(ds.Tables(0).Rows(LoopI)("PROFITPER"))

                ' Order rows start on row 9: the first order, LoopI 0, lands on 8 + 0 + 1.
                XLWS.Range("A" & 8 + LoopI + 1, "I" & 8 + LoopI + 1).Value = Arr

                ' Columns J to AA take the whole ItemArray of the row with the same index in table
                ' 3. Table 3 must therefore list its rows in the same order as table 0. It must
                ' also hold 18 columns, Description to Remarks, in heading order. If the array is
                ' shorter than the range, the extra cells of the range show #N/A.
                XLWS.Range("J" & 8 + LoopI + 1, "AA" & 8 + LoopI + 1).Value = ds.Tables(3).Rows(LoopI).ItemArray
            Next

            ' With no orders the sheet keeps only the heading rows, and no totals or borders are
            ' written.
            If ds.Tables(0).Rows.Count > 0 Then
                ' The totals row sits directly below the last order, on row count + 9; 5 orders
                ' put it on row 14.
                With XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 11)
                    ' The label goes in column K, directly left of the first total in column L.
                    .Value = "TOTAL = "
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Font.Bold = True
                End With

                With XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 12)
                    ' The totals row lies below the formatted data range, so this number and the
                    ' other plain totals use Excel's General format rather than "#0.00".
                    .Value = GTotOrdQty

                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Font.Bold = True
                End With

                With XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 13)
                    ' Empty strings are written under Factory Price and BuyerPrice. Those two
                    ' cells of the totals row stay blank but still get the bold right-aligned
                    ' font.
                    .Value = ""
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Font.Bold = True
                End With

                With XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 14)
                    .Value = ""
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Font.Bold = True
                End With

                With XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 15)
                    ' Value totals are written as "$" joined to the summed Double, with no
                    ' rounding; a sum of 1234.5 shows "$1234.5".
                    .Value = "$" & GtotFactoryVal
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Font.Bold = True
                End With

                With XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 16)
                    .Value = "$" & GTotBuyerVal
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Font.Bold = True
                End With

                With XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 17)
                    ' Plain average of the PROFITPER values, one per order and not weighted by
                    ' quantity. Values of 10, 12 and 14 over three orders give "12.00%". A sum of
                    ' zero or below shows "0.00%". The row count is at least one here, because
                    ' this block only runs when orders exist.
                    .value = Format(IIf(GTotPProfit > 0, Val(GTotPProfit) / Val(ds.Tables(0).Rows.Count), 0), "#0.00") & "%"

                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Font.Bold = True
                End With

                With XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 18)
                    ' Column R (Profit/Pc in Us$) is blank in the totals row.
                    .Value = ""
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Font.Bold = True
                End With

                With XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 19)
                    .Value = "$" & GTotAProfit
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Font.Bold = True
                End With

                With XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 20)
                    ' Ship and balance quantities are plain sums written as numbers, without a "$"
                    ' sign.
                    .Value = GTotShipQty
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Font.Bold = True
                End With

                With XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 21)
                    .Value = GTotBalQty
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Font.Bold = True
                End With

                With XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 22)
                    ' Only this total is rounded to two decimals before the "$" is added.
                    .Value = "$" & Format(GtotShipVal, "#0.00")
                    .HorizontalAlignment = Excel.Constants.xlRight
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Font.Bold = True
                End With

                ' And boxing the numbers
                BorderBottom = XLWS.Range(XLWS.Cells(8, 1), XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 27)).Borders.Item(Excel.XlBordersIndex.xlEdgeBottom)
                ' The first box runs across A to AA, from row 8 (the empty row under the headings)
                ' to the totals row. Only its four outer edges are drawn, so no cell borders
                ' appear inside it. ColorIndex 1 is black in Excel's default palette.
                BorderBottom.LineStyle = Excel.XlLineStyle.xlContinuous
                BorderBottom.Weight = Excel.XlBorderWeight.xlThin
                BorderBottom.ColorIndex = 1

                BorderLeft = XLWS.Range(XLWS.Cells(8, 1), XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 27)).Borders.Item(Excel.XlBordersIndex.xlEdgeLeft)
                BorderLeft.LineStyle = Excel.XlLineStyle.xlContinuous
                BorderLeft.Weight = Excel.XlBorderWeight.xlThin
                BorderLeft.ColorIndex = 1

                ' The top edge of this box lies along the top of row 8, directly under the boxed
                ' headings of row 7.
                BorderTop = XLWS.Range(XLWS.Cells(8, 1), XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 27)).Borders.Item(Excel.XlBordersIndex.xlEdgeTop)
                BorderTop.LineStyle = Excel.XlLineStyle.xlContinuous
                BorderTop.Weight = Excel.XlBorderWeight.xlThin
                BorderTop.ColorIndex = 1

                BorderRight = XLWS.Range(XLWS.Cells(8, 1), XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 27)).Borders.Item(Excel.XlBordersIndex.xlEdgeRight)
                BorderRight.LineStyle = Excel.XlLineStyle.xlContinuous
                BorderRight.Weight = Excel.XlBorderWeight.xlThin
                BorderRight.ColorIndex = 1

                ' Second box spanning the last order row and the totals row. Its top edge falls
                ' above the last order row.
                BorderBottom = XLWS.Range(XLWS.Cells(8 + ds.Tables(0).Rows.Count, 1), XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 27)).Borders.Item(Excel.XlBordersIndex.xlEdgeBottom)
                ' With one order, the second box covers rows 9 and 10, the only order row and the
                ' totals row, with its top edge between rows 8 and 9. With 5 orders it covers rows
                ' 13 and 14.
                BorderBottom.LineStyle = Excel.XlLineStyle.xlContinuous
                BorderBottom.Weight = Excel.XlBorderWeight.xlThin
                BorderBottom.ColorIndex = 1

                BorderLeft = XLWS.Range(XLWS.Cells(8 + ds.Tables(0).Rows.Count, 1), XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 27)).Borders.Item(Excel.XlBordersIndex.xlEdgeLeft)
                BorderLeft.LineStyle = Excel.XlLineStyle.xlContinuous
                BorderLeft.Weight = Excel.XlBorderWeight.xlThin
                BorderLeft.ColorIndex = 1


                BorderTop = XLWS.Range(XLWS.Cells(8 + ds.Tables(0).Rows.Count, 1), XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 27)).Borders.Item(Excel.XlBordersIndex.xlEdgeTop)
                BorderTop.LineStyle = Excel.XlLineStyle.xlContinuous
                BorderTop.Weight = Excel.XlBorderWeight.xlThin
                BorderTop.ColorIndex = 1

                BorderRight = XLWS.Range(XLWS.Cells(8 + ds.Tables(0).Rows.Count, 1), XLWS.Cells(8 + ds.Tables(0).Rows.Count + 1, 27)).Borders.Item(Excel.XlBordersIndex.xlEdgeRight)
                BorderRight.LineStyle = Excel.XlLineStyle.xlContinuous
                BorderRight.Weight = Excel.XlBorderWeight.xlThin
                BorderRight.ColorIndex = 1


            End If
        Catch ex As Exception
            ' Any failure while building the sheet ends the method here, before the save and open
            ' steps.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Projected Profit Report")
            ' Quitting is wrapped in its own Try with an empty Catch. A failure here, such as Xl
            ' being Nothing because Excel could not be started, then raises no second error.
            Try
                ' Alerts are turned off so that Quit does not stop to ask about saving the unsaved
                ' workbook.
                Xl.DisplayAlerts = False
                Xl.Quit()
            Catch
            End Try
            Xl = Nothing
            Exit Sub
        End Try

        ' Saving runs only when the sheet was built without an exception, because the Catch above
        ' always exits.
        Try
            ' The folder comes from the registry setting Mail/Path/CopyFolder, falling back to
            ' HtmlFilePath_For_Write when the setting is absent. The file name is fixed, so every
            ' run first tries the same path.
            FirstCellValue = GetSetting("Mail", "Path", "CopyFolder", (HtmlFilePath_For_Write))
            FirstCellValue = FirstCellValue & "\ProjectedProfitReport.Xls"
            ' SaveAs fails when the target cannot be written, for example when a file of that name
            ' is open in another program. The Catch then tries a second, time-stamped name.
            XLWB.SaveAs(FirstCellValue)
        Catch ex As Exception
            Try
                FirstCellValue = GetSetting("Mail", "Path", "CopyFolder", (HtmlFilePath_For_Write))
                ' The "yyyyMMddHHmmss" suffix is 14 digits, down to the second, so two fallbacks
                ' in the same second produce the same name.
                FirstCellValue = FirstCellValue & "\ProjectedProfitReport_" & Format(Now, "yyyyMMddHHmmss") & ".Xls"
                XLWB.SaveAs(FirstCellValue)
                ' Chr(13) & Chr(10) is a carriage return and line feed; two of them put the new
                ' path on its own line after a blank one.
                MsgBox("File Already open in Same Name,Currently Stored in another File " & Chr(13) & Chr(10) & Chr(13) & Chr(10) & FirstCellValue, MsgBoxStyle.Information)


            Catch ex1 As Exception
                ' If the second save also fails, the full exception text is shown, the workbook is
                ' closed without saving and Excel is quit. The method then ends, so no file is
                ' opened.
                MsgBox((ex1.ToString), MsgBoxStyle.Information, "Projected Profit Report Sheet Saving")
                Try
                    ' False discards the unsaved workbook, so Close does not prompt.
                    XLWB.Close(False)
                    Xl.Quit()
                Catch
                End Try
                Xl = Nothing
                Exit Sub
            End Try
        End Try

        ' This block is reached only after a successful save, so FirstCellValue is the path of the
        ' file just written.
        Try
            ' The workbook is closed before the saved file is opened, so this Excel instance no
            ' longer holds it.
            XLWB.Close()
            ' This closes any workbooks still open in this Excel instance, after the report
            ' workbook itself has been closed.
            Xl.Workbooks.Close()

            ' Opens the saved file with the program associated with its extension.
            Process.Start(FirstCellValue)
            ' Lets the form process pending messages while the file opens.
            System.Windows.Forms.Application.DoEvents()

            'releasing the handles

            Xl.Quit()
            Xl = Nothing

            ' Collect, wait for finalizers, then collect again. The first pass queues the COM
            ' wrappers for finalization, and the second reclaims what those finalizers released,
            ' so the Excel instance can exit.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()
        Catch ex As Exception
            ' Any failure while closing, opening or releasing is shown with the full exception
            ' text, and the file saved above stays on disk.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Projected Profit Report Sheet Opening...")
        End Try

    End Sub

End Class
