' Builds a one-sheet Excel workbook through COM interop that reports sample status from the first
' table of a DataSet, then saves it, opens it with its associated program and shuts the Excel
' instance down. The shared class fields Xl, XLWB and XLWS hold the application, workbook and
' sheet; they are set at the start of SampleStatusReport, and every later step in the method
' depends on that setup. Rows 1 to 6 carry a title and the filter values passed in, row 7 holds
' the column headings, and each run of equal SampNo values in the data becomes one sheet row from
' row 8 down. The workbook is saved in a folder read from Visual Basic registry settings, with a
' timestamped fallback name when the first save fails.
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class Excel2

    ''' <summary>
    ''' Table 0 of DS must contain every column read below (SampNo, Buyer, ProgramRef, Style, Image,
    ''' SamplePict, the date and description columns, Color, SampleSize, TotPcs, OrigSampleReq,
    ''' SpecChart, Pattern and Remarks), because a missing column throws and ends the sheet at that
    ''' row. The string parameters are only copied into the header block of rows 4 and 5.
    ''' </summary>
    Public Sub SampleStatusReport(ByVal DS As DataSet, ByVal StrCompany As String, ByVal StrBuyer As String, ByVal StrGarment As String, ByVal StrMerchandiser As String, ByVal StrProgramRef As String, ByVal StrStyle As String, ByVal StrSeason As String, ByVal BoolWithFab As Boolean)
        Dim xmlpath As String
        Dim DSColor As New DataSet
        Dim ws As New WovenServ.WovenService
        ' The dataset is written to a fixed path before the first Try, so if C:\XmlData cannot be
        ' written the exception leaves this method before Excel is started. The same folder is
        ' used later for the temporary picture file.
        DS.WriteXml("C:\XmlData\CostingStatus.xml")
        ' A new Excel instance is started on each call and replaces whatever the shared fields
        ' held. The new workbook's active sheet is the one filled below, and renaming it changes
        ' only the tab caption.
        Xl = New Excel.Application
        XLWB = Xl.Workbooks.Add
        XLWS = XLWB.ActiveSheet
        XLWS.Name = "Costing Status Report"

        ' rs is the zero-based index of the output row (sheet row 8 + rs, serial rs + 1). rb walks
        ' the data rows, and rc walks the rows returned in Strfilter when colors are gathered for
        ' one SampNo.
        Dim rs, rb, rc As Integer
        Dim Strfilter() As System.Data.DataRow
        Dim StrColor As String
        Try
            ' The processing window opened here is closed in the second Try block, after the sheet
            ' has been built or the build has failed.
            Common.ShowProcessingWindow()
            XLWS.PageSetup.BottomMargin = 0.5
            XLWS.PageSetup.TopMargin = 0.5
            XLWS.PageSetup.LeftMargin = 1.0
            XLWS.PageSetup.RightMargin = 0.5
            XLWS.PageSetup.Orientation = Excel.XlPageOrientation.xlLandscape
            XLWS.PageSetup.PaperSize = 9
            ' Zoom must be False for FitToPagesWide and FitToPagesTall to take effect. With both
            ' set to 1, the whole report is scaled onto a single printed page however many rows it
            ' has.
            XLWS.PageSetup.Zoom = False
            XLWS.PageSetup.FitToPagesWide = 1
            XLWS.PageSetup.FitToPagesTall = 1
            ' Day, month and year are joined without zero padding, so single-digit days and months
            ' print as one digit. gblUserName is read as it stands from outside this method.
            XLWS.PageSetup.RightFooter = "Prepared by : " + Trim(gblUserName) + " Dated : " + Now.Day.ToString + "/" + Now.Month.ToString + "/" + Now.Year.ToString
            XLWS.Range(XLWS.Cells(1, 1), XLWS.Cells(1, 25)).Merge()
            With XLWS.Cells(1, 1)
                ' The time stamp is built the same way, with one Now() call for each part. The
                ' cell sits in row 1, which is merged across all 25 report columns.
                .Value = "Prepared On : " + Now().Day.ToString + "/" + Now().Month.ToString + "/" + Now().Year.ToString + "-" + Now().Hour.ToString + ":" + Now().Minute.ToString + ":" + Now().Second.ToString
                ' Alignments throughout are given as raw numeric Excel constants rather than named
                ' enum members, and the same three values recur in every block.
                .HorizontalAlignment = -4152
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
            End With

            ' Rows 3 and 6 are merged across the report width and left empty, as spacing around
            ' the header block.
            XLWS.Range(XLWS.Cells(3, 1), XLWS.Cells(3, 25)).Merge()
            XLWS.Range(XLWS.Cells(6, 1), XLWS.Cells(6, 25)).Merge()

            XLWS.Range(XLWS.Cells(2, 1), XLWS.Cells(2, 25)).Merge()
            With XLWS.Cells(2, 1)
                .Value = "Sample Status Report"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                ' The title's font size is taken from the field ColFabric. That field also serves
                ' as a column number and a column width elsewhere, so changing it moves a column
                ' and resizes this title together.
                .Font.Size = ColFabric
                .Font.Bold = True
            End With

            ' Rows 4 and 5 hold label and value pairs: a bold label, then the value passed in,
            ' some of them merged over a span of columns. Most of these cells take their font size
            ' from the field ColDest.
            XLWS.Range(XLWS.Cells(4, 1), XLWS.Cells(4, 3)).Merge()
            With XLWS.Cells(4, 1)
                .Value = "Company"
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                ' ColumnWidth applies to the entire column, not to the cell. This width is
                ' therefore replaced by later settings for the same column in row 7 and in the
                ' data rows, and the last assignment in each column is the one that shows.
                .ColumnWidth = 5
            End With

            XLWS.Range(XLWS.Cells(4, 4), XLWS.Cells(4, 6)).Merge()
            With XLWS.Cells(4, 4)
                .Value = StrCompany
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .WrapText = True
                .ColumnWidth = 5
            End With

            With XLWS.Cells(4, 7)

                .Value = "Buyer"
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With

            ' This merge ends at the column held by ColColor, so the span of the buyer value
            ' follows that field. The style value in row 5 uses the same span.
            XLWS.Range(XLWS.Cells(4, 8), XLWS.Cells(4, ColColor)).Merge()
            With XLWS.Cells(4, 8)
                .Value = StrBuyer
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .WrapText = True
                .ColumnWidth = 5
            End With

            With XLWS.Cells(4, ColFabric)
                .Value = "Garment"
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With


            ' The garment value spans from the column in ColPackType to column 16, and the season
            ' value in row 5 uses the same span.
            XLWS.Range(XLWS.Cells(4, ColPackType), XLWS.Cells(4, 16)).Merge()
            With XLWS.Cells(4, ColPackType)
                .Value = StrGarment
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .WrapText = True
                .ColumnWidth = 5
            End With

            With XLWS.Cells(4, 17)
                .Value = "Merchand."
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With

            ' Column 18 is left unused in row 4, between the merchandiser label in column 17 and
            ' its value merged over columns 19 to 21.
            XLWS.Range(XLWS.Cells(4, 19), XLWS.Cells(4, 21)).Merge()
            With XLWS.Cells(4, 19)
                .Value = StrMerchandiser
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .WrapText = True
                .ColumnWidth = 5
            End With

            XLWS.Range(XLWS.Cells(5, 1), XLWS.Cells(5, 3)).Merge()
            With XLWS.Cells(5, 1)
                .Value = "Program Ref"
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With

            XLWS.Range(XLWS.Cells(5, 4), XLWS.Cells(5, 6)).Merge()
            With XLWS.Cells(5, 4)
                .Value = StrProgramRef
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .WrapText = True
                .ColumnWidth = 5
            End With

            With XLWS.Cells(5, 7)
                .Value = "Style"
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With

            XLWS.Range(XLWS.Cells(5, 8), XLWS.Cells(5, ColColor)).Merge()
            With XLWS.Cells(5, 8)
                .Value = StrStyle
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .WrapText = True
                .ColumnWidth = 5
            End With

            With XLWS.Cells(5, ColFabric)
                .Value = "Season"
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With

            XLWS.Range(XLWS.Cells(5, ColPackType), XLWS.Cells(5, 16)).Merge()
            With XLWS.Cells(5, ColPackType)
                .Value = StrSeason
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With

            'Col Sl No
            With XLWS.Cells(7, 1)
                ' Row 7 holds the bordered column headings. The data loop writes the same 25
                ' columns in the same order from row 8 down, so a column added or moved here must
                ' also be changed in the loop.
                .Value = "Sl No"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
                .Borders.LineStyle = Excel.Constants.xlContinuous
            End With

            'Col Sampno
            With XLWS.Cells(7, 2)
                .Value = "Samp No"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 15
            End With

            'col buyer
            With XLWS.Cells(7, 3)
                .Value = "Buyer"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 15
            End With

            'col programpref
            With XLWS.Cells(7, 4)
                .Value = "Program Ref."
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With


            'colstyle
            With XLWS.Cells(7, 5)
                .Value = "Style No"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With

            'col style picture
            With XLWS.Cells(7, 6)
                .Value = "Style"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With

            With XLWS.Cells(7, 7)
                .Value = "CAD Recd Dt."
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With

            With XLWS.Cells(7, 8)
                .Value = "Original Sample ReceiptDt"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColPackType
            End With

            With XLWS.Cells(7, 9)
                .Value = "Fabric Description"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 15
            End With

            'col fabric origin
            With XLWS.Cells(7, ColDest)
                ' Between column 9 and column 14, the headings are placed by the fields ColDest,
                ' ColColor, ColFabric and ColPackType instead of literal numbers. The data loop
                ' uses the same fields for Fabric Origin, Factory and the two fabric dates, so
                ' headings and values stay paired whatever those fields hold.
                .Value = "Fabric Origin"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 15
            End With

            With XLWS.Cells(7, ColColor)
                .Value = "Fabric Factory"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 15
            End With

            With XLWS.Cells(7, ColFabric)
                .Value = "Fabric Recd TargetDt"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With

            With XLWS.Cells(7, ColPackType)
                .Value = "Fabric RecdDt."
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With


            'col sample sending date
            With XLWS.Cells(7, 14)
                .Value = "Sample Sending Date"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With

            'col wash
            With XLWS.Cells(7, 15)
                .Value = "Wash"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With

            'col style desc
            With XLWS.Cells(7, 16)
                .Value = "Style Description"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = 15
            End With

            'col emb desc
            With XLWS.Cells(7, 17)
                .Value = "Embroidery"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColFabric
            End With

            'col print desc
            With XLWS.Cells(7, 18)
                .Value = "Print Desc."
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColFabric
            End With

            'col color 
            With XLWS.Cells(7, 19)
                .Value = "Color"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With

            'col cont 1
            With XLWS.Cells(7, 20)
                .Value = "Cont 1"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With

            'col size
            With XLWS.Cells(7, 20)
                ' Cell (7, 20) received "Cont 1" from the block just above. This block writes the
                ' same cell again, so "Size" is the heading left in column 20.
                .Value = "Size"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With

            'col pcs

            With XLWS.Cells(7, 21)
                .Value = "Total Pcs"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With

            'col original sample
            With XLWS.Cells(7, 22)
                .Value = "Original Sample"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With

            'col spec  chart
            With XLWS.Cells(7, 23)
                .Value = "Spec Chart"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With

            'col pattern
            With XLWS.Cells(7, 24)
                .Value = "Pattern"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With

            'col Remarks
            With XLWS.Cells(7, 25)
                .Value = "Remarks"
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .Borders.LineStyle = Excel.Constants.xlContinuous
                .ColumnWidth = ColDest
            End With


            ' rs advances only when a row's SampNo differs from the row before it, and rows that
            ' repeat the previous SampNo are skipped entirely. For SampNo values A, A, B, the
            ' first A fills sheet row 8 with serial 1, the second A is skipped, and B fills row 9
            ' with serial 2. Table 0 therefore needs to be ordered by SampNo: the same SampNo in
            ' two separate runs gives two sheet rows.
            rs = 0
            For rb = 0 To DS.Tables(0).Rows.Count - 1
                If rb > 0 Then
                    If DS.Tables(0).Rows(rb - 1).Item("SampNo") = DS.Tables(0).Rows(rb).Item("SampNo") Then
                        ' GoTo Skip jumps to the label just before Next, so no cell is written for
                        ' this data row.
                        GoTo Skip
                    Else
                        rs = rs + 1
                    End If
                End If

                'Col Sl No
                With XLWS.Cells(8 + rs, 1)
                    ' The serial is rs + 1, so it counts sheet rows, not data rows.
                    .Value = rs + 1
                    .HorizontalAlignment = -4131
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .VerticalAlignment = -4108
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                End With


                'Col Sampno
                With XLWS.Cells(8 + rs, 2)
                    ' Each value is written as the raw field object from the data row. Only the
                    ' original-sample column is translated into text.
                    .Value = DS.Tables(0).Rows(rb).Item("Sampno")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    ' Width 6 here, and for Buyer below, replaces the width 15 given to these
                    ' columns in the heading row, because ColumnWidth is set per column.
                    .ColumnWidth = 6
                End With

                'col buyer
                With XLWS.Cells(8 + rs, 3)
                    .Value = DS.Tables(0).Rows(rb).Item("Buyer")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = 6
                End With

                'col programpref
                With XLWS.Cells(8 + rs, 4)
                    .Value = DS.Tables(0).Rows(rb).Item("ProgramRef")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                End With


                'colstyle
                With XLWS.Cells(8 + rs, 5)
                    .Value = DS.Tables(0).Rows(rb).Item("Style")
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                End With

                'col imag
                With XLWS.Cells(8 + rs, 6)
                    ' A picture is placed only when the Image field equals 1 and SamplePict holds
                    ' more than one byte. Otherwise the cell stays empty but is still bordered and
                    ' formatted below.
                    If DS.Tables(0).Rows(rb).Item("Image") = 1 Then
                        Dim photoByte() As Byte = CType(DS.Tables(0).Rows(rb).Item("SamplePict"), Byte())

                        If photoByte.Length > 1 Then
                            Dim photoStream As MemoryStream
                            Dim samplePhoto As System.Drawing.Image = Nothing

                            ' The bytes are decoded through a MemoryStream and written to a file,
                            ' because Shapes.AddPicture takes a file name rather than an image
                            ' object.
                            photoStream = New MemoryStream(photoByte)

                            Try
                                samplePhoto = System.Drawing.Image.FromStream(photoStream)
                                ' Every picture goes through the same file name, so any earlier
                                ' copy is deleted first. Pictures placed on earlier rows survive
                                ' the overwrite because each shape keeps its own copy in the
                                ' workbook.
                                If File.Exists("C:\XmlData\1.jpg") Then
                                    File.Delete("C:\XmlData\1.jpg")
                                End If
                                samplePhoto.Save("C:\XmlData\1.jpg")
                                ' LinkToFile is msoFalse and SaveWithDocument is msoTrue, so a
                                ' copy of the picture is kept in the workbook. The picture is
                                ' placed at the cell's left and top and takes the cell's width.
                                ' Its height is fixed at 50 points.
                                XLWS.Shapes.AddPicture("C:\XmlData\1.jpg", Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, XLWS.Range(XLWS.Cells(8 + rs, 6), XLWS.Cells(8 + rs, 6)).Left, XLWS.Range(XLWS.Cells(8 + rs, 6), XLWS.Cells(8 + rs, 6)).Top, XLWS.Range(XLWS.Cells(8 + rs, 6), XLWS.Cells(8 + rs, 6)).Width, 50)
                                ' The row is set to 50 points to match the fixed picture height,
                                ' so the picture does not run into the next row.
                                XLWS.Cells(8 + rs, 6).Cells.RowHeight = 50

                            Catch ex As Exception

                            Finally
                                ' This runs whether or not the picture was placed, and samplePhoto
                                ' stays Nothing when FromStream throws, hence the check. Because
                                ' the Catch above is empty, a picture that cannot be decoded,
                                ' saved or inserted leaves the cell blank and the loop goes on.
                                If samplePhoto IsNot Nothing Then samplePhoto.Dispose()
                                photoStream.Dispose()
                            End Try

                        End If
                    End If

                    ' These settings are applied after the picture step on every row, so the cell
                    ' is formatted whether or not it received a picture.
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest
                End With

                With XLWS.Cells(8 + rs, 7)
                    ' Date fields are written as whatever object the DataSet holds, with no
                    ' formatting applied here, so how they display is left to Excel's handling of
                    ' that value.
                    .Value = DS.Tables(0).Rows(rb).Item("CadRcdDate")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest
                End With

                'col original sample receipt date
                With XLWS.Cells(8 + rs, 8)
                    .Value = DS.Tables(0).Rows(rb).Item("OriginalSampleReceiptDate")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = 15
                End With

                'col fabric desc
                With XLWS.Cells(8 + rs, 9)
                    .Value = DS.Tables(0).Rows(rb).Item("FabricDescription")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = 15
                End With

                'col  Fabric Origin
                With XLWS.Cells(8 + rs, ColDest)
                    .Value = DS.Tables(0).Rows(rb).Item("FabricOrigin")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = 15
                End With

                'Col Factory
                With XLWS.Cells(8 + rs, ColColor)
                    .Value = DS.Tables(0).Rows(rb).Item("Factory")
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = 15
                End With

                'fabric recd target date
                With XLWS.Cells(8 + rs, ColFabric)
                    .Value = DS.Tables(0).Rows(rb).Item("FabricRcdTargetDate")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest
                End With

                'fabric recd Date
                With XLWS.Cells(8 + rs, ColPackType)
                    .Value = DS.Tables(0).Rows(rb).Item("FabricRcdDate")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest
                End With

                'col sample sending date
                With XLWS.Cells(8 + rs, 14)
                    .Value = DS.Tables(0).Rows(rb).Item("SampleSendingDate")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest
                End With

                'col wash
                With XLWS.Cells(8 + rs, 15)
                    .Value = DS.Tables(0).Rows(rb).Item("WashDesc")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest
                End With

                'col style desc
                With XLWS.Cells(8 + rs, 16)
                    .Value = DS.Tables(0).Rows(rb).Item("StyleDesc")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = 15
                End With


                'col emb desc
                With XLWS.Cells(8 + rs, 17)
                    .Value = DS.Tables(0).Rows(rb).Item("EmbroideryDesc")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColFabric
                End With

                'col print desc
                With XLWS.Cells(8 + rs, 18)
                    .Value = DS.Tables(0).Rows(rb).Item("PrintDesc")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColFabric
                End With

                'col Color
                StrColor = ""
                ' Colors are gathered with a DataTable.Select filter on the current SampNo text,
                ' which matches every row of table 0 with that SampNo, adjacent or not. Each Color
                ' is followed by a space, so the rows (S1, Red) and (S1, Blue) give "Red Blue " in
                ' column 19, with a trailing space.
                Strfilter = DS.Tables(0).Select("SampNo='" & DS.Tables(0).Rows(rb).Item("SampNo") & "'")
                For rc = 0 To Strfilter.Length - 1
                    StrColor = StrColor & Strfilter(rc).Item("Color") & " "
                Next

                With XLWS.Cells(8 + rs, 19)
                    .Value = StrColor
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest
                End With

                'col cont 1
                With XLWS.Cells(8 + rs, 20)
                    ' Column 20 is cleared here, and the next block writes SampleSize into the
                    ' same cell. The heading for this column was likewise overwritten with "Size".
                    .Value = ""
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest
                End With

                'col size
                With XLWS.Cells(8 + rs, 20)
                    .Value = DS.Tables(0).Rows(rb).Item("SampleSize")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest
                End With

                'col pcs

                With XLWS.Cells(8 + rs, 21)
                    .Value = DS.Tables(0).Rows(rb).Item("TotPcs")
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest

                End With

                'col originalsample
                With XLWS.Cells(8 + rs, 22)
                    ' OrigSampleReq is lower-cased before the test, so "Y" and "y" both give
                    ' "Available" and any other text gives "Not Available".
                    If LCase(DS.Tables(0).Rows(rb)("OrigSampleReq")) = "y" Then
                        .Value = "Available"

                    Else
                        .Value = "Not Available"

                    End If
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest

                End With

                'col spec  chart
                With XLWS.Cells(8 + rs, 23)
                    .Value = DS.Tables(0).Rows(rb).Item("SpecChart")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest
                End With

                'col pattern
                With XLWS.Cells(8 + rs, 24)
                    .Value = DS.Tables(0).Rows(rb).Item("Pattern")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest
                End With

                'col remarks

                With XLWS.Cells(8 + rs, 25)
                    ' Remarks ends the row at column 25, the last column covered by the merged
                    ' title rows.
                    .Value = DS.Tables(0).Rows(rb).Item("Remarks")
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4108
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlContinuous
                    .ColumnWidth = ColDest
                End With

