' Builds a printable Sample Status Report in a new Excel workbook through Office interop, using
' one row per sample from DS.Tables(0) and, when fabric lines are wanted, one row per fabric line
' from DS.Tables(1) matched on SampNo. The class fields Xl, XLWB and XLWS hold the application,
' workbook and sheet, and every step in the method works through them. The order is: write the
' DataSet to an XML file, create the workbook, work out the column chain, lay out header rows 1 to
' 7, and fill data from row 8 in one of two layouts chosen by BoolWithFab. Last, it saves to the
' copy folder, closes Excel and opens the saved file.
Option Strict Off
Option Explicit On
Imports Microsoft
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class Excel_Reports
    ''' <summary>
    ''' Both layouts compare each row's SampNo only with the row before it. DS.Tables(0) therefore
    ''' has to keep the rows of one sample next to each other. The string arguments are only printed
    ''' in the header block and do not filter the data.
    ''' </summary>
    Sub SampleStatusReport_New(ByVal DS As DataSet, ByVal StrCompany As String, ByVal StrBuyer As String, ByVal StrGarment As String, ByVal StrMerchandiser As String, ByVal StrProgramRef As String, ByVal StrStyle As String, ByVal StrSeason As String, ByVal BoolWithFab As Boolean)
        Dim DstFab As DataSet = New DataSet
        Dim RowArr As DataRow()
        Dim FabricOrigin As Integer
        Dim ArrI As Integer
        Dim NWovenSer As New WovenServ.WovenService
        Dim FabricOrigin1 As Integer = 0
        Dim FilePath As String
        ' Writes the whole DataSet to a fixed path, replacing any earlier copy. This runs before
        ' the Try, so if the folder is missing the exception leaves the method before Excel is
        ' started.
        DS.WriteXml("C:\XmlData\CostingStatus.xml")
        ' XLWS is the workbook's active sheet, which is the sheet renamed, filled, saved and
        ' closed by every later step.
        Xl = New Excel.Application
        XLWB = Xl.Workbooks.Add
        XLWS = XLWB.ActiveSheet
        XLWS.Name = "Costing Status Report"
        ' The room for the fabric columns in the chain below: 3 with fabric lines, 0 otherwise.
        Dim TempColCountry As Integer = 0
        If BoolWithFab = True Then
            TempColCountry = 3
        Else
            TempColCountry = 0
        End If

        Dim ColHalf, ColFull, ColFabTarget, ColFabRcd, ColSent, ColWash, ColStyleDesc, ColEmb, ColPrint, ColCont, ColCont1, ColSize, ColGSM, ColOriginalSample, ColSpecChrt, ColPattern, ColApprov, ColRmks As Integer
        ' ColHalf leaves TempColCountry columns from ColDest on for Composition, GSM and Position, and
        ' each column after it sits one to the right of the one before, so the chain keeps this order.
        ColHalf = ColDest + TempColCountry
        ColFull = ColHalf + 1
        ColFabTarget = ColFull + 1
        ColFabRcd = ColFabTarget + 1
        ColSent = ColFabRcd + 1
        ColWash = ColSent + 1
        ColStyleDesc = ColWash + 1
        ColEmb = ColStyleDesc + 1
        ColPrint = ColEmb + 1
        ColCont = ColPrint + 1
        ColCont1 = ColCont + 1
        ColSize = ColCont1 + 1
        ColGSM = ColSize + 1
        ColOriginalSample = ColGSM + 1
        ColSpecChrt = ColOriginalSample + 1
        ColPattern = ColSpecChrt + 1
        ColApprov = ColPattern + 1
        ColRmks = ColApprov + 1

        Dim StrArr(0) As String

        Try
            ' The processing window opens here and is closed at the start of the save block, which
            ' runs even when filling the sheet fails.
            Common.ShowProcessingWindow()

            XLWS.PageSetup.BottomMargin = 0.5
            XLWS.PageSetup.TopMargin = 0.5
            XLWS.PageSetup.LeftMargin = 1
            XLWS.PageSetup.RightMargin = 0.5
            XLWS.PageSetup.Orientation = Excel.XlPageOrientation.xlLandscape
            XLWS.PageSetup.PaperSize = Excel.XlPaperSize.xlPaperA4
            ' Zoom must be False for FitToPagesWide and FitToPagesTall to take effect. The whole
            ' report is then scaled onto one landscape A4 page, however many rows it has.
            XLWS.PageSetup.Zoom = False
            XLWS.PageSetup.FitToPagesWide = 1
            XLWS.PageSetup.FitToPagesTall = 1

            ' The day, month and year are joined without zero padding, so single-digit days and
            ' months print as one digit.
            XLWS.PageSetup.RightFooter = "Prepared by : " & Trim(gblUserName) & " Dated : " & Now.Day.ToString & "/" & Now.Month.ToString & "/" & Now.Year.ToString


            ' Rows 1, 2, 3 and 6 are each merged from column 1 to ColRmks, so these strips span
            ' the full report width in either layout. Row 1 carries the time of the run.
            XLWS.Range(XLWS.Cells(1, 1), XLWS.Cells(1, ColRmks)).Merge()
            XLWS.Cells(1, 1).Value = Now.Day.ToString & "/" & Now.Month.ToString & "/" & Now.Year.ToString & "-" & Now.Hour.ToString & ":" & Now.Minute.ToString & ":" & Now.Second.ToString
            XLWS.Cells(1, 1).HorizontalAlignment = Excel.Constants.xlRight
            XLWS.Cells(1, 1).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(1, 1).Font.Name = "Arial"
            XLWS.Cells(1, 1).Font.Size = 9
            XLWS.Cells(1, 1).Font.Bold = True

            XLWS.Range(XLWS.Cells(3, 1), XLWS.Cells(3, ColRmks)).Merge()

            XLWS.Range(XLWS.Cells(6, 1), XLWS.Cells(6, ColRmks)).Merge()
            XLWS.Range(XLWS.Cells(2, 1), XLWS.Cells(2, ColRmks)).Merge()
            XLWS.Cells(2, 1).Value = "Sample Status Report"
            XLWS.Cells(2, 1).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(2, 1).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(2, 1).Font.Name = "Arial"
            XLWS.Cells(2, 1).Font.Size = 14
            XLWS.Cells(2, 1).Font.Bold = True
            ' Width 5 is set on columns A through Y first. The widths set on row 7 further down
            ' override it, so those later settings must stay after this block.
            With XLWS.Range("A" & CStr(4), "Y" & CStr(4))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With
            ' Company and its value use fixed columns 1 to 7. The Buyer value stretches from
            ' column 9 to ColFull, so its merged width grows by three columns when fabric columns
            ' are on.
            XLWS.Range(XLWS.Cells(4, 1), XLWS.Cells(4, 2)).Merge()
            XLWS.Cells(4, 1).Value = "Company"

            XLWS.Range(XLWS.Cells(4, 3), XLWS.Cells(4, 7)).Merge()
            XLWS.Cells(4, 3).Value = StrCompany
            XLWS.Cells(4, 8).Value = "Buyer"

            XLWS.Range(XLWS.Cells(4, 9), XLWS.Cells(4, ColFull)).Merge()
            XLWS.Cells(4, 9).value = StrBuyer

            ' The Garment and Merchand. pairs are anchored to the chained column positions, so
            ' they shift right with the fabric columns instead of staying at fixed letters.
            XLWS.Cells(4, ColFabTarget).Value = "Garment"
            XLWS.Range(XLWS.Cells(4, ColFabRcd), XLWS.Cells(4, ColStyleDesc)).Merge()
            XLWS.Cells(4, ColFabRcd).Value = StrGarment
            XLWS.Cells(4, ColEmb).Value = "Merchand."
            XLWS.Range(XLWS.Cells(4, ColPrint), XLWS.Cells(4, ColGSM)).Merge()
            XLWS.Cells(4, ColPrint).Value = StrMerchandiser

            With XLWS.Range("A" & CStr(5), "Y" & CStr(5))
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With

            XLWS.Range(XLWS.Cells(5, 1), XLWS.Cells(5, 2)).Merge()
            XLWS.Cells(5, 1).Value = "Program Ref"

            XLWS.Range(XLWS.Cells(5, 3), XLWS.Cells(5, 7)).Merge()
            XLWS.Cells(5, 3).Value = StrProgramRef
            XLWS.Cells(5, 8).Value = "Style"

            XLWS.Range(XLWS.Cells(5, 9), XLWS.Cells(5, ColFull)).Merge()
            XLWS.Cells(5, 9).value = StrStyle

            ' Row 5 mirrors row 4 but has no fourth pair, so the cells from ColEmb to ColGSM stay
            ' empty on this row.
            XLWS.Cells(5, ColFabTarget).Value = "Season"
            XLWS.Range(XLWS.Cells(5, ColFabRcd), XLWS.Cells(5, ColStyleDesc)).Merge()
            XLWS.Cells(5, ColFabRcd).Value = StrSeason

            ' The bordered header band covers rows 6 and 7 out to column AB with fabric lines and
            ' to column Y without. These are the same spans bordered on the data rows below.
            If BoolWithFab = True Then
                With XLWS.Range("A" & CStr(6), "AB" & CStr(7))
                    .HorizontalAlignment = Excel.Constants.xlCenter
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = ColCountry
                    .Borders.LineStyle = 1
                End With
            Else
                With XLWS.Range("A" & CStr(6), "Y" & CStr(7))
                    .HorizontalAlignment = Excel.Constants.xlCenter
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = ColCountry
                    .Borders.LineStyle = 1
                End With
            End If
            ' Columns 1 to 9 are fixed. ColCountry, ColDest, ColColor and ColFabric head the
            ' fabric details, and the chain from ColHalf to ColRmks follows.
            XLWS.Cells(7, 1).Value = "Sl No"
            XLWS.Cells(7, 1).ColumnWidth = 5

            XLWS.Cells(7, 2).Value = "Samp No"
            XLWS.Cells(7, 3).Value = "Buyer"
            XLWS.Cells(7, 3).ColumnWidth = 15
            XLWS.Cells(7, 4).Value = "Program Ref."
            XLWS.Cells(7, 4).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 5).Value = "SampleType"
            XLWS.Cells(7, 5).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 6).Value = "Style No"
            XLWS.Cells(7, 7).Value = "Style"
            XLWS.Cells(7, 8).Value = "CAD Recd Dt."
            XLWS.Cells(7, 9).Value = "Original Sample ReceiptDt"
            XLWS.Cells(7, 9).ColumnWidth = ColFabric
            XLWS.Cells(7, ColCountry).Value = "Fabric Description"
            XLWS.Cells(7, ColCountry).ColumnWidth = 15
            XLWS.Cells(7, ColDest).Value = "Composition"
            XLWS.Cells(7, ColDest).ColumnWidth = 15
            XLWS.Cells(7, ColColor).Value = "GSM"
            XLWS.Cells(7, ColColor).ColumnWidth = 15

            XLWS.Cells(7, ColFabric).Value = "Position"
            XLWS.Cells(7, ColFabric).ColumnWidth = 15
            ' Without fabric lines ColHalf equals ColDest, so this header replaces "Composition"
            ' in the same cell. With fabric lines it sits three columns further right.
            XLWS.Cells(7, ColHalf).Value = "Fabric Origin"
            XLWS.Cells(7, ColHalf).ColumnWidth = 15

            XLWS.Cells(7, ColFull).Value = "Fabric Factory"
            XLWS.Cells(7, ColFull).ColumnWidth = 15
            XLWS.Cells(7, ColFabTarget).Value = "Fabric Recd TargetDt"
            XLWS.Cells(7, ColFabRcd).Value = "Fabric RecdDt."
            XLWS.Cells(7, ColSent).Value = "Sample Sending Date"
            XLWS.Cells(7, ColWash).Value = "Wash"
            XLWS.Cells(7, ColStyleDesc).Value = "Style Description"
            XLWS.Cells(7, ColStyleDesc).ColumnWidth = 15
            XLWS.Cells(7, ColEmb).Value = "Embroidery"
            XLWS.Cells(7, ColEmb).ColumnWidth = ColColor
            XLWS.Cells(7, ColPrint).Value = "Print Desc."
            XLWS.Cells(7, ColPrint).ColumnWidth = ColColor

            XLWS.Cells(7, ColCont).Value = "Color"
            XLWS.Cells(7, ColCont1).Value = "Cont 1"
            XLWS.Cells(7, ColSize).Value = "Size"
            XLWS.Cells(7, ColGSM).Value = "Total Pcs"
            XLWS.Cells(7, ColOriginalSample).Value = "Original Sample"
            XLWS.Cells(7, ColSpecChrt).Value = "Spec Chart"
            XLWS.Cells(7, ColPattern).Value = "Pattern"
            XLWS.Cells(7, ColApprov).Value = "Approved"
            XLWS.Cells(7, ColRmks).Value = "Remarks"

            XLWS.Cells(7, ColRmks).Font.Bold = True
            XLWS.Cells(7, ColRmks).Borders.LineStyle = 1
            XLWS.Cells(7, ColRmks).VerticalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, ColRmks).HorizontalAlignment = Excel.Constants.xlCenter

            Dim I As Integer
            Dim J As Integer

            I = 0
            J = 0
            ' Each pass handles one row of DS.Tables(0). Only the first row of each run of equal
            ' SampNo values is written; the others jump to the label at the end of their branch.
            For ArrI = 0 To DS.Tables(0).Rows.Count - 1
                If BoolWithFab = False Then
                    If ArrI > 0 Then
                        If DS.Tables(0).Rows(ArrI - 1).Item("SampNo") = DS.Tables(0).Rows(ArrI).Item("SampNo") Then
                            GoTo jump
                        Else
                            I = I + 1
                        End If
                    End If

                    ' Formatting covers columns A to Y, the narrower band used when fabric columns
                    ' are off.
                    With XLWS.Range("A" & CStr(8 + I), "Y" & CStr(8 + I))
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 8
                        .WrapText = True
                        .Borders.LineStyle = 1
                    End With

                    ' The serial number is I + 1, so it always equals the sheet row minus 7.
                    XLWS.Cells(8 + I, 1).Value = I + 1
                    XLWS.Cells(8 + I, 1).HorizontalAlignment = Excel.Constants.xlCenter
                    ' This layout shows SampleSno in the Samp No column, while the fabric layout
                    ' shows SampNo.
                    XLWS.Cells(8 + I, 2).Value = DS.Tables(0).Rows(ArrI).Item("SampleSno")
                    XLWS.Cells(8 + I, 2).HorizontalAlignment = Excel.Constants.xlCenter
                    XLWS.Cells(8 + I, 3).Value = DS.Tables(0).Rows(ArrI).Item("Buyer")
                    XLWS.Cells(8 + I, 4).Value = DS.Tables(0).Rows(ArrI).Item("ProgramRef")
                    XLWS.Cells(8 + I, 5).Value = DS.Tables(0).Rows(ArrI).Item("SampleType")
                    XLWS.Cells(8 + I, 6).Value = DS.Tables(0).Rows(ArrI).Item("Style")
                    ' A picture is placed only when the Image flag is 1 and SamplePict holds more
                    ' than one byte. The image is saved to a file named after ArrI, for example
                    ' C:\XmlData\3.jpg for ArrI 3, because AddPicture takes a path. Any decoding
                    ' or saving error is swallowed, and the row is then written without a picture.
                    If DS.Tables(0).Rows(ArrI).Item("Image") = 1 Then
                        Dim ImageData As Byte() = DS.Tables(0).Rows(ArrI).Item("SamplePict")

                        If ImageData.Length > 1 Then
                            Using ms As New IO.MemoryStream(ImageData)
                            Try
                                Using image As System.Drawing.Image = System.Drawing.Image.FromStream(ms)
                                If System.IO.File.Exists("C:\XmlData\" & Val(ArrI) & ".jpg") = True Then
                                    System.IO.File.Delete("C:\XmlData\" & Val(ArrI) & ".jpg")
                                End If
                                image.Save("C:\XmlData\" & Val(ArrI) & ".jpg")
                                ' LinkToFile is false and SaveWithDocument true, so the picture is
                                ' stored inside the workbook. It is placed over column 7 at
                                ' that column's width and 50 points high, and the row is raised to
                                ' 50 points to hold it.
                                XLWS.Shapes.AddPicture("C:\XmlData\" & Val(ArrI) & ".jpg", Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, CSng(XLWS.Range(XLWS.Cells(8 + I, 7), XLWS.Cells(8 + I, 7)).Left), CSng(XLWS.Range(XLWS.Cells(8 + I, 7), XLWS.Cells(8 + I, 7)).Top), CSng(XLWS.Range(XLWS.Cells(8 + I, 7), XLWS.Cells(8 + I, 7)).Width), 50)
                                XLWS.Cells(8 + I, 7).Cells.RowHeight = 50
                                End Using
                            Catch ex As Exception

                            End Try
                            End Using
                        End If
                    End If
                    XLWS.Cells(8 + I, 8).Value = DS.Tables(0).Rows(ArrI).Item("CadRcdDate")

                    XLWS.Cells(8 + I, 9).Value = DS.Tables(0).Rows(ArrI).Item("OriginalSampleReceiptDate")

                    ' In this layout the Fabric Origin value lands at ColHalf, which here is the
                    ' same column as ColDest.
                    XLWS.Cells(8 + I, ColCountry).Value = DS.Tables(0).Rows(ArrI).Item("FabricDescription")
                    XLWS.Cells(8 + I, ColHalf).Value = DS.Tables(0).Rows(ArrI).Item("FabricOrigin")
                    XLWS.Cells(8 + I, ColFull).Value = DS.Tables(0).Rows(ArrI).Item("Factory")
                    XLWS.Cells(8 + I, ColFabTarget).Value = DS.Tables(0).Rows(ArrI).Item("FabricRcdTargetDate")
                    XLWS.Cells(8 + I, ColFabRcd).Value = DS.Tables(0).Rows(ArrI).Item("FabricRcdDate")
                    XLWS.Cells(8 + I, ColSent).Value = DS.Tables(0).Rows(ArrI).Item("SampleSendingDate")
                    XLWS.Cells(8 + I, ColWash).Value = DS.Tables(0).Rows(ArrI).Item("WashDesc")
                    XLWS.Cells(8 + I, ColStyleDesc).Value = DS.Tables(0).Rows(ArrI).Item("StyleDesc")
                    XLWS.Cells(8 + I, ColEmb).Value = DS.Tables(0).Rows(ArrI).Item("EmbroideryDesc")
                    XLWS.Cells(8 + I, ColPrint).Value = DS.Tables(0).Rows(ArrI).Item("PrintDesc")

                    ' The Color cell lists the Color of every row in DS.Tables(0) with this
                    ' SampNo, each followed by a space. For two rows coloured Red and Navy it
                    ' reads "Red Navy ". Select searches the whole table, not just the adjacent
                    ' run.
                    Dim str As String = ""
                    Dim str1() As DataRow
                    str1 = DS.Tables(0).Select("SampNo='" & DS.Tables(0).Rows(ArrI).Item("SampNo") & "'")
                    Dim StrLoop As Integer

                    For StrLoop = 0 To str1.Length - 1
                        str = str & str1(StrLoop).Item("Color") & " "
                    Next
                    XLWS.Cells(8 + I, ColCont).Value = str
                    ' The Cont 1 column is written as an empty string in both layouts.
                    XLWS.Cells(8 + I, ColCont1).Value = ""
                    XLWS.Cells(8 + I, ColSize).Value = DS.Tables(0).Rows(ArrI).Item("SampleSize")
                    XLWS.Cells(8 + I, ColGSM).Value = DS.Tables(0).Rows(ArrI).Item("TotPcs")
                    XLWS.Cells(8 + I, ColGSM).HorizontalAlignment = Excel.Constants.xlRight
                    ' LCase makes the test case-insensitive: "Y" or "y" shows Available, and any
                    ' other text shows Not Available.
                    If LCase(DS.Tables(0).Rows(ArrI).Item("OrigSampleReq")) = "y" Then
                        XLWS.Cells(8 + I, ColOriginalSample).Value = "Available"
                    Else
                        XLWS.Cells(8 + I, ColOriginalSample).Value = "Not Available"
                    End If

                    XLWS.Cells(8 + I, ColSpecChrt).Value = DS.Tables(0).Rows(ArrI).Item("SpecChart")
                    XLWS.Cells(8 + I, ColPattern).Value = DS.Tables(0).Rows(ArrI).Item("Pattern")
                    XLWS.Cells(8 + I, ColApprov).Value = DS.Tables(0).Rows(ArrI).Item("Approved")

                    ' Remarks gets its own border and a 9-point font, one point larger than the
                    ' rest of the row, and wraps to fit.
                    XLWS.Cells(8 + I, ColRmks).Value = DS.Tables(0).Rows(ArrI).Item("Remarks")
                    XLWS.Cells(8 + I, ColRmks).Borders.LineStyle = 1
                    With XLWS.Cells(8 + I, ColRmks)
                        .Font.Name = "Arial"
                        .Font.Size = 9
                        .WrapText = True
                    End With
' Skipped rows with a repeated SampNo arrive here and go on to the next ArrI without writing
' anything.
jump:
                Else
                    If ArrI > 0 Then
                        If DS.Tables(0).Rows(ArrI - 1).Item("SampNo") = DS.Tables(0).Rows(ArrI).Item("SampNo") Then
                            GoTo jump1
                        Else
                            I = I + 1
                        End If
                    Else
                        I = I + 1
                    End If
                    I = I - 1

                    ' The fabric lines for this sample are the DS.Tables(1) rows with the same
                    ' SampNo. Each of them becomes one sheet row in the loop below.
                    If DS.Tables.Count > 1 Then
                        RowArr = DS.Tables(1).Select("SampNo='" & DS.Tables(0).Rows(ArrI).Item("SampNo") & "'")
                    End If

                    If BoolWithFab = True Then
                        ' Borders and fonts span A to AB here, three columns wider than the A to Y
                        ' band of the other layout.
                        With XLWS.Range("A" & CStr(8 + I), "AB" & CStr(8 + I))
                            .HorizontalAlignment = Excel.Constants.xlLeft
                            .VerticalAlignment = Excel.Constants.xlCenter
                            .Font.Name = "Arial"
                            .Font.Size = 8
                            .WrapText = True
                            .Borders.LineStyle = 1
                        End With
                    Else
                        With XLWS.Range("A" & CStr(8 + I), "Y" & CStr(8 + I))
                            .HorizontalAlignment = Excel.Constants.xlLeft
                            .VerticalAlignment = Excel.Constants.xlCenter
                            .Font.Name = "Arial"
                            .Font.Size = 8
                            .WrapText = True
                            .Borders.LineStyle = 1
                        End With
                    End If

                    ' J counts samples, so the serial numbers run 1, 2, 3 even when a sample takes
                    ' several sheet rows.
                    J = J + 1
                    XLWS.Cells(8 + I, 1).Value = J
                    XLWS.Cells(8 + I, 1).HorizontalAlignment = Excel.Constants.xlCenter
                    XLWS.Cells(8 + I, 2).Value = DS.Tables(0).Rows(ArrI).Item("Sampno")
                    XLWS.Cells(8 + I, 2).HorizontalAlignment = Excel.Constants.xlCenter
                    XLWS.Cells(8 + I, 3).Value = DS.Tables(0).Rows(ArrI).Item("Buyer")
                    XLWS.Cells(8 + I, 4).Value = DS.Tables(0).Rows(ArrI).Item("ProgramRef")
                    XLWS.Cells(8 + I, 5).Value = DS.Tables(0).Rows(ArrI).Item("SampleType")
                    XLWS.Cells(8 + I, 6).Value = DS.Tables(0).Rows(ArrI).Item("Style")
                    ' In this layout every picture goes through the one file C:\XmlData\1.jpg,
                    ' deleted and rewritten for each sample. With SaveWithDocument true,
                    ' AddPicture stores its own copy in the workbook, so the next sample
                    ' overwriting that file leaves earlier pictures intact.
                    If DS.Tables(0).Rows(ArrI).Item("Image") = 1 Then
                        Dim ImageData As Byte() = DS.Tables(0).Rows(ArrI).Item("SamplePict")
                        If ImageData.Length > 1 Then
                            Using ms As New IO.MemoryStream(ImageData)
                            Try
                                Using image As System.Drawing.Image = System.Drawing.Image.FromStream(ms)

                                If System.IO.File.Exists("C:\XmlData\1.jpg") = True Then
                                    System.IO.File.Delete("C:\XmlData\1.jpg")
                                End If
                                image.Save("C:\XmlData\1.jpg")
                                XLWS.Shapes.AddPicture("C:\XmlData\1.jpg", Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, CSng(XLWS.Range(XLWS.Cells(8 + I, 7), XLWS.Cells(8 + I, 7)).Left), CSng(XLWS.Range(XLWS.Cells(8 + I, 7), XLWS.Cells(8 + I, 7)).Top), CSng(XLWS.Range(XLWS.Cells(8 + I, 7), XLWS.Cells(8 + I, 7)).Width), 50)
                                XLWS.Cells(8 + I, 7).Cells.RowHeight = 50
                                End Using
                            Catch ex As Exception

                            End Try
                            End Using
                        End If
                    End If
                    XLWS.Cells(8 + I, 8).Value = DS.Tables(0).Rows(ArrI).Item("CadRcdDate")
                    XLWS.Cells(8 + I, 9).Value = DS.Tables(0).Rows(ArrI).Item("OriginalSampleReceiptDate")


                    ' ColCountry first gets the sample's FabricDescription. If the sample has
                    ' fabric lines, the first one overwrites it with its Fabric value, so the
                    ' description stays only for samples without fabric lines.
                    XLWS.Cells(8 + I, ColCountry).Value = DS.Tables(0).Rows(ArrI).Item("FabricDescription")
                    XLWS.Cells(8 + I, ColPrint).Value = DS.Tables(0).Rows(ArrI).Item("PrintDesc")
                    FabricOrigin1 = I
                    For FabricOrigin = 0 To RowArr.Length - 1
                        If BoolWithFab = True Then
                            With XLWS.Range("A" & CStr(8 + I), "AB" & CStr(8 + I))
                                .HorizontalAlignment = Excel.Constants.xlLeft
                                .VerticalAlignment = Excel.Constants.xlCenter
                                .Font.Name = "Arial"
                                .Font.Size = 8
                                .WrapText = True
                                .Borders.LineStyle = 1
                            End With
                        Else
                            With XLWS.Range("A" & CStr(8 + I), "Y" & CStr(8 + I))
                                .HorizontalAlignment = Excel.Constants.xlLeft
                                .VerticalAlignment = Excel.Constants.xlCenter
                                .Font.Name = "Arial"
                                .Font.Size = 8
                                .WrapText = True
                                .Borders.LineStyle = 1
                            End With
                        End If


                        ' The four fabric columns take Fabric, Composition, GSM and Position from
                        ' the matched DS.Tables(1) row, each on its own sheet row.
                        XLWS.Cells(8 + I, ColCountry).Value = RowArr(FabricOrigin)("Fabric")
                        XLWS.Cells(8 + I, ColDest).Value = RowArr(FabricOrigin)("Composition")
                        XLWS.Cells(8 + I, ColColor).Value = RowArr(FabricOrigin)("GSM")
                        XLWS.Cells(8 + I, ColFabric).Value = RowArr(FabricOrigin)("Position")
                        I = I + 1
                    Next


                    ' A sample without fabric lines keeps its one row, and its other details go on
                    ' its first row.
                    If RowArr.Length = 0 Then I = I + 1
                    ' Sample-level values go on FabricOrigin1, the first row of the sample. They
                    ' sit beside the first fabric line, and the later fabric rows leave these
                    ' columns empty.
                    XLWS.Cells(8 + FabricOrigin1, ColHalf).Value = DS.Tables(0).Rows(ArrI).Item("FabricOrigin")
                    XLWS.Cells(8 + FabricOrigin1, ColFull).Value = DS.Tables(0).Rows(ArrI).Item("Factory")
                    XLWS.Cells(8 + FabricOrigin1, ColFabTarget).Value = DS.Tables(0).Rows(ArrI).Item("FabricRcdTargetDate")
                    XLWS.Cells(8 + FabricOrigin1, ColFabRcd).Value = DS.Tables(0).Rows(ArrI).Item("FabricRcdDate")
                    XLWS.Cells(8 + FabricOrigin1, ColSent).Value = DS.Tables(0).Rows(ArrI).Item("SampleSendingDate")
                    XLWS.Cells(8 + FabricOrigin1, ColWash).Value = DS.Tables(0).Rows(ArrI).Item("WashDesc")
                    XLWS.Cells(8 + FabricOrigin1, ColStyleDesc).Value = DS.Tables(0).Rows(ArrI).Item("StyleDesc")
                    XLWS.Cells(8 + FabricOrigin1, ColEmb).Value = DS.Tables(0).Rows(ArrI).Item("EmbroideryDesc")

                    ' The colour list is built the same way as in the other layout, from every
                    ' DS.Tables(0) row with this SampNo.
                    Dim str As String = ""
                    Dim str1() As DataRow
                    str1 = DS.Tables(0).Select("SampNo='" & DS.Tables(0).Rows(ArrI).Item("SampNo") & "'")
                    Dim StrLoop As Integer

                    For StrLoop = 0 To str1.Length - 1
                        str = str & str1(StrLoop).Item("Color") & " "
                    Next
                    XLWS.Cells(8 + FabricOrigin1, ColCont).Value = str
                    XLWS.Cells(8 + FabricOrigin1, ColCont1).Value = ""
                    XLWS.Cells(8 + FabricOrigin1, ColSize).Value = DS.Tables(0).Rows(ArrI).Item("SampleSize")
                    XLWS.Cells(8 + FabricOrigin1, ColGSM).Value = DS.Tables(0).Rows(ArrI).Item("TotPcs")
                    XLWS.Cells(8 + FabricOrigin1, ColGSM).HorizontalAlignment = Excel.Constants.xlRight
                    If LCase(DS.Tables(0).Rows(ArrI).Item("OrigSampleReq")) = "y" Then
                        XLWS.Cells(8 + FabricOrigin1, ColOriginalSample).Value = "Available"
                    Else
                        XLWS.Cells(8 + FabricOrigin1, ColOriginalSample).Value = "Not Available"
                    End If

                    XLWS.Cells(8 + FabricOrigin1, ColSpecChrt).Value = DS.Tables(0).Rows(ArrI).Item("SpecChart")
                    XLWS.Cells(8 + FabricOrigin1, ColPattern).Value = DS.Tables(0).Rows(ArrI).Item("Pattern")
                    XLWS.Cells(8 + FabricOrigin1, ColApprov).Value = DS.Tables(0).Rows(ArrI).Item("Approved")

                    XLWS.Cells(8 + FabricOrigin1, ColRmks).Value = DS.Tables(0).Rows(ArrI).Item("Remarks")
                    XLWS.Cells(8 + FabricOrigin1, ColRmks).Font.Name = "Arial"
                    XLWS.Cells(8 + FabricOrigin1, ColRmks).Font.Size = 9
                    XLWS.Cells(8 + FabricOrigin1, ColRmks).WrapText = True
' A repeated SampNo lands here and goes on to the next ArrI, so fabric lines are written once per
' sample, not once per row.
jump1:

                End If
            Next


        Catch ex As Exception
            ' Any error while filling stops the loop and shows the exception text. The method
            ' still goes on to save whatever was written up to that point.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Sample Status Report Sheet Saving")
        End Try
        Try
            ' The processing window is closed before saving, so the message boxes below are not
            ' hidden behind it.
            Common.CloseProcessingWindow(PleaseWait)
            ' Reads CopyFolder from the Mail/Path settings section, falling back to
            ' HtmlFilePath_For_Write. The fixed file name means every run first tries the same file.
            FilePath = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write) & "\SampleStatusReport.Xls"
            XLWB.SaveAs(FilePath)
        Catch ex As Exception
            Try
                ' The fallback name appends the current time down to the second as fourteen
                ' digits. It therefore differs from the fixed name and from runs in earlier
                ' seconds, and the message shows the new path.
                FilePath = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write) & "\SampleStatusReport_" & Format(Now, "yyyyMMddHHmmss") & ".Xls"
                XLWB.SaveAs(FilePath)
                MsgBox("File Already open in Same Name,Currently Stored in another File " & vbNewLine & vbNewLine & FilePath, MsgBoxStyle.Information)
            Catch ex1 As Exception
                ' If the second save also fails, the error is shown, and FilePath still holds the
                ' name just tried when the opening step runs.
                MsgBox(ex1.ToString, MsgBoxStyle.Information, "Sample Status Report Sheet Saving")
            End Try

        End Try
        Try
            ' The workbook and Excel are closed before the file is opened. The two GC passes
            ' around WaitForPendingFinalizers let the interop wrappers release Excel so its
            ' process can end.
            XLWB.Close()
            Xl.Workbooks.Close()
            Xl.Quit()
            Xl = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()
            ' Process.Start opens the saved file with the program the system associates with its
            ' extension. Any error here is shown in a message box instead of being raised.
            Process.Start(FilePath)
            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Sample Status Report Sheet Opening...")
        End Try
    End Sub

End Class
