Imports Microsoft.Office.Core
Imports System.IO
Imports System.Math
Partial Public Class Excel_Reports
    ''' <summary>
    ''' Only DSNew.Tables(0) is read. The cost number, merchandiser, buyer, style, garment and
    ''' division captions each also control one data column: a non-blank caption leaves that column
    ''' empty in every row, because rows 4 and 5 already show it, and a blank caption lets each row
    ''' show its own value. BoolFabricWise switches between one row per record and one row per
    ''' fabric group. withBuyerPrice adds the buyer price column and the formatting past column R.
    ''' WithAmmend adds ten amendment columns. Nothing is returned; the result is the saved and
    ''' opened file.
    ''' </summary>
    Public Sub CostingStatusReport_New(ByVal DSNew As DataSet, ByVal StrCompanyCap As String, ByVal StrBuyerCap As String, ByVal StrSeasonCap As String, ByVal StrStyleCap As String, ByVal StrGarmentCap As String, ByVal StrDivisionCap As String, ByVal StrMerchendCap As String, ByVal StrCostNoCap As String, ByVal BoolFabricWise As Boolean, ByVal withBuyerPrice As Boolean, ByVal WithAmmend As Boolean)

        ' Column numbers of the five amendment pairs, each pair being a factory price and a buyer
        ' price. They are assigned only when WithAmmend is True and otherwise keep the Integer
        ' default of 0, and every read of them sits inside an If WithAmmend check.
        Dim Amend_1_1, Amend_1_2, Amend_2_1, Amend_2_2, Amend_3_1, Amend_3_2, Amend_4_1, Amend_4_2, Amend_5_1, Amend_5_2 As Integer
        Dim OutFileName As String
        ' Sheet column numbers shared by the row-7 headings and every data row, so changing one
        ' assignment moves both heading and data together. PFgc is only the right end of the
        ' bottom border and is not the same as ColPFgc, which ends the other borders.
        Dim ColApproved, ColApprovedBy, ColApprovedDt, ColPFgc, ColArrivedPrice_Buyer, PFgc, ColArrivedPrice_Factory, ColFG, ColBG, ColGroupFNTotal As Integer
        ' Number of extra sheet rows inserted so far for additional fabric groups. Every data cell
        ' goes to row 8 + iRow + WithAmmendCounter, so each increment pushes the current record's
        ' later blocks and all later records down by one. The counter only ever grows, and only in
        ' fabric-wise mode.
        Dim WithAmmendCounter As Integer
        ' True while the current record's own sheet row has not yet received a price block. The
        ' first block written for a record uses that row; each later block first adds one to
        ' WithAmmendCounter so it lands on a fresh row.
        Dim ValYes As Boolean
        Dim dsMain As New DataSet
        Dim ColGroup As Integer
        ' dsMain is pointed at the caller's DataSet object. The New DataSet from the declaration
        ' is discarded, no copy is made, and everything below reads DSNew's first table.
        dsMain = DSNew
        ' Dumps the whole DataSet as XML to a fixed folder before any Excel work starts. This call
        ' is outside every Try in the method, so if it throws (for example when the folder does
        ' not exist), the exception goes to the caller and no workbook is built. The same folder
        ' is reused for the per-row image files.
        dsMain.WriteXml("C:\XmlData\CostingStatus.xml")
        ' Holds one record's decoded picture at a time. The Using block disposes it once the
        ' picture has been placed on the sheet.
        Dim FedexImage As System.Drawing.Image

        ' Xl is assigned a new Excel.ApplicationClass on every call. It is quit and set to Nothing
        ' at the end of the method, after the workbook has been saved.
        Xl = New Excel.ApplicationClass
        '//Worksheet
        XLWB = Xl.Workbooks.Add
        ' The first sheet of the new workbook receives every write below; its Name becomes the tab
        ' label.
        XLWS = XLWB.ActiveSheet
        XLWS.Name = "Costing Status Report"
        '//Column Index
        WithAmmendCounter = 0
        ' The price block is four adjacent columns starting at ColColor: factory price, buyer
        ' price, profit percent and profit per piece. The buyer price column is reserved even when
        ' withBuyerPrice is False, so the profit columns never shift. PFgc starts one past the
        ' block and is moved to the last amendment column when amendments are on.
        ColArrivedPrice_Factory = ColColor
        ColArrivedPrice_Buyer = ColArrivedPrice_Factory + 1
        ColFG = ColArrivedPrice_Buyer + 1
        ColBG = ColFG + 1
        PFgc = ColBG + 1
        ' Column 17 holds the fabric group name in fabric-wise rows, and the status columns follow
        ' it. Traced through: ColGroupFNTotal is 18, ColApproved 19, ColApprovedBy 20,
        ' ColApprovedDt 21 and ColPFgc 22. With amendments, Amend_1_1 is 23 and Amend_5_2 is 32.
        ColGroup = 17

        ' Both branches assign identical numbers, so BoolFabricWise does not change the column
        ' layout. It only changes how the loop fills rows.
        If BoolFabricWise = True Then
            ColGroupFNTotal = ColGroup + 1
            ColApproved = ColGroupFNTotal + 1
            ColApprovedBy = ColApproved + 1
            ColApprovedDt = ColApprovedBy + 1
            ColPFgc = ColApprovedDt + 1
            If WithAmmend = True Then
                ' Amendment pairs sit directly after Confirm Status. Pair k's factory column is 21
                ' + 2k and its buyer column 22 + 2k; for example, pair 3 is columns 27 and 28.
                Amend_1_1 = ColPFgc + 1
                Amend_1_2 = Amend_1_1 + 1
                Amend_2_1 = Amend_1_2 + 1
                Amend_2_2 = Amend_2_1 + 1
                Amend_3_1 = Amend_2_2 + 1
                Amend_3_2 = Amend_3_1 + 1
                Amend_4_1 = Amend_3_2 + 1
                Amend_4_2 = Amend_4_1 + 1
                Amend_5_1 = Amend_4_2 + 1
                Amend_5_2 = Amend_5_1 + 1
                ' PFgc becomes 32 here, so the bottom border at the end reaches across the
                ' amendment columns as well.
                PFgc = Amend_5_2
            End If
        Else

            ' Same numbering as the fabric-wise branch: 18 to 22 for the status columns and 23 to
            ' 32 for amendments.
            ColGroupFNTotal = ColGroup + 1
            ColApproved = ColGroupFNTotal + 1
            ColApprovedBy = ColApproved + 1
            ColApprovedDt = ColApprovedBy + 1
            ColPFgc = ColApprovedDt + 1
            If WithAmmend = True Then
                Amend_1_1 = ColPFgc + 1
                Amend_1_2 = Amend_1_1 + 1
                Amend_2_1 = Amend_1_2 + 1
                Amend_2_2 = Amend_2_1 + 1
                Amend_3_1 = Amend_2_2 + 1
                Amend_3_2 = Amend_3_1 + 1
                Amend_4_1 = Amend_3_2 + 1
                Amend_4_2 = Amend_4_1 + 1
                Amend_5_1 = Amend_4_2 + 1
                Amend_5_2 = Amend_5_1 + 1
                PFgc = Amend_5_2
            End If
        End If

        ' All sheet building is inside this Try. An exception anywhere stops the remaining layout
        ' and rows and shows a message, and then the method still continues to save, close and
        ' open whatever was written.
        Try
            With XLWS.PageSetup
                .BottomMargin = 0.5
                .TopMargin = 0.5
                .LeftMargin = 1
                .RightMargin = 0.5
                .Orientation = Excel.XlPageOrientation.xlLandscape
                .PaperSize = Excel.XlPaperSize.xlPaperA4
                ' Excel uses FitToPagesWide and FitToPagesTall only when Zoom is False. Together
                ' they scale the whole printed area onto one landscape A4 page, however many rows
                ' the report has.
                .Zoom = False
                .FitToPagesWide = 1
                .FitToPagesTall = 1
                ' The footer date is assembled from day, month and year in day/month/year order
                ' without zero padding, whatever the machine's regional date format. gblUserName
                ' is trimmed before use.
                .RightFooter = "Prepared by : " & Trim(gblUserName) & " Dated : " & Now.Day.ToString & "/" & Now.Month.ToString & "/" & Now.Year.ToString
            End With
            '//Header
            XLWS.Range(XLWS.Cells(1, 1), XLWS.Cells(1, ColArrivedPrice_Factory)).Merge()
            ' Row 1 carries a generation timestamp in the same unpadded style, with hour, minute
            ' and second after a dash. Because this cell always holds a value, the sheet's used
            ' range starts at row 1, and the border code at the end relies on that.
            XLWS.Cells(1, 1).Value = Now.Day.ToString & "/" & Now.Month.ToString & "/" & Now.Year.ToString & "-" & Now.Hour.ToString & ":" & Now.Minute.ToString & ":" & Now.Second.ToString

            With XLWS.Cells(1, 1)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
            End With
            '//Extra blank rows inserted for a better look & not confuse with headings
            XLWS.Range(XLWS.Cells(3, 1), XLWS.Cells(3, ColArrivedPrice_Factory)).Merge()
            ' Rows 3 and 6 are merged blank spacer rows the same width as the title. When
            ' amendments are on, row 6 also takes the Amend-k headings further right.
            XLWS.Range(XLWS.Cells(6, 1), XLWS.Cells(6, ColArrivedPrice_Factory)).Merge()

            ' Row 2 holds the title, merged over the same width as row 1.
            XLWS.Range(XLWS.Cells(2, 1), XLWS.Cells(2, ColArrivedPrice_Factory)).Merge()
            XLWS.Cells(2, 1).Value = "Costing Status Report"
            With XLWS.Cells(2, 1)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .Font.Name = "Arial"
                .Font.Size = 15
                .Font.Bold = True
                ' This second alignment assignment replaces the xlLeft set a few lines above, so
                ' the title ends up centered.
                .HorizontalAlignment = Excel.Constants.xlCenter  '//Center Aligned
            End With

            ' Row 4 formatting is given by column letters A to R rather than by the computed
            ' column numbers, so any caption cell beyond R keeps Excel's default font. The same
            ' block is applied again after the values are written.
            With XLWS.Range("A" & 4, "R" & 4)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .Font.Bold = True
                .WrapText = True

            End With

            ' In row 4 each label takes one cell or a merged pair, with its value merged to the
            ' right: company in C:D and buyer in F:H. Season and Style are positioned relative to
            ' ColCountry and the price columns rather than fixed letters.
            XLWS.Range(XLWS.Cells(4, 1), XLWS.Cells(4, 2)).Merge()
            XLWS.Cells(4, 1).Value = "Company"

            XLWS.Range(XLWS.Cells(4, 3), XLWS.Cells(4, 4)).Merge()
            XLWS.Cells(4, 3).Value = StrCompanyCap

            XLWS.Cells(4, 5).Value = "Buyer"


            XLWS.Range(XLWS.Cells(4, 6), XLWS.Cells(4, 8)).Merge()
            XLWS.Cells(4, 6).Value = StrBuyerCap

            XLWS.Cells(4, 9).Value = "Season"


            ' The season value spans from ColCountry to the factory price column. The Style label
            ' then sits in the buyer price column, so these positions move if ColCountry or
            ' ColColor change.
            XLWS.Range(XLWS.Cells(4, ColCountry), XLWS.Cells(4, ColArrivedPrice_Factory)).Merge()
            XLWS.Cells(4, ColCountry).Value = StrSeasonCap

            XLWS.Cells(4, ColArrivedPrice_Buyer).Value = "Style"

            ' The style value is merged from the profit percent column through column 18, the With
            ' GSP column.
            XLWS.Range(XLWS.Cells(4, ColFG), XLWS.Cells(4, ColGroupFNTotal)).Merge()
            XLWS.Cells(4, ColFG).Value = StrStyleCap
            With XLWS.Range("A" & 4, "R" & 4)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColCountry
                .Font.Bold = True
                .WrapText = True

            End With

            ' Row 5 repeats row 4's pattern with garment, division, merchandiser and cost number
            ' in the same positions, so the two caption rows line up.
            XLWS.Range(XLWS.Cells(5, 1), XLWS.Cells(5, 2)).Merge()
            XLWS.Cells(5, 1).Value = "Garment"

            XLWS.Range(XLWS.Cells(5, 3), XLWS.Cells(5, 4)).Merge()
            XLWS.Cells(5, 3).Value = StrGarmentCap

            XLWS.Cells(5, 5).Value = "Division"


            XLWS.Range(XLWS.Cells(5, 6), XLWS.Cells(5, 8)).Merge()
            XLWS.Cells(5, 6).Value = StrDivisionCap

            XLWS.Cells(5, 9).Value = "Merchen"
            XLWS.Cells(5, 9).ColumnWidth = ColFabric


            XLWS.Range(XLWS.Cells(5, ColCountry), XLWS.Cells(5, ColArrivedPrice_Factory)).Merge()
            XLWS.Cells(5, ColCountry).Value = StrMerchendCap

            ' CostNo label and value take the same cells as Style and its value in the row above.
            XLWS.Cells(5, ColArrivedPrice_Buyer).Value = "CostNo"

            XLWS.Range(XLWS.Cells(5, ColFG), XLWS.Cells(5, ColGroupFNTotal)).Merge()
            XLWS.Cells(5, ColFG).Value = StrCostNoCap


            ' Row 7 is the heading row; data starts at row 8. The border block at the end starts
            ' at row 7 so the headings are boxed together with the data. Headings for columns 1 to
            ' 9 use fixed numbers, and the rest use the computed numbers so they match where the
            ' loop writes.
            With XLWS.Cells(7, 1)
                .Value = "Cost No"
                .ColumnWidth = 6
            End With

            With XLWS.Cells(7, 2)
                .Value = "Cost Dt"
            End With

            With XLWS.Cells(7, 3)
                .Value = "Style Pict"
            End With
            With XLWS.Cells(7, 4)
                .Value = "Merchandiser"
                .ColumnWidth = ColFabric
            End With
            With XLWS.Cells(7, 5)
                .Value = "Buyer"
                .ColumnWidth = 15
            End With
            With XLWS.Cells(7, 7)
                .Value = "Style"
                .ColumnWidth = 15
            End With
            With XLWS.Cells(7, 8)
                .Value = "Fabric"
                .ColumnWidth = 15
            End With
            With XLWS.Cells(7, 9)
                .Value = "Garment"
                .ColumnWidth = 15
            End With
            ' Division is headed in column 6, between Buyer and Style, matching the data loop,
            ' which writes division into column 6.
            With XLWS.Cells(7, 6)
                .Value = "Division"
                .ColumnWidth = 8
            End With
            ' Cost Size and Curr sit at ColCountry and ColDest. The loop writes CostSize and Curr
            ' to the same two columns, centered.
            With XLWS.Cells(7, ColCountry)
                .Value = "Cost Size"
                .ColumnWidth = 9
            End With
            With XLWS.Cells(7, ColDest)
                .Value = "Curr"
                .ColumnWidth = 6
            End With

            ' Column 18 receives the WithGSP field of each record, centered.
            With XLWS.Cells(7, ColGroupFNTotal)
                .Value = "With GSP"
                .ColumnWidth = 6

            End With
            ' Columns 19 to 21 carry the Approved, ApprovedBy and AppDt fields as they come from
            ' the DataSet.
            With XLWS.Cells(7, ColApproved)
                .Value = "Approved"
            End With
            With XLWS.Cells(7, ColApprovedBy)
                .Value = "Approved_By"
                .ColumnWidth = 15
            End With
            With XLWS.Cells(7, ColApprovedDt)
                .Value = "Approved_Dt"
                .ColumnWidth = ColColor
            End With
            ' Column 22 shows the confirm status after the loop has mapped it to Yes, No or
            ' PipeLine.
            With XLWS.Cells(7, ColPFgc)
                .Value = "Confirm Status"
                .ColumnWidth = ColColor
            End With


            ' Column 17 is headed only in fabric-wise mode, the only mode in which the loop puts
            ' group names there.
            If BoolFabricWise = True Then
                With XLWS.Cells(7, 17)
                    .Value = "Fabric"
                End With
            End If
            ' Price block headings. The buyer price heading is skipped when withBuyerPrice is
            ' False, and the loop then leaves that column empty too. The profit columns are still
            ' calculated from the buyer price held in the data.
            With XLWS.Cells(7, ColArrivedPrice_Factory)
                .Value = "Factory Price"
            End With
            If withBuyerPrice = True Then
                With XLWS.Cells(7, ColArrivedPrice_Buyer)
                    .Value = "Buyer Price"
                End With
            End If
            ' Profit % and Profit/Per pc. are filled by the loop as values computed from the two
            ' prices, not as Excel formulas.
            With XLWS.Cells(7, ColFG)
                .Value = "Profit %"
            End With
            With XLWS.Cells(7, ColBG)
                .Value = "Profit/Per pc."
            End With

            '---------------------------Extra Amendment fields---------------------------
            If WithAmmend = True Then
                ' Each amendment pair gets a merged Amend-k heading on row 6 over its two columns,
                ' with Factory Price and Buyer Price on row 7 below. This gives a two-level header
                ' across columns 23 to 32.
                XLWS.Range(XLWS.Cells(6, Amend_1_1), XLWS.Cells(6, Amend_1_2)).Merge()
                With XLWS.Range(XLWS.Cells(6, Amend_1_1), XLWS.Cells(6, Amend_1_2))
                    .Value = "Amend-1"
                End With
                With XLWS.Cells(7, Amend_1_1)
                    .Value = "Factory Price"
                End With
                With XLWS.Cells(7, Amend_1_2)
                    .Value = "Buyer Price"
                End With

                XLWS.Range(XLWS.Cells(6, Amend_2_1), XLWS.Cells(6, Amend_2_2)).Merge()
                With XLWS.Range(XLWS.Cells(6, Amend_2_1), XLWS.Cells(6, Amend_2_2))
                    .Value = "Amend-2"
                End With
                With XLWS.Cells(7, Amend_2_1)
                    .Value = "Factory Price"
                End With
                With XLWS.Cells(7, Amend_2_2)
                    .Value = "Buyer Price"
                End With

                XLWS.Range(XLWS.Cells(6, Amend_3_1), XLWS.Cells(6, Amend_3_2)).Merge()
                With XLWS.Range(XLWS.Cells(6, Amend_3_1), XLWS.Cells(6, Amend_3_2))
                    .Value = "Amend-3"
                End With
                With XLWS.Cells(7, Amend_3_1)
                    .Value = "Factory Price"
                End With
                With XLWS.Cells(7, Amend_3_2)
                    .Value = "Buyer Price"
                End With

                XLWS.Range(XLWS.Cells(6, Amend_4_1), XLWS.Cells(6, Amend_4_2)).Merge()
                With XLWS.Range(XLWS.Cells(6, Amend_4_1), XLWS.Cells(6, Amend_4_2))
                    .Value = "Amend-4"
                End With
                With XLWS.Cells(7, Amend_4_1)
                    .Value = "Factory Price"
                End With
                With XLWS.Cells(7, Amend_4_2)
                    .Value = "Buyer Price"
                End With

                XLWS.Range(XLWS.Cells(6, Amend_5_1), XLWS.Cells(6, Amend_5_2)).Merge()
                With XLWS.Range(XLWS.Cells(6, Amend_5_1), XLWS.Cells(6, Amend_5_2))
                    .Value = "Amend-5"
                End With
                With XLWS.Cells(7, Amend_5_1)
                    .Value = "Factory Price"
                End With
                With XLWS.Cells(7, Amend_5_2)
                    .Value = "Buyer Price"
                End With
            End If
            '------------------------------------------------------------------------------------
            For iRow As Integer = 0 To dsMain.Tables(0).Rows.Count - 1

                ' A record's first sheet row is 8 + iRow + WithAmmendCounter; for example, the
                ' third record (iRow 2) after one inserted group row lands on row 11. Only this
                ' first row gets the 8-point Arial, left-aligned, wrapped format; inserted group
                ' rows do not get it.
                With XLWS.Range("A" & 8 + iRow + WithAmmendCounter, "R" & 8 + iRow + WithAmmendCounter)
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                End With

                ' When buyer prices are shown, the same format is applied further right. The last
                ' of these three ranges, S to AG, contains the other two.
                If withBuyerPrice = True Then
                    With XLWS.Range("S" & 8 + iRow + WithAmmendCounter, "S" & 8 + iRow + WithAmmendCounter)
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 8
                        .WrapText = True
                    End With
                End If

                If withBuyerPrice = True Then
                    With XLWS.Range("S" & 8 + iRow + WithAmmendCounter, "V" & 8 + iRow + WithAmmendCounter)
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 8
                        .WrapText = True
                    End With
                End If


                If withBuyerPrice = True Then
                    With XLWS.Range("S" & 8 + iRow + WithAmmendCounter, "AG" & 8 + iRow + WithAmmendCounter)
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 8
                        .WrapText = True
                    End With
                End If

                '-----------------------------------------ColumnWise CellValues-------------------------------------
                With XLWS.Cells(8 + iRow + WithAmmendCounter, 1)
                    ' Cost number is written only when its caption is blank, and the same applies
                    ' to merchandiser, buyer, style, garment and division below. With a caption
                    ' the cell gets an empty string instead.
                    If Trim(StrCostNoCap) = "" Then
                        .Value = dsMain.Tables(0).Rows(iRow).Item("CostNo")
                    Else
                        .Value = ""
                    End If
                    .HorizontalAlignment = Excel.Constants.xlCenter
                End With

                ' Cost date and, below, fabric are always written straight from the DataSet, with
                ' no caption check.
                With XLWS.Cells(8 + iRow + WithAmmendCounter, 2)
                    .Value = dsMain.Tables(0).Rows(iRow).Item("CostDt")
                End With

                With XLWS.Cells(8 + iRow + WithAmmendCounter, 3)

                    ' A picture is attempted only when the Image field equals 1. The row then gets
                    ' height 50 if ImageData has more than one byte and 12.75 otherwise. For any
                    ' other Image value the row height is left untouched.
                    If dsMain.Tables(0).Rows(iRow).Item("Image") = 1 Then
                        Dim strImage As Byte()
                        ' ImageData is assigned directly to a Byte array, so for records with
                        ' Image = 1 the field has to hold bytes.
                        strImage = dsMain.Tables(0).Rows(iRow).Item("ImageData")
                        If strImage.Length > 1 Then
                            Using stream As New MemoryStream(strImage)
                            ' Decoding, saving and inserting the picture share this Try. Its empty
                            ' Catch means a bad image just leaves the cell without a picture,
                            ' while the row and the rest of the report continue.
                            Try
                                FedexImage = System.Drawing.Image.FromStream(stream)
                                Using FedexImage
                                ' The picture goes through a file because Shapes.AddPicture takes
                                ' a file name. Files are named by record index (record 0 uses
                                ' 0.jpg), so every run reuses the same names; a file left from an
                                ' earlier run is deleted before saving.
                                If System.IO.File.Exists("C:\XmlData\" & Val(iRow) & ".jpg") = True Then
                                    System.IO.File.Delete("C:\XmlData\" & Val(iRow) & ".jpg")
                                End If
                                ' Writes the decoded image to the path that AddPicture reads just
                                ' below.
                                FedexImage.Save("C:\XmlData\" & Val(iRow) & ".jpg")

                                ' LinkToFile is msoFalse and SaveWithDocument msoTrue, so the picture
                                ' is saved inside the workbook. It is placed at the top-left of column C,
                                ' given the cell's width and a height of 50 points to match the
                                ' row height set below.
                                XLWS.Shapes.AddPicture("C:\XmlData\" & Val(iRow) & ".jpg", MsoTriState.msoFalse, MsoTriState.msoTrue, CSng(XLWS.Range(XLWS.Cells(8 + iRow + WithAmmendCounter, 3), XLWS.Cells(8 + iRow + WithAmmendCounter, 3)).Left), CSng(XLWS.Range(XLWS.Cells(8 + iRow + WithAmmendCounter, 3), XLWS.Cells(8 + iRow + WithAmmendCounter, 3)).Top), CSng(XLWS.Range(XLWS.Cells(8 + iRow + WithAmmendCounter, 3), XLWS.Cells(8 + iRow + WithAmmendCounter, 3)).Width), 50)
                                End Using

                            Catch ex As Exception

                            End Try
                            End Using
                            ' Height 50 matches the picture height passed to AddPicture. It is set
                            ' after the Using block, so a row whose picture failed in the Catch is
                            ' still tall.
                            XLWS.Cells(8 + iRow + WithAmmendCounter, 3).Cells.RowHeight = 50

                        Else
                            ' Image data of one byte or fewer counts as no picture and gets a
                            ' normal short row.
                            XLWS.Cells(8 + iRow + WithAmmendCounter, 3).Cells.RowHeight = 12.75
                        End If

                    End If
                    .ColumnWidth = ColCountry
                End With

                With XLWS.Cells(8 + iRow + WithAmmendCounter, 4)
                    ' The merchandiser column is blanked when StrMerchendCap is set, because row 5
                    ' shows the merchandiser once for the whole report.
                    If Trim(StrMerchendCap) = "" Then
                        .Value = dsMain.Tables(0).Rows(iRow).Item("Merchant")
                    Else
                        .Value = ""
                    End If
                End With

                With XLWS.Cells(8 + iRow + WithAmmendCounter, 5)
                    If Trim(StrBuyerCap) = "" Then
                        .Value = dsMain.Tables(0).Rows(iRow).Item("Buyer")
                    Else
                        .Value = ""
                    End If
                End With

                With XLWS.Cells(8 + iRow + WithAmmendCounter, 7)
                    If Trim(StrStyleCap) = "" Then
                        .Value = dsMain.Tables(0).Rows(iRow).Item("Style")
                    Else
                        .Value = ""
                    End If
                End With

                With XLWS.Cells(8 + iRow + WithAmmendCounter, 8)
                    .Value = dsMain.Tables(0).Rows(iRow).Item("Fabric")
                End With

                With XLWS.Cells(8 + iRow + WithAmmendCounter, 9)
                    If Trim(StrGarmentCap) = "" Then
                        .Value = dsMain.Tables(0).Rows(iRow).Item("Garment")
                    Else
                        .Value = ""
                    End If
                End With
                ' Division goes into column 6, written after the other fixed columns; only the
                ' cell address matters, not the order of writing.
                With XLWS.Cells(8 + iRow + WithAmmendCounter, 6)
                    If Trim(StrDivisionCap) = "" Then
                        .Value = dsMain.Tables(0).Rows(iRow).Item("Division")
                    Else
                        .Value = ""
                    End If
                End With
                ' Cost size, currency, With GSP, the approval fields and confirm status are
                ' written only on the record's first row. Inserted group rows do not repeat them.
                With XLWS.Cells(8 + iRow + WithAmmendCounter, ColCountry)
                    .Value = dsMain.Tables(0).Rows(iRow).Item("CostSize")
                    .HorizontalAlignment = Excel.Constants.xlCenter
                End With
                With XLWS.Cells(8 + iRow + WithAmmendCounter, ColDest)
                    .Value = dsMain.Tables(0).Rows(iRow).Item("Curr")
                    .HorizontalAlignment = Excel.Constants.xlCenter
                End With
                With XLWS.Cells(8 + iRow + WithAmmendCounter, ColGroupFNTotal)
                    .Value = dsMain.Tables(0).Rows(iRow).Item("WithGSP")
                    .HorizontalAlignment = Excel.Constants.xlCenter
                End With

                With XLWS.Cells(8 + iRow + WithAmmendCounter, ColApproved)
                    .Value = dsMain.Tables(0).Rows(iRow).Item("Approved")
                    .HorizontalAlignment = Excel.Constants.xlCenter
                End With

                With XLWS.Cells(8 + iRow + WithAmmendCounter, ColApprovedBy)
                    .Value = dsMain.Tables(0).Rows(iRow).Item("ApprovedBy")
                End With


                With XLWS.Cells(8 + iRow + WithAmmendCounter, ColApprovedDt)
                    .Value = dsMain.Tables(0).Rows(iRow).Item("AppDt")
                End With

                With XLWS.Cells(8 + iRow + WithAmmendCounter, ColPFgc)
                    ' Confirm status is compared in lower case: y becomes Yes, n becomes No, and
                    ' any other value, including an empty string, is shown as PipeLine.
                    If LCase(dsMain.Tables(0).Rows(iRow).Item("ConfirmStatus")) = "y" Then

                        .Value = "Yes"
                    ElseIf LCase(dsMain.Tables(0).Rows(iRow).Item("ConfirmStatus")) = "n" Then

                        .Value = "No"
                    Else
                        .Value = "PipeLine"
                    End If
                    .HorizontalAlignment = Excel.Constants.xlCenter
                End With

                ' Reset for every record, so each record's first price block reuses its own row.
                ' In fabric-wise mode a record can get up to five blocks: the confirmed group
                ' first, then groups 1 to 4 in order, skipping the confirmed group and any group
                ' whose total is not positive.
                ValYes = True
                If BoolFabricWise = True Then
                    ' A positive CNFGroup marks the confirmed group. Its block uses the
                    ' record-level ArrivedPrice_Factory and ArrivedPrice_Buyer fields in bold, not
                    ' the per-group FG/BG fields. When CNFGroup is 0 this block is skipped and the
                    ' first qualifying group block takes the record's own row.
                    If dsMain.Tables(0).Rows(iRow).Item("CNFGroup") > 0 Then
                        If ValYes = False Then
                            WithAmmendCounter += 1
                            If withBuyerPrice = True Then
                                With XLWS.Range("S" & 8 + iRow + WithAmmendCounter, "AG" & 8 + iRow + WithAmmendCounter)
                                    .HorizontalAlignment = Excel.Constants.xlRight
                                    .VerticalAlignment = Excel.Constants.xlCenter
                                    .Font.Name = "Arial"
                                    .Font.Size = 8
                                    .Font.Bold = True
                                    .WrapText = True
                                End With
                            End If

                            XLWS.Range(XLWS.Cells(8 + iRow + WithAmmendCounter, 1), XLWS.Cells(8 + iRow + WithAmmendCounter, 16)).Merge()
                        End If

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, 17)
                            ' The group name field is found by appending the number; for example,
                            ' CNFGroup 2 reads the field Group2. The DataSet therefore needs a
                            ' GroupN column for every CNFGroup value that occurs.
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Group" & dsMain.Tables(0).Rows(iRow).Item("CNFGroup"))
                        End With
                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColArrivedPrice_Factory)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Factory")
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .Font.Bold = True
                        End With


                        If withBuyerPrice = True Then
                            With XLWS.Cells(8 + iRow + WithAmmendCounter, ColArrivedPrice_Buyer)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Buyer")
                                .HorizontalAlignment = Excel.Constants.xlRight
                                .Font.Bold = True
                            End With
                        End If

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColFG)
                            ' Profit percent is the margin over the buyer price, rounded to 2
                            ' places: buyer 12.50 and factory 10 give (12.50 - 10) / 12.50 * 100 =
                            ' 20.00. A buyer price that Val reads as zero or negative gives 0,
                            ' which also avoids dividing by zero. The result is computed even when
                            ' withBuyerPrice is False.
                            If Val(dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Buyer")) > 0 Then
                                .Value = Round(((dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Buyer") - dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Factory")) / dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Buyer")) * 100, 2)
                            Else
                                .Value = 0
                            End If
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .Font.Bold = True
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColBG)
                            If Val(dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Buyer")) > 0 Then
                                ' Profit per piece is the plain difference rounded to 2 places,
                                ' 2.50 in the example above. The same buyer-price guard applies,
                                ' so a factory price with no buyer price shows 0 rather than a
                                ' loss.
                                .Value = Round(dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Buyer") - dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Factory"), 2)
                            Else
                                .Value = 0
                            End If
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .Font.Bold = True
                        End With


                        ' On the confirmed row the five pairs come from the Amend1 fields, with
                        ' suffix k going to pair k; for example, Amend1FPrice3 and Amend1BPrice3
                        ' fill columns 27 and 28. Group N rows below read the AmendN+1 fields in
                        ' the same pattern, so group 4 reads Amend5.
                        If WithAmmend = True Then
                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_1_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend1FPrice1")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_1_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend1BPrice1")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_2_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend1FPrice2")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_2_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend1BPrice2")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_3_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend1FPrice3")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_3_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend1BPrice3")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_4_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend1FPrice4")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_4_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend1BPrice4")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_5_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend1FPrice5")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_5_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend1BPrice5")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With
                        End If
                        ' From here on, every further group block for this record opens a new
                        ' sheet row.
                        ValYes = False
                    End If

                    ' Group 1 gets a row when it is not the confirmed group and Group1_FNTotal is
                    ' positive. Example: with CNFGroup 2, Group1_FNTotal and Group3_FNTotal
                    ' positive and Group4_FNTotal zero, the confirmed block goes on row r, group 1
                    ' on r + 1 and group 3 on r + 2, group 2 is skipped, and WithAmmendCounter
                    ' ends two higher.
                    If Val(dsMain.Tables(0).Rows(iRow).Item("CNFGroup")) <> 1 And Val(dsMain.Tables(0).Rows(iRow).Item("Group1_FNTotal")) > 0 Then
                        If ValYes = False Then
                            ' The counter is raised before writing, so this block and all later
                            ' records move down one row. If ValYes is still True (CNFGroup 0 and
                            ' this is the first qualifying group), the block fills the record's
                            ' own row instead.
                            WithAmmendCounter += 1
                            ' Columns 1 to 16 of the inserted row are merged into one blank cell,
                            ' so record-level fields are not repeated and the group row shows only
                            ' column 17 onward.
                            XLWS.Range(XLWS.Cells(8 + iRow + WithAmmendCounter, 1), XLWS.Cells(8 + iRow + WithAmmendCounter, 16)).Merge()
                        End If
                        With XLWS.Cells(8 + iRow + WithAmmendCounter, 17)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Group1")
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColArrivedPrice_Factory)
                            ' Group rows take their prices from the same record's FGn and BGn
                            ' fields (FG1 and BG1 here) and write them without bold; the profit
                            ' cells below are bold, as on the confirmed row.
                            .Value = dsMain.Tables(0).Rows(iRow).Item("FG1")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        If withBuyerPrice = True Then
                            With XLWS.Cells(8 + iRow + WithAmmendCounter, ColArrivedPrice_Buyer)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("BG1")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With
                        End If

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColFG)

                            If Val(dsMain.Tables(0).Rows(iRow).Item("BG1")) > 0 Then
                                ' Same margin rule applied to the group's own prices: BG1 20 and
                                ' FG1 15 give 25.00 percent and 5.00 per piece. If BG1 is not
                                ' positive, both cells are 0.
                                .Value = Round(((dsMain.Tables(0).Rows(iRow).Item("BG1") - dsMain.Tables(0).Rows(iRow).Item("FG1")) / dsMain.Tables(0).Rows(iRow).Item("BG1")) * 100, 2)
                            Else
                                .Value = 0
                            End If
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .Font.Bold = True
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColBG)
                            If Val(dsMain.Tables(0).Rows(iRow).Item("BG1")) > 0 Then
                                .Value = Round(dsMain.Tables(0).Rows(iRow).Item("BG1") - dsMain.Tables(0).Rows(iRow).Item("FG1"), 2)
                            Else
                                .Value = 0
                            End If
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .Font.Bold = True
                        End With

                        ' Group 1 rows fill the same five amendment pairs from the Amend2 fields.
                        If WithAmmend = True Then
                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_1_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend2FPrice1")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_1_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend2BPrice1")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_2_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend2FPrice2")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_2_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend2BPrice2")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_3_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend2FPrice3")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_3_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend2BPrice3")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_4_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend2FPrice4")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_4_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend2BPrice4")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_5_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend2FPrice5")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_5_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend2BPrice5")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With
                        End If
                        ValYes = False
                    End If

                    ' Group 2 follows the group 1 rules using Group2_FNTotal, Group2, FG2, BG2 and
                    ' the Amend3 fields, and is skipped when 2 is the confirmed group.
                    If Val(dsMain.Tables(0).Rows(iRow).Item("CNFGroup")) <> 2 And Val(dsMain.Tables(0).Rows(iRow).Item("Group2_FNTotal")) > 0 Then
                        If ValYes = False Then
                            WithAmmendCounter += 1
                            XLWS.Range(XLWS.Cells(8 + iRow + WithAmmendCounter, 1), XLWS.Cells(8 + iRow + WithAmmendCounter, 16)).Merge()
                        End If
                        With XLWS.Cells(8 + iRow + WithAmmendCounter, 17)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Group2")
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColArrivedPrice_Factory)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("FG2")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        If withBuyerPrice = True Then
                            With XLWS.Cells(8 + iRow + WithAmmendCounter, ColArrivedPrice_Buyer)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("BG2")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With
                        End If

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColFG)
                            If Val(dsMain.Tables(0).Rows(iRow).Item("BG2")) > 0 Then
                                .Value = Round(((dsMain.Tables(0).Rows(iRow).Item("BG2") - dsMain.Tables(0).Rows(iRow).Item("FG2")) / dsMain.Tables(0).Rows(iRow).Item("BG2")) * 100, 2)
                            Else
                                .Value = 0
                            End If
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .Font.Bold = True
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColBG)
                            If Val(dsMain.Tables(0).Rows(iRow).Item("BG2")) > 0 Then
                                .Value = Round(dsMain.Tables(0).Rows(iRow).Item("BG2") - dsMain.Tables(0).Rows(iRow).Item("FG2"), 2)
                            Else
                                .Value = 0
                            End If
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .Font.Bold = True
                        End With


                        If WithAmmend = True Then
                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_1_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend3FPrice1")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_1_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend3BPrice1")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_2_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend3FPrice2")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_2_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend3BPrice2")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_3_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend3FPrice3")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_3_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend3BPrice3")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_4_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend3FPrice4")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_4_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend3BPrice4")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_5_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend3FPrice5")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_5_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend3BPrice5")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With
                        End If
                        ValYes = False
                    End If

                    ' Group 3 works the same way with Group3_FNTotal, Group3, FG3, BG3 and the
                    ' Amend4 fields.
                    If Val(dsMain.Tables(0).Rows(iRow).Item("CNFGroup")) <> 3 And Val(dsMain.Tables(0).Rows(iRow).Item("Group3_FNTotal")) > 0 Then
                        If ValYes = False Then
                            WithAmmendCounter += 1
                            XLWS.Range(XLWS.Cells(8 + iRow + WithAmmendCounter, 1), XLWS.Cells(8 + iRow + WithAmmendCounter, 16)).Merge()
                        End If
                        With XLWS.Cells(8 + iRow + WithAmmendCounter, 17)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Group3")
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColArrivedPrice_Factory)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("FG3")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        If withBuyerPrice = True Then
                            With XLWS.Cells(8 + iRow + WithAmmendCounter, ColArrivedPrice_Buyer)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("BG3")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With
                        End If

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColFG)
                            If Val(dsMain.Tables(0).Rows(iRow).Item("BG3")) > 0 Then
                                .Value = Round(((dsMain.Tables(0).Rows(iRow).Item("BG3") - dsMain.Tables(0).Rows(iRow).Item("FG3")) / dsMain.Tables(0).Rows(iRow).Item("BG3")) * 100, 2)
                            Else
                                .Value = 0
                            End If
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .Font.Bold = True
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColBG)
                            If Val(dsMain.Tables(0).Rows(iRow).Item("BG3")) > 0 Then
                                .Value = Round(dsMain.Tables(0).Rows(iRow).Item("BG3") - dsMain.Tables(0).Rows(iRow).Item("FG3"), 2)
                            Else
                                .Value = 0
                            End If
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .Font.Bold = True
                        End With

                        If WithAmmend = True Then
                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_1_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend4FPrice1")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_1_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend4BPrice1")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_2_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend4FPrice2")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_2_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend4BPrice2")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_3_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend4FPrice3")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_3_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend4BPrice3")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_4_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend4FPrice4")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_4_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend4BPrice4")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_5_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend4FPrice5")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_5_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend4BPrice5")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With
                        End If
                        ValYes = False
                    End If


                    ' Group 4 is the last group with its own block and reads the Amend5 fields. A
                    ' group numbered above 4 can appear only through the confirmed block.
                    If Val(dsMain.Tables(0).Rows(iRow).Item("CNFGroup")) <> 4 And Val(dsMain.Tables(0).Rows(iRow).Item("Group4_FNTotal")) > 0 Then
                        If ValYes = False Then
                            WithAmmendCounter += 1
                            XLWS.Range(XLWS.Cells(8 + iRow + WithAmmendCounter, 1), XLWS.Cells(8 + iRow + WithAmmendCounter, 16)).Merge()
                        End If
                        With XLWS.Cells(8 + iRow + WithAmmendCounter, 17)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Group4")
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColArrivedPrice_Factory)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("FG4")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        If withBuyerPrice = True Then
                            With XLWS.Cells(8 + iRow + WithAmmendCounter, ColArrivedPrice_Buyer)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("BG4")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With
                        End If

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColFG)
                            If Val(dsMain.Tables(0).Rows(iRow).Item("BG4")) > 0 Then
                                .Value = Round(((dsMain.Tables(0).Rows(iRow).Item("BG4") - dsMain.Tables(0).Rows(iRow).Item("FG4")) / dsMain.Tables(0).Rows(iRow).Item("BG4")) * 100, 2)
                            Else
                                .Value = 0
                            End If
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .Font.Bold = True
                        End With


                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColBG)
                            If Val(dsMain.Tables(0).Rows(iRow).Item("BG4")) > 0 Then
                                .Value = Round(dsMain.Tables(0).Rows(iRow).Item("BG4") - dsMain.Tables(0).Rows(iRow).Item("FG4"), 2)
                            Else
                                .Value = 0
                            End If
                            .HorizontalAlignment = Excel.Constants.xlRight
                            .Font.Bold = True
                        End With

                        If WithAmmend = True Then
                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_1_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend5FPrice1")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_1_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend5BPrice1")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_2_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend5FPrice2")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_2_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend5BPrice2")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_3_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend5FPrice3")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_3_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend5BPrice3")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_4_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend5FPrice4")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_4_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend5BPrice4")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_5_1)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend5FPrice5")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With

                            With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_5_2)
                                .Value = dsMain.Tables(0).Rows(iRow).Item("Amend5BPrice5")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With
                        End If
                        ' Setting ValYes here matters only if another record block followed; for
                        ' this record it is reset at the top of the next iteration.
                        ValYes = False
                    End If
                Else ' Not FabricWise
                    ' Without fabric-wise mode every record takes exactly one sheet row and
                    ' WithAmmendCounter stays 0, so record iRow sits on row 8 + iRow. Column 17
                    ' stays empty, and the prices come from the record-level fields without bold.
                    With XLWS.Cells(8 + iRow + WithAmmendCounter, ColArrivedPrice_Factory)
                        .Value = dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Factory")
                        .HorizontalAlignment = Excel.Constants.xlRight
                    End With

                    If withBuyerPrice = True Then
                        With XLWS.Cells(8 + iRow + WithAmmendCounter, ColArrivedPrice_Buyer)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Buyer")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With
                    End If

                    With XLWS.Cells(8 + iRow + WithAmmendCounter, ColFG)

                        ' Same margin and per-piece rules as in the fabric-wise branch, based on
                        ' ArrivedPrice_Buyer and ArrivedPrice_Factory.
                        If Val(dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Buyer")) > 0 Then
                            .Value = Round(((dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Buyer") - dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Factory")) / dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Buyer")) * 100, 2)
                        Else
                            .Value = 0
                        End If
                        .HorizontalAlignment = Excel.Constants.xlRight
                        .Font.Bold = True
                    End With

                    With XLWS.Cells(8 + iRow + WithAmmendCounter, ColBG)
                        If Val(dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Buyer")) > 0 Then
                            .Value = Round(dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Buyer") - dsMain.Tables(0).Rows(iRow).Item("ArrivedPrice_Factory"), 2)
                        Else
                            .Value = 0
                        End If
                        .HorizontalAlignment = Excel.Constants.xlRight
                        .Font.Bold = True
                    End With
                    ' Each pair k gets AmendkFPriceCnf and AmendkBPriceCnf. Here the digit in the
                    ' field name selects the pair, whereas in fabric-wise rows the leading digit
                    ' selects the row's group and the trailing digit the pair.
                    If WithAmmend = True Then
                        With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_1_1)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Amend1FPriceCnf")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_1_2)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Amend1BPriceCnf")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_2_1)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Amend2FPriceCnf")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_2_2)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Amend2BPriceCnf")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_3_1)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Amend3FPriceCnf")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_3_2)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Amend3BPriceCnf")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_4_1)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Amend4FPriceCnf")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_4_2)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Amend4BPriceCnf")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_5_1)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Amend5FPriceCnf")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + iRow + WithAmmendCounter, Amend_5_2)
                            .Value = dsMain.Tables(0).Rows(iRow).Item("Amend5BPriceCnf")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With
                    End If
                End If

            Next


            '--------------------- Column Borders -----------------
            With XLWS.Range(XLWS.Cells(7, 1), XLWS.Cells(XLWS.UsedRange.Rows.Count, PFgc)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                ' Borders run from heading row 7 to UsedRange.Rows.Count. Because A1 always holds
                ' the timestamp, the used range starts at row 1, so that count equals the last
                ' used row number, inserted group rows included; with an empty table it is just
                ' row 7. The bottom edge reaches PFgc, which is 32 with amendments, while the
                ' other lines stop at ColPFgc, column 22.
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 1
            End With
            ' The left, top and right edges complete the outline with ColorIndex 1 and thin
            ' continuous lines over columns 1 to 22.
            With XLWS.Range(XLWS.Cells(7, 1), XLWS.Cells(XLWS.UsedRange.Rows.Count, ColPFgc)).Borders(Excel.XlBordersIndex.xlEdgeLeft)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(7, 1), XLWS.Cells(XLWS.UsedRange.Rows.Count, ColPFgc)).Borders(Excel.XlBordersIndex.xlEdgeTop)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 1
            End With
            With XLWS.Range(XLWS.Cells(7, 1), XLWS.Cells(XLWS.UsedRange.Rows.Count, ColPFgc)).Borders(Excel.XlBordersIndex.xlEdgeRight)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 1
            End With

            '---------------------------------------
            With XLWS.Range(XLWS.Cells(7, 1), XLWS.Cells(XLWS.UsedRange.Rows.Count, ColPFgc)).Borders(Excel.XlBordersIndex.xlInsideHorizontal)
                ' Inner horizontal lines use ColorIndex 16 rather than 1, so the inner grid is a
                ' different color from the outline.
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 16
            End With

            '---------------------------------------
            With XLWS.Range(XLWS.Cells(7, 1), XLWS.Cells(XLWS.UsedRange.Rows.Count, ColPFgc)).Borders(Excel.XlBordersIndex.xlInsideVertical)
                ' Inner vertical lines match the inner horizontal ones.
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 16
            End With
        Catch ex As Exception
            ' Shows the full exception text, then falls through to the save step, so a partly
            ' built sheet is still saved and opened.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Status Report Sheet Saving")
        End Try

        '*********Closing Excel with msg from user*************
        Try
            ' The wait window is closed first. If this call throws, the first SaveAs is skipped
            ' and the Catch below saves under the time-stamped name.
            CloseProcessingWindow(PleaseWait)
            'MODULE FOR WRITTING A FILE
            OutFileName = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
            ' GetSetting reads CopyFolder from section Path of the Mail entry in the VB settings
            ' store, falling back to HtmlFilePath_For_Write when nothing is stored. The fixed name
            ' CostingStatusReport.Xls is tried first.
            OutFileName = OutFileName + "\CostingStatusReport.Xls"

            ' SaveAs writes to the path built just above. If it throws, the Catch tries once more
            ' under a name with the time in it.
            XLWB.SaveAs(OutFileName)
        Catch ex As Exception
            ' Any exception from the first attempt leads to this retry, not only a file that is
            ' already open.
            Try

                OutFileName = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
                ' The retry name adds the current time down to the second, so it is
                ' CostingStatusReport_ followed by 14 digits. Two saves within the same second
                ' would get the same name.
                OutFileName = OutFileName + "\CostingStatusReport_" + Format(Now, "yyyyMMddHHmmss") + ".Xls"
                XLWB.SaveAs(OutFileName)
                ' The message shows the new path so the user can find the saved copy.
                MsgBox("File Already open in Same Name,Currently Stored in another File " + vbNewLine + vbNewLine + OutFileName, MsgBoxStyle.Information)
            Catch ex1 As Exception
                ' If the retry also fails, OutFileName still holds the time-stamped path, and the
                ' open step below tries to start that path.
                MsgBox(ex1.ToString, MsgBoxStyle.Information, "Costing Status Report Sheet Saving")
            End Try
        End Try
        '-------------------------------------------------------
        Try
            ' Closing runs after either save outcome. The workbook, the Workbooks collection and
            ' the application are each closed in turn.
            XLWB.Close()
            Xl.Workbooks.Close()
            Xl.Quit()
            Xl = Nothing


            ' Collecting, waiting for pending finalizers and collecting again lets the finalizers
            ' of the released COM wrappers run before the file is opened.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()
            ' Process.Start on the .Xls path opens it with the program the shell associates with
            ' that extension.
            System.Diagnostics.Process.Start(OutFileName)
            ' DoEvents lets the calling form process its pending window messages before the method
            ' returns.
            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            ' A failure while closing Excel or starting the file lands here. Since closing comes
            ' first, an error there also means the file is not opened.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Status Report Sheet Opening...")
        End Try
    End Sub
End Class