Skip:

            Next
        Catch ex As Exception
            ' An exception ends the whole loop at the failing row and shows this message.
            ' Execution then falls through to the save steps, so the rows written before the
            ' failure are still saved and opened.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Sample Status Report Sheet Saving")
        End Try

        Try
            ' This sits outside the first Try, so the processing window is closed after a
            ' successful build and after a failed one alike. PleaseWait is passed as it stands.
            Common.CloseProcessingWindow(PleaseWait)
            ' GetSetting reads the CopyFolder value under section Path of the Mail entry in the
            ' Visual Basic registry settings, and falls back to HtmlFilePath_For_Write when none
            ' is stored. The first save always targets SampleStatusReport.Xls in that folder.
            xmlpath = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
            xmlpath = xmlpath + "\SampleStatusReport.Xls"
            XLWB.SaveAs(xmlpath)
        Catch exs As Exception
            ' Saving is tried once more under a name that carries the current time. If that also
            ' fails, the first save error, exs, is shown rather than the second.
            Try
                xmlpath = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
                ' The fallback name appends the current time as fourteen digits of year, month,
                ' day, hour, minute and second. Names therefore differ only between saves made in
                ' different seconds.
                xmlpath = xmlpath + "\SampleStatusReport" + Now.ToString("yyyyMMddHHmmss") + ".Xls"
                XLWB.SaveAs(xmlpath)
                ' This message is shown only after the second save succeeds, and it names the path
                ' that was actually used.
                MsgBox("File Already open in Same Name,Currently Stored in another File " & vbCrLf & vbCrLf & xmlpath, MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(exs.ToString, MsgBoxStyle.Information, "Sample Status Report Sheet Saving")
            End Try
        End Try
        Try
            ' The workbook is closed in this Excel instance before the saved file is handed to the
            ' shell, which opens it with the program associated with its extension. If both saves
            ' failed, xmlpath holds the fallback path that was never written, and Process.Start
            ' throws into the Catch below.
            XLWB.Close()
            Xl.Workbooks.Close()
            System.Diagnostics.Process.Start(xmlpath)
            ' DoEvents lets the form process pending messages while the shell launches the file.
            Application.DoEvents()

            ' Quit ends the Excel instance started at the top of this method. It runs only when
            ' every earlier step in this Try has succeeded.
            Xl.Quit()
            Xl = Nothing
            ' The collect, wait, collect sequence lets the runtime release the COM wrappers for
            ' the Excel objects. The first pass queues finalizers, the wait lets them run, and the
            ' second pass reclaims what they freed, which lets the Excel process end.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()
        Catch ex As Exception
            ' A failure while closing, opening or quitting is reported under this title. Any file
            ' already saved stays on disk.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Sample Status Report Sheet Opening...")
        End Try

    End Sub

End Class
