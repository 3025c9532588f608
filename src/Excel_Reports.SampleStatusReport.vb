' Builds a landscape Excel sheet of sample status from the first table of a DataSet, saves it to a
' folder taken from stored settings, and opens the saved file. The method first writes the DataSet
' to an XML file. It then fills four areas in order: a timestamp and title, a label and value
' summary in rows 4 and 5 taken from the string arguments, a heading row 7 across 25 columns, and
' one data row per sample number from row 8 down. Consecutive source rows with the same SampNo
' become one sheet row, but the Color column gathers the colors of every row with that SampNo.
' Sample pictures are written to a temporary JPEG file and then placed on the sheet. The
' processing window is shown before filling and closed before saving, and the workbook is closed
' and Excel quit before the saved file is opened.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices.Marshal
Partial Public Class Excel_Reports

    ''' <summary>
    ''' Every row of DS.Tables(0) is reported, so any filtering must happen before DS is passed in.
    ''' The string arguments are only printed in the summary block of rows 4 and 5. The table must
    ''' have the columns read in the loop, from SampNo through Remarks, or the loop stops at the
    ''' first missing one.
    ''' </summary>
    Public Sub SampleStatusReport(ByVal DS As DataSet, ByVal StrCompany As String, ByVal StrBuyer As String, ByVal StrGarment As String, ByVal StrMerchandiser As String, ByVal StrProgramRef As String, ByVal StrStyle As String, ByVal StrSeason As String, ByVal BoolWithFab As Boolean)
        ' Set in the save block below and used again at the end to open whichever file name was
        ' saved.
        Dim FlName As String
        Dim dsSerialNos As New DataSet
        Dim objConsumption As New WovenServ.WovenService
        ' This runs outside any Try, so if the folder C:\XmlData is missing or the write fails,
        ' the exception goes straight to the caller before Excel is started. The same folder is
        ' also needed later for the temporary picture file.
        DS.WriteXml("C:\XmlData\CostingStatus.xml")
        ' The Excel objects are also created outside the Try. A failure here reaches the caller
        ' with no message box and with the processing window not yet shown.
        Xl = New Excel.Application
        XLWB = Xl.Workbooks.Add
        ' A newly added workbook's active sheet is its first sheet. It is renamed here and is the
        ' only sheet this method writes to.
        XLWS = CType(XLWB.ActiveSheet, Excel.Worksheet)
        XLWS.Name = "Costing Status Report"
        Try
            ' The matching CloseProcessingWindow call is in the save block after this Try. The
            ' window therefore closes whether filling finishes or stops on an error.
            ShowProcessingWindow()

            XLWS.PageSetup.BottomMargin = 0.5
            XLWS.PageSetup.TopMargin = 0.5
            XLWS.PageSetup.LeftMargin = 1
            XLWS.PageSetup.RightMargin = 0.5
            ' In Excel's page orientation enumeration, 2 is landscape. Together with A4 paper and
            ' the 25 columns below, this lays the sheet out sideways.
            XLWS.PageSetup.Orientation = 2
            XLWS.PageSetup.PaperSize = Excel.XlPaperSize.xlPaperA4
            ' Zoom must be False for FitToPagesWide and FitToPagesTall to take effect. Together
            ' they shrink the whole sheet onto one printed page, however many sample rows there
            ' are.
            XLWS.PageSetup.Zoom = False
            XLWS.PageSetup.FitToPagesWide = 1
            XLWS.PageSetup.FitToPagesTall = 1
            ' The footer date is built from Day, Month and Year with no zero padding, so the fifth
            ' of March prints as 5/3/ followed by the year. gblUserName is trimmed before use.
            With XLWS.PageSetup
                'footers
                .RightFooter = "Prepared by : " & Trim(gblUserName) & " Dated : " & Now.Day.ToString & "/" & Now.Month.ToString & "/" & Now.Year.ToString
            End With
            ' Row 1 is merged across columns 1 to 25, the same width as the heading row 7. Right
            ' alignment then puts the run timestamp at the right edge of the table.
            XLWS.Range(XLWS.Cells(1, 1), XLWS.Cells(1, 25)).Merge()
            With XLWS.Cells(1, 1)
                ' No part is zero-padded. Hour 9, minute 5 and second 7 give "9:5:7" after the
                ' day/month/year part and a dash, so the text length varies from run to run.
                .Value = Now.Day.ToString & "/" & Now.Month.ToString & "/" & Now.Year.ToString & "-" & Now.Hour.ToString & ":" & Now.Minute.ToString & ":" & Now.Second.ToString
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
            End With
            ' Rows 3 and 6 are merged across the full width and left empty, as spacers above and
            ' below the summary block.
            XLWS.Range(XLWS.Cells(3, 1), XLWS.Cells(3, 25)).Merge()
            XLWS.Range(XLWS.Cells(6, 1), XLWS.Cells(6, 25)).Merge()
            ' Row 2 holds the centred report title across the same 25 columns.
            XLWS.Range(XLWS.Cells(2, 1), XLWS.Cells(2, 25)).Merge()
            With XLWS.Cells(2, 1)
                .Value = "Sample Status Report"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColColor
                .Font.Bold = True
            End With
            ' Rows 4 and 5 form a summary of label and value pairs. Labels are bold, and values
            ' come from the arguments. Some cells are merged so longer values have room; for
            ' example, Company takes columns 1 to 3 and its value columns 4 to 6.
            XLWS.Range(XLWS.Cells(4, 1), XLWS.Cells(4, 3)).Merge()
            With XLWS.Cells(4, 1)
                .Value = "Company"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                ' ColumnWidth applies to the whole column, so the last assignment for a column
                ' wins. Column 2, for example, is set to 15 by its row 7 heading and then to 6 by
                ' every data row, so it ends at 6 when the table has at least one row.
                .ColumnWidth = 5
            End With
            XLWS.Range(XLWS.Cells(4, 4), XLWS.Cells(4, 6)).Merge()
            With XLWS.Cells(4, 4)
                ' The argument is written as given. An empty string leaves the merged value cell
                ' blank while its label still shows.
                .Value = StrCompany
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .WrapText = True
                .ColumnWidth = 5
            End With
            ' The Buyer label sits in column 7 alone, and its value starts at column 8 right after
            ' it.
            With XLWS.Cells(4, 7)
                .Value = "Buyer"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With
            ' The Buyer value, and the Style value in row 5, span from column 8 to the column held
            ' in ColDest. That is the same column that carries the Fabric Factory heading in row
            ' 7.
            XLWS.Range(XLWS.Cells(4, 8), XLWS.Cells(4, ColDest)).Merge()
            With XLWS.Cells(4, 8)
                .Value = StrBuyer
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .WrapText = True
                .ColumnWidth = 5
            End With
            ' The Garment label uses the column held in ColColor, which carries the Fabric Recd
            ' TargetDt heading in row 7. Its value starts at the ColFabric column and is merged up
            ' to column 16.
            With XLWS.Cells(4, ColColor)
                .Value = "Garment"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With
            XLWS.Range(XLWS.Cells(4, ColFabric), XLWS.Cells(4, 16)).Merge()
            With XLWS.Cells(4, ColFabric)
                .Value = StrGarment
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .WrapText = True
                .ColumnWidth = 5
            End With
            ' The Merchand. label is in column 17 and its value is merged over columns 19 to 21,
            ' so column 18 holds nothing in row 4.
            With XLWS.Cells(4, 17)
                .Value = "Merchand."
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With
            XLWS.Range(XLWS.Cells(4, 19), XLWS.Cells(4, 21)).Merge()
            With XLWS.Cells(4, 19)
                .Value = StrMerchandiser
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .WrapText = True
                .ColumnWidth = 5
            End With

            ' Row 5 repeats row 4's layout with Program Ref, Style and Season in place of Company,
            ' Buyer and Garment. The merged ranges line up so the labels and values form columns
            ' across both rows.
            XLWS.Range(XLWS.Cells(5, 1), XLWS.Cells(5, 3)).Merge()
            With XLWS.Cells(5, 1)
                .Value = "Program Ref"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With
            XLWS.Range(XLWS.Cells(5, 4), XLWS.Cells(5, 6)).Merge()

            With XLWS.Cells(5, 4)
                .Value = StrProgramRef
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .WrapText = True
                .ColumnWidth = 5
            End With
            With XLWS.Cells(5, 7)
                .Value = "Style"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With
            XLWS.Range(XLWS.Cells(5, 8), XLWS.Cells(5, ColDest)).Merge()
            With XLWS.Cells(5, 8)
                .Value = StrStyle
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .WrapText = True
                .ColumnWidth = 5
            End With
            ' Unlike the other summary values, the Season label and value use a fixed size of 9
            ' and both are bold.
            With XLWS.Cells(5, ColColor)
                .Value = "Season"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With

            XLWS.Range(XLWS.Cells(5, ColFabric), XLWS.Cells(5, 16)).Merge()
            With XLWS.Cells(5, ColFabric)
                .Value = StrSeason
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With
            ' Row 7 holds the column headings. Each heading gets a continuous border and sets its
            ' column's width. The data rows write to the same column numbers, so moving a column
            ' means changing its heading and its data cell together.
            With XLWS.Cells(7, 1)
                .Value = "Sl No"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
                .Borders.LineStyle = Excel.Constants.xlContinuous
            End With
            With XLWS.Cells(7, 2)
                .Value = "Samp No"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 15
            End With
            With XLWS.Cells(7, 3)
                .Value = "Buyer"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 15
            End With
            With XLWS.Cells(7, 4)
                .Value = "Program Ref."
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 10
            End With
            With XLWS.Cells(7, 5)
                .Value = "Style No"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 10
            End With
            With XLWS.Cells(7, 6)
                .Value = "Style"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 10
            End With
            With XLWS.Cells(7, 7)
                .Value = "CAD Recd Dt."
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 10
            End With
            With XLWS.Cells(7, 8)
                .Value = "Original Sample ReceiptDt"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColFabric
            End With
            With XLWS.Cells(7, 9)
                .Value = "Fabric Description"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 15
            End With
            With XLWS.Cells(7, ColCountry)
                .Value = "Fabric Origin"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 15
            End With
            With XLWS.Cells(7, ColDest)
                .Value = "Fabric Factory"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 15
            End With

            With XLWS.Cells(7, ColColor)
                .Value = "Fabric Recd TargetDt"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 10
            End With

            With XLWS.Cells(7, ColFabric)
                .Value = "Fabric RecdDt."
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 10
            End With
            With XLWS.Cells(7, ColPackType)
                .Value = "Sample Sending Date"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 10
            End With
            With XLWS.Cells(7, 15)
                .Value = "Wash"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 10
            End With
            With XLWS.Cells(7, 16)
                .Value = "Style Description"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 15
            End With
            With XLWS.Cells(7, 17)
                .Value = "Embroidery"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColColor
            End With
            With XLWS.Cells(7, 18)
                .Value = "Print Desc."
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColColor
            End With
            With XLWS.Cells(7, 19)
                .Value = "Color"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColCountry
            End With
            With XLWS.Cells(7, 20)
                .Value = "Cont 1"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColCountry
            End With
            With XLWS.Cells(7, 20)
                .Value = "Size"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColCountry
            End With
            With XLWS.Cells(7, 21)
                .Value = "Total Pcs"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColCountry
            End With
            With XLWS.Cells(7, 22)
                .Value = "Original Sample"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColCountry
            End With
            With XLWS.Cells(7, 23)
                .Value = "Spec Chart"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColCountry
            End With
            With XLWS.Cells(7, 24)
                .Value = "Pattern"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColCountry
            End With
            With XLWS.Cells(7, 25)
                .Value = "Remarks"
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColCountry
            End With
            ' Colcounter counts distinct samples written so far, starting at zero. It gives the
            ' sheet row 8 + Colcounter and the serial number Colcounter + 1. Rowcounter walks
            ' every row of the source table.
            Dim Colcounter As Integer = 0
            Dim Rowcounter As Integer = 0
            ' An empty table skips the loop, and the sheet keeps only its headings. If DS has no
            ' tables, Tables(0) throws, and the catch below shows the error.
            For Rowcounter = 0 To DS.Tables(0).Rows.Count - 1
                If Rowcounter > 0 Then
                    ' Only the first row of each run of equal SampNo values is written; the rest
                    ' jump to Samesamp. For SampNo A, A, B: row 0 writes sheet row 8 with serial
                    ' 1, row 1 is skipped, and row 2 moves Colcounter to 1 and writes sheet row 9
                    ' with serial 2. Equal values that are not next to each other get separate
                    ' sheet rows, so the table must be grouped by SampNo.
                    If DS.Tables(0).Rows(Rowcounter - 1)("SampNo") = DS.Tables(0).Rows(Rowcounter)("SampNo") Then GoTo Samesamp
                    Colcounter = Colcounter + 1
                End If
                With XLWS.Cells(8 + Colcounter, 1)
                    .Value = Colcounter + 1
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                End With
                With XLWS.Cells(8 + Colcounter, 2)
                    ' Lookup of a DataRow column by name ignores case when only one column
                    ' matches, so "Sampno" reads the same SampNo column tested above.
                    .Value = DS.Tables(0).Rows(Rowcounter)("Sampno")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    ' Setting the width for each data row narrows column 2 from the heading's 15
                    ' to 6, and column 3 in the same way.
                    .ColumnWidth = 6
                End With
                With XLWS.Cells(8 + Colcounter, 3)
                    .Value = DS.Tables(0).Rows(Rowcounter)("Buyer")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = 6
                End With
                With XLWS.Cells(8 + Colcounter, 4)
                    .Value = DS.Tables(0).Rows(Rowcounter)("ProgramRef")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                End With
                With XLWS.Cells(8 + Colcounter, 5)
                    .Value = DS.Tables(0).Rows(Rowcounter)("Style")
                    .HorizontalAlignment = Excel.Constants.xlCenter
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                End With
                With XLWS.Cells(8 + Colcounter, 6)
                    ' A picture is placed only when the Image column equals 1. Any other value
                    ' leaves column 6 empty, with the row at its normal height.
                    If DS.Tables(0).Rows(Rowcounter)("Image") = 1 Then
                        Dim picbyte As Byte()
                        picbyte = DS.Tables(0).Rows(Rowcounter)("SamplePict")
                        ' A byte array of zero or one byte is treated as having no picture, and
                        ' decoding is not attempted.
                        If picbyte.Length > 1 Then
                            ' Image.FromStream needs its stream to stay open for as long as the
                            ' image is in use. The stream's Using block therefore encloses the
                            ' image's Using block and is disposed after it.
                            Using stmBLOBData As New System.IO.MemoryStream(picbyte)
                            ' A failure in decoding, saving or placing the picture is caught just
                            ' below and ignored. The row is still written, without a picture.
                            Try
                                Using imgTest As Image = Image.FromStream(stmBLOBData)
                                ' The same file path is reused for every sample. The previous
                                ' sample's file is deleted first so that the save writes a new
                                ' file, and AddPicture then copies it into the workbook.
                                If (System.IO.File.Exists("C:\XmlData\1.jpg")) Then : System.IO.File.Delete("C:\XmlData\1.jpg") : End If
                                imgTest.Save("C:\XmlData\1.jpg")
                                ' LinkToFile is false and SaveWithDocument true, so the picture is
                                ' stored in the workbook and not linked to 1.jpg, which is
                                ' replaced for the next sample. The picture sits at the cell's
                                ' left and top, takes the cell's width and is 50 points high.
                                XLWS.Shapes.AddPicture("C:\XmlData\1.jpg", Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, XLWS.Range(XLWS.Cells(8 + Colcounter, 6), XLWS.Cells(8 + Colcounter, 6)).Left, XLWS.Range(XLWS.Cells(8 + Colcounter, 6), XLWS.Cells(8 + Colcounter, 6)).Top, XLWS.Range(XLWS.Cells(8 + Colcounter, 6), XLWS.Cells(8 + Colcounter, 6)).Width, 50)

                                ' The row height is set to 50 points to match the picture height
                                ' given to AddPicture, so the picture fits inside its row.
                                XLWS.Cells(8 + Colcounter, 6).Cells.RowHeight = 50
                                End Using
                            Catch ex As Exception
                            End Try
                            End Using
                        End If
                    End If
                    ' Column 6 never gets a value. Only its border and formatting are set, to
                    ' frame the picture when there is one.
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                    .HorizontalAlignment = Excel.Constants.xlCenter
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With

                With XLWS.Cells(8 + Colcounter, 7)
                    .Value = DS.Tables(0).Rows(Rowcounter)("CadRcdDate")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With
                With XLWS.Cells(8 + Colcounter, 8)
                    .Value = DS.Tables(0).Rows(Rowcounter)("OriginalSampleReceiptDate")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = 15
                End With
                With XLWS.Cells(8 + Colcounter, 9)
                    .Value = DS.Tables(0).Rows(Rowcounter)("FabricDescription")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = 15
                End With
                With XLWS.Cells(8 + Colcounter, ColCountry)
                    .Value = DS.Tables(0).Rows(Rowcounter)("FabricOrigin")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = 15
                End With
                With XLWS.Cells(8 + Colcounter, ColDest)
                    .Value = DS.Tables(0).Rows(Rowcounter)("Factory")
                    .HorizontalAlignment = Excel.Constants.xlCenter
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = 15
                End With
                With XLWS.Cells(8 + Colcounter, ColColor)
                    .Value = DS.Tables(0).Rows(Rowcounter)("FabricRcdTargetDate")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With
                With XLWS.Cells(8 + Colcounter, ColFabric)
                    .Value = DS.Tables(0).Rows(Rowcounter)("FabricRcdDate")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With
                With XLWS.Cells(8 + Colcounter, ColPackType)
                    .Value = DS.Tables(0).Rows(Rowcounter)("SampleSendingDate")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With
                With XLWS.Cells(8 + Colcounter, 15)
                    .Value = DS.Tables(0).Rows(Rowcounter)("WashDesc")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With
                With XLWS.Cells(8 + Colcounter, 16)
                    .Value = DS.Tables(0).Rows(Rowcounter)("StyleDesc")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = 15
                End With
                With XLWS.Cells(8 + Colcounter, 17)
                    .Value = DS.Tables(0).Rows(Rowcounter)("EmbroideryDesc")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColColor
                End With
                With XLWS.Cells(8 + Colcounter, 18)
                    .Value = DS.Tables(0).Rows(Rowcounter)("PrintDesc")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColColor
                End With
                ' Unlike the other columns, which read only the current row, Color collects values
                ' from every row in the whole table with this SampNo, including rows that are not
                ' adjacent.
                Dim objrow() As DataRow
                Dim CheckStr As String = ""
                objrow = DS.Tables(0).Select("SampNo='" & DS.Tables(0).Rows(Rowcounter)("SampNo") & "'")
                For RowInc As Integer = 0 To objrow.Length - 1
                    ' Each color is followed by a space. Colors Red and Blue give "Red Blue " with
                    ' a trailing space, and a SampNo with no match in Select would give an empty
                    ' string.
                    CheckStr = CheckStr & objrow(RowInc)("Color") & " "
                Next
                With XLWS.Cells(8 + Colcounter, 19)
                    .Value = CheckStr
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With
                With XLWS.Cells(8 + Colcounter, 20)
                    .Value = ""
                    .HorizontalAlignment = Excel.Constants.xlCenter
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With
                ' Column 20 ends up holding the SampleSize of the first row in the run, matching
                ' the final Size heading in row 7.
                With XLWS.Cells(8 + Colcounter, 20)
                    .Value = DS.Tables(0).Rows(Rowcounter)("SampleSize")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With
                With XLWS.Cells(8 + Colcounter, 21)
                    .Value = DS.Tables(0).Rows(Rowcounter)("TotPcs")
                    .HorizontalAlignment = Excel.Constants.xlCenter
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With
                With XLWS.Cells(8 + Colcounter, 22)
                    ' Only a value of "y" or "Y" prints Available. Any other text, including an
                    ' empty string, prints Not Available.
                    If LCase(DS.Tables(0).Rows(Rowcounter)("OrigSampleReq")) = "y" Then
                        .Value = "Available"
                    Else
                        .Value = "Not Available"
                    End If
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With
                With XLWS.Cells(8 + Colcounter, 23)
                    .Value = DS.Tables(0).Rows(Rowcounter)("SpecChart")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With
                With XLWS.Cells(8 + Colcounter, 24)
                    .Value = DS.Tables(0).Rows(Rowcounter)("Pattern")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With
                With XLWS.Cells(8 + Colcounter, 25)
                    .Value = DS.Tables(0).Rows(Rowcounter)("Remarks")
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColCountry
                End With
' Rows skipped by the GoTo land here and go straight on to the next source row, with Colcounter
' unchanged.
Samesamp:
            Next
        Catch ex As Exception
            ' After an error, the message is shown and the sheet is still saved and opened below
            ' with whatever rows were written before the failure.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Sample Status Report Sheet Saving")
        End Try

        ' Any exception in this block leads to the timestamped fallback save below, whether it
        ' comes from closing the window, reading the setting, or SaveAs itself.
        Try
            CloseProcessingWindow(PleaseWait)
            ' GetSetting reads the CopyFolder value under the "Mail" application and "Path"
            ' section of the Visual Basic settings in the registry. When that value is absent,
            ' HtmlFilePath_For_Write is used as the folder.
            FlName = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
            ' The file name is fixed, so each run first tries the same SampleStatusReport.Xls in
            ' that folder.
            FlName = FlName & "\" & "SampleStatusReport" & ".Xls"
            ' The extension is part of the name passed in. SaveAs receives no file format
            ' argument.
            XLWB.SaveAs(FlName)
        Catch ex As Exception
            Try
                ' The folder is read again the same way, and only the file name changes.
                FlName = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
                ' The suffix is 14 digits running from year to second. Two fallback saves within
                ' the same second produce the same name, and the second one goes to the catch
                ' below.
                FlName = FlName & "\" & "SampleStatusReport_" & Format(Now, "yyyyMMddHHmmss") & ".Xls"
                XLWB.SaveAs(FlName)
                ' The dialog shows the full path actually used so the user can find the file.
                MsgBox("File Already open in Same Name,Currently Stored in another File " & vbCrLf & vbCrLf & FlName, MsgBoxStyle.Information)
            Catch ex1 As Exception
                ' If the fallback save also fails, FlName still holds the unsaved timestamped
                ' path. Opening it at the end then throws, and that error is reported by the last
                ' catch.
                MsgBox(ex1.ToString, MsgBoxStyle.Information, "Sample Status Report Sheet Saving")
            End Try
        End Try
        Try
            ' The workbook is closed before Excel quits. The Quit call ends the Excel application
            ' started at the beginning of the method.
            XLWB.Close()
            Xl.Workbooks.Close()
            Xl.Quit()
            Xl = Nothing
            ' The first collection queues finalizers for unreachable COM wrappers,
            ' WaitForPendingFinalizers runs them so their COM references are released, and the
            ' second collection reclaims what those finalizers freed. This gives the Excel process
            ' a chance to exit before the file is opened again.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()
            ' Process.Start opens the saved file with the program registered for its extension.
            ' This is a separate step from the Excel instance that was just quit.
            System.Diagnostics.Process.Start(FlName)
            ' DoEvents lets the form process pending window messages, such as repaints after the
            ' processing window closed, before the method returns.
            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Sample Status Report Sheet Opening...")
        End Try
    End Sub

End Class
