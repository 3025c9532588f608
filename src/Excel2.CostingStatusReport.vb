' Builds a Costing Status Report as an Excel workbook from the first table of a DataSet, then
' saves it and opens it for the user. It dumps the incoming DataSet to an XML file, creates an
' Excel instance through COM interop, and fills in a heading block, a caption block and a column
' header row. Each data row is then written starting at sheet row 8. In fabric-wise mode one
' record can spread over several sheet rows, one per cost group. The workbook, sheet and
' application are held in the class fields Xl, XLWB and XLWS, so they must be set here before any
' cell is written and released at the end.
#Region " Imports "

Imports System
Imports System.IO
Imports System.Data
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports System.Data.OleDb
Imports ADODB
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel




Imports System.Data.SqlClient


Imports System.Runtime.Serialization.Formatters.Binary

Imports RENTAVIA.BusinessLayer

Imports Win.Security


#End Region

Partial Public Class Excel2


    ''' <summary>
    ''' Callers pass caption strings for the heading block and two switches. BoolFabricWise adds
    ''' four group columns (Fabric, Fabric Price, Trim Price, Process Price) and can split a record
    ''' over several rows. withBuyerPrice adds a Buyer Price column after Factory Price. Each row of
    ''' DSNew.Tables(0) must carry every column read below. In fabric-wise mode that includes
    ''' Group1..Group4, GroupN_FNTotal, TGN, PGN, FGN, BGN and CNFGroup.
    ''' </summary>
    Public Sub CostingStatusReport_New(ByVal DSNew As DataSet, ByVal StrCompanyCap As String, ByVal StrBuyerCap As String, ByVal StrSeasonCap As String, ByVal StrStyleCap As String, ByVal StrGarmentCap As String, ByVal StrDivisionCap As String, ByVal StrMerchendCap As String, ByVal StrCostNoCap As String, ByVal BoolFabricWise As Boolean, ByVal withBuyerPrice As Boolean)

        Dim strFileSave As String

        Dim Filename As String

        ' Last report column, which holds Factory Price. Title and caption merges also stretch to
        ' it.
        Dim ColLimit As Integer

        ' Column for Buyer Price, always one to the right of ColLimit.
        Dim ColEndBuyerPrice As Integer


        Dim ds As New DataSet

        Dim Fabric As Boolean

        Dim dsMerchant As New DataSet
        Dim Img As Long, CapRow As Long
        Dim MerchantName As Object
        Dim i, i1 As Integer
        Dim Part1, Part2 As String

        Dim objService As New WovenServ.WovenService

        '********** Write DateSet to Xml Handling & storing in c:\XmlData 
        ds = DSNew
        ' The dump is written before the Try block. If C:\XmlData does not exist, WriteXml throws
        ' straight to the caller and no workbook is created.
        Dim strFile6 As String = "C:\XmlData\CostingStatus.xml"
        ds.WriteXml(strFile6)
        '***********************************************************


        Xl = New Excel.ApplicationClass
        ' Workbooks.Add gives a new workbook whose single active sheet becomes the report sheet.
        ' Every later cell reference goes through XLWS.
        XLWB = Xl.Workbooks.Add
        XLWS = XLWB.ActiveSheet

        XLWS.Name = "Costing Status Report"

        Dim Add As Integer

        Add = 0


        ' Fabric-wise mode needs four extra columns (18 to 21), so Factory Price moves from column
        ' 18 to 22 and Buyer Price from 19 to 23.
        If BoolFabricWise = True Then
            ColLimit = 22
            ColEndBuyerPrice = 23
        Else
            ColLimit = 18
            ColEndBuyerPrice = 19
        End If

        ' Any exception from here to the end of the row loop shows a message and skips the rest of
        ' the layout. Saving and opening still go ahead, so a partly filled workbook can be saved.
        Try

            XLWS.PageSetup.BottomMargin = 0.5
            XLWS.PageSetup.TopMargin = 0.5
            XLWS.PageSetup.LeftMargin = 1
            XLWS.PageSetup.RightMargin = 0.5

            XLWS.PageSetup.Orientation = Excel.XlPageOrientation.xlLandscape
            XLWS.PageSetup.PaperSize = Excel.XlPaperSize.xlPaperA4
            ' Zoom must be False for the FitToPagesWide/FitToPagesTall settings to take effect,
            ' which squeezes the whole report onto one landscape A4 page.
            XLWS.PageSetup.Zoom = False
            XLWS.PageSetup.FitToPagesWide = 1
            XLWS.PageSetup.FitToPagesTall = 1
            With XLWS.PageSetup
                ' The footer date is built from unpadded day, month and year parts, so the fifth
                ' of March prints as 5/3 followed by the year.
                .RightFooter = "Prepared by : " & Trim(gblUserName) & " Dated : " & Now.Day.ToString & "/" & Now.Month.ToString & "/" & Now.Year.ToString
            End With

            XLWS.Range(XLWS.Cells(1, 1), XLWS.Cells(1, ColLimit)).Merge()

            With XLWS.Cells(1, 1)
                ' The timestamp parts are not zero padded, so 9:05:07 in the morning appears as
                ' "9:5:7" after the date.
                .Value = Now.Day.ToString & "/" & Now.Month.ToString & "/" & Now.Year.ToString & "-" & Now.Hour.ToString & ":" & Now.Minute.ToString & ":" & Now.Second.ToString
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
            End With

            '************ Assume that all standard information should come from table 0 of ds
            XLWS.Range(XLWS.Cells(3, 1), XLWS.Cells(3, ColLimit)).Merge()
            XLWS.Range(XLWS.Cells(6, 1), XLWS.Cells(6, ColLimit)).Merge()

            XLWS.Range(XLWS.Cells(2, 1), XLWS.Cells(2, ColLimit)).Merge()
            With XLWS.Cells(2, 1)

                .Value = "Costing Status Report"
                .HorizontalAlignment = Excel.Constants.xlLeft
                .Font.Name = "Arial"
                .Font.Size = 15
                .Font.Bold = True
                .HorizontalAlignment = Excel.Constants.xlCenter
            End With
            '*************************************************

            '*************************** Standard Print ********************************

            With XLWS.Range("A" & 4, "R" & 4)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                ' Font size here comes from the class member ColDest, the same member used below
                ' as a column index and column width.
                .Font.Size = ColDest
                .Font.Bold = True
                .WrapText = True
            End With

            ' The caption block alternates label and value cells. Company and Garment labels span
            ' columns 1 to 2, values span 3 to 4, the second label sits in column 5 and its value
            ' spans 6 to 8.
            XLWS.Range(XLWS.Cells(4, 1), XLWS.Cells(4, 2)).Merge()
            XLWS.Cells(4, 1).Value = "Company"

            XLWS.Range(XLWS.Cells(4, 3), XLWS.Cells(4, 4)).Merge()
            XLWS.Cells(4, 3).Value = StrCompanyCap

            XLWS.Cells(4, 5).Value = "Buyer"

            XLWS.Range(XLWS.Cells(4, 6), XLWS.Cells(4, 8)).Merge()
            XLWS.Cells(4, 6).Value = StrBuyerCap

            XLWS.Cells(4, 9).Value = "Season"


            ' The third caption value spans from column ColDest to column ColFabric. The fourth
            ' label goes in column ColPackType, and its value spans column 14 to ColLimit.
            XLWS.Range(XLWS.Cells(4, ColDest), XLWS.Cells(4, ColFabric)).Merge()
            XLWS.Cells(4, ColDest).Value = StrSeasonCap

            XLWS.Cells(4, ColPackType).Value = "Style"
            XLWS.Range(XLWS.Cells(4, 14), XLWS.Cells(4, ColLimit)).Merge()
            XLWS.Cells(4, 14).Value = StrStyleCap

            '********************************************************

            With XLWS.Range("A" & 5, "R" & 5)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .Font.Bold = True
                .WrapText = True
            End With

            XLWS.Range(XLWS.Cells(5, 1), XLWS.Cells(5, 2)).Merge()
            XLWS.Cells(5, 1).Value = "Garment"


            XLWS.Range(XLWS.Cells(5, 3), XLWS.Cells(5, 4)).Merge()
            XLWS.Cells(5, 3).Value = StrGarmentCap

            XLWS.Cells(5, 5).Value = "Division"

            XLWS.Range(XLWS.Cells(5, 6), XLWS.Cells(5, 8)).Merge()
            XLWS.Cells(5, 6).Value = StrDivisionCap

            XLWS.Cells(5, 9).Value = "Merchen"
            ' Sets the width of column 9 for the whole sheet, since ColumnWidth applies to the
            ' entire column.
            XLWS.Cells(5, 9).ColumnWidth = ColPackType


            XLWS.Range(XLWS.Cells(5, ColDest), XLWS.Cells(5, ColFabric)).Merge()
            XLWS.Cells(5, ColDest).Value = StrMerchendCap

            XLWS.Cells(5, ColPackType).Value = "CostNo"

            XLWS.Range(XLWS.Cells(5, 14), XLWS.Cells(5, ColLimit)).Merge()
            XLWS.Cells(5, 14).Value = StrCostNoCap

            With XLWS.Range("A" & 7, "R" & 7)
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                ' Setting ColumnWidth on the A:R range resets all eighteen columns to ColDest. The
                ' individual widths set on row 7 cells below then override this for the columns
                ' they touch.
                .ColumnWidth = ColDest
                .Borders.LineStyle = 1
            End With

            ' Buyer-price columns lie outside A:R, so their header cells get the same styling only
            ' when that column is shown.
            If withBuyerPrice = True Then
                With XLWS.Range("S" & 7, "S" & 7)
                    .HorizontalAlignment = Excel.Constants.xlCenter
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = ColDest
                    .Borders.LineStyle = 1
                End With
            End If

            If withBuyerPrice = True Then
                With XLWS.Range("S" & 7, "V" & 7)
                    .HorizontalAlignment = Excel.Constants.xlCenter
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 9
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = ColDest
                    .Borders.LineStyle = 1
                End With
            End If

            ' Header captions for the fixed columns 1 to 17 are written from here. Their order
            ' must match the per-record writes in the loop below.
            XLWS.Cells(7, 1).Value = "Cost No"
            XLWS.Cells(7, 1).ColumnWidth = 6


            XLWS.Cells(7, 2).Value = "Cost Dt"
            XLWS.Cells(7, 3).Value = "Style"
            XLWS.Cells(7, 4).Value = "Merchandiser"
            XLWS.Cells(7, 4).ColumnWidth = ColPackType

            XLWS.Cells(7, 5).Value = "Buyer"
            XLWS.Cells(7, 5).ColumnWidth = 15

            XLWS.Cells(7, 6).Value = "Style"
            XLWS.Cells(7, 6).ColumnWidth = 15

            XLWS.Cells(7, 7).Value = "Fabric"
            XLWS.Cells(7, 7).ColumnWidth = 15

            XLWS.Cells(7, 8).Value = "Garment"
            XLWS.Cells(7, 8).ColumnWidth = 15

            XLWS.Cells(7, 9).Value = "Division"
            XLWS.Cells(7, 9).ColumnWidth = 8

            XLWS.Cells(7, ColDest).Value = "Cost Size"
            XLWS.Cells(7, ColDest).ColumnWidth = 9

            XLWS.Cells(7, ColColor).Value = "Curr"
            XLWS.Cells(7, ColColor).ColumnWidth = 6

            XLWS.Cells(7, ColFabric).Value = "With GSP"
            XLWS.Cells(7, ColFabric).ColumnWidth = 6

            XLWS.Cells(7, ColPackType).Value = "Approved"
            XLWS.Cells(7, 14).Value = "Approved_By"
            XLWS.Cells(7, 14).ColumnWidth = 15

            XLWS.Cells(7, 15).Value = "Approved_Dt"
            XLWS.Cells(7, 15).ColumnWidth = ColFabric

            XLWS.Cells(7, 16).Value = "Confirm Status"
            XLWS.Cells(7, 16).ColumnWidth = ColFabric

            XLWS.Cells(7, 17).Value = "Target Price"

            ' Column 18 is labelled Fabric only in fabric-wise mode. In the other mode, ColLimit
            ' is 18 and the Factory Price caption below takes that cell.
            If BoolFabricWise = True Then
                XLWS.Cells(7, 18).Value = "Fabric"
                XLWS.Cells(7, 19).Value = "Fabric Price"
                XLWS.Cells(7, 20).Value = "Trim Price"
                XLWS.Cells(7, 21).Value = "Process Price"
            End If

            XLWS.Cells(7, ColLimit).Value = "Factory Price"

            If withBuyerPrice = True Then
                ' In fabric-wise mode this header lands in column 23.
                XLWS.Cells(7, ColEndBuyerPrice).Value = "Buyer Price"
            End If

            ' Each record's first sheet row is 8 + i + Add. Add counts the extra group rows
            ' already inserted for earlier records. With Add = 0, record 0 goes to row 8. If that
            ' record took one extra group row, Add becomes 1 and record 1 goes to row 10.
            For i = 0 To ds.Tables(0).Rows.Count - 1

                ' Only columns A to R get the body style. Rows added later for extra cost groups
                ' are not restyled here.
                With XLWS.Range("A" & 8 + i + Add, "R" & 8 + i + Add)
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = 1
                End With

                If withBuyerPrice = True Then
                    With XLWS.Range("S" & 8 + i + Add, "S" & 8 + i + Add)
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 8
                        .WrapText = True
                        .Borders.LineStyle = 1
                    End With
                End If

                If withBuyerPrice = True Then
                    With XLWS.Range("S" & 8 + i + Add, "V" & 8 + i + Add)
                        .HorizontalAlignment = Excel.Constants.xlLeft
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .Font.Name = "Arial"
                        .Font.Size = 8
                        .WrapText = True
                        .Borders.LineStyle = 1
                    End With
                End If

                ' The cost number is centred in column 1. Columns 2 to 17 take the remaining fixed
                ' fields in header order.
                With XLWS.Cells(8 + i + Add, 1)
                    .Value = ds.Tables(0).Rows(i).Item("CostNo")
                    .HorizontalAlignment = Excel.Constants.xlCenter

                End With

                With XLWS.Cells(8 + i + Add, 2)
                    .Value = ds.Tables(0).Rows(i).Item("CostDt")
                End With

                '******************************************

                With XLWS.Cells(8 + i + Add, 3)
                    ' Image is compared as an object value, so the flag must be convertible to a
                    ' number. Only rows flagged 1 get a picture or a changed row height.
                    If ds.Tables(0).Rows(i).Item("Image") = 1 Then


                        ' When ImageData is DBNull, this cast throws. The outer handler then shows
                        ' a message and the remaining records are not written.
                        Dim data2() As Byte = CType(ds.Tables(0).Rows(i).Item("ImageData"), Byte())
                        ' A payload of zero or one byte is treated as "no picture". The row is
                        ' kept at the standard 12.75-point height instead of 50.
                        If data2.Length > 1 Then
                            Dim ms As New MemoryStream(data2)

                            Try
                                Dim bmpnew As System.Drawing.Image
                                bmpnew = System.Drawing.Bitmap.FromStream(ms)
                                ' The same temporary file is reused for every row. The earlier
                                ' copy is removed so Save can write the new image over it.
                                If (System.IO.File.Exists("C:\XmlData\1.jpg")) Then

                                    System.IO.File.Delete("C:\XmlData\1.jpg")


                                End If


                                ' The bitmap is written to disk because Shapes.AddPicture takes a
                                ' file path, not a stream.
                                bmpnew.Save("C:\XmlData\1.jpg")
                                bmpnew.Dispose()
                                ' LinkToFile is false and SaveWithDocument is true, so the picture
                                ' is embedded and the reused temporary file can be replaced for
                                ' the next row. The picture is placed at the cell's left and top,
                                ' matches the column width, and is 50 points tall.
                                XLWS.Shapes.AddPicture("C:\XmlData\1.jpg", Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, CSng(XLWS.Range(XLWS.Cells(8 + i + Add, 3), XLWS.Cells(8 + i + Add, 3)).Left), CSng(XLWS.Range(XLWS.Cells(8 + i + Add, 3), XLWS.Cells(8 + i + Add, 3)).Top), CSng(XLWS.Range(XLWS.Cells(8 + i + Add, 3), XLWS.Cells(8 + i + Add, 3)).Width), 50)
                            Catch ex As Exception

                            End Try
                            ms.Dispose()
                            ' The row height is raised to 50 to fit the picture. This happens even
                            ' when decoding or insertion failed in the silent Catch above.
                            XLWS.Cells(8 + i + Add, 3).Cells.RowHeight = 50

                        Else
                            XLWS.Cells(8 + i + Add, 3).Cells.RowHeight = 12.75
                        End If
                    End If
                    .Borders.LineStyle = 1

                    ' Sets the width of all of column 3 again for every record with the same
                    ' value.
                    .ColumnWidth = ColDest
                End With

                '*************************************************


                With XLWS.Cells(8 + i + Add, 4)
                    .Value = ds.Tables(0).Rows(i).Item("Merchant")

                End With


                XLWS.Cells(8 + i + Add, 5).Value = ds.Tables(0).Rows(i).Item("Buyer")
                XLWS.Cells(8 + i + Add, 6).Value = ds.Tables(0).Rows(i).Item("Style")
                XLWS.Cells(8 + i + Add, 7).Value = ds.Tables(0).Rows(i).Item("Fabric")
                XLWS.Cells(8 + i + Add, 8).Value = ds.Tables(0).Rows(i).Item("Garment")
                XLWS.Cells(8 + i + Add, 9).Value = ds.Tables(0).Rows(i).Item("Division")

                ' Columns ColDest, ColColor, ColFabric and ColPackType hold Cost Size, Curr, With
                ' GSP and Approved. These match the header cells written with the same members.
                With XLWS.Cells(8 + i + Add, ColDest)
                    .Value = ds.Tables(0).Rows(i).Item("CostSize")
                    .HorizontalAlignment = Excel.Constants.xlCenter
                End With

                With XLWS.Cells(8 + i + Add, ColColor)
                    .Value = ds.Tables(0).Rows(i).Item("Curr")
                    .HorizontalAlignment = Excel.Constants.xlCenter
                End With

                With XLWS.Cells(8 + i + Add, ColFabric)
                    .Value = ds.Tables(0).Rows(i).Item("WithGSP")
                    .HorizontalAlignment = Excel.Constants.xlCenter
                End With

                With XLWS.Cells(8 + i + Add, ColPackType)
                    .Value = ds.Tables(0).Rows(i).Item("Approved")
                    .HorizontalAlignment = Excel.Constants.xlCenter
                End With

                XLWS.Cells(8 + i + Add, 14).Value = ds.Tables(0).Rows(i).Item("ApprovedBy")
                XLWS.Cells(8 + i + Add, 15).Value = ds.Tables(0).Rows(i).Item("AppDt")

                ' ConfirmStatus is lower-cased before comparing, so "Y" or "y" shows Yes and "N"
                ' or "n" shows No. Any other value, including an empty string, shows PipeLine.
                With XLWS.Cells(8 + i + Add, 16)


                    'Confirm Status
                    If LCase(ds.Tables(0).Rows(i).Item("ConfirmStatus")) = "y" Then
                        .Value = "Yes"
                    Else


                        If LCase(ds.Tables(0).Rows(i).Item("ConfirmStatus")) = "n" Then
                            .Value = "No"
                        Else
                            .Value = "PipeLine"
                        End If


                    End If
                    .HorizontalAlignment = Excel.Constants.xlCenter

                End With

                With XLWS.Cells(8 + i + Add, 17)
                    .Value = ds.Tables(0).Rows(i).Item("TargetPrice_Buyer")
                    .HorizontalAlignment = Excel.Constants.xlRight
                End With

                ' Fabric is True while the record's own row has no cost group yet. The first group
                ' written goes on that row. After that, each later group first increments Add and
                ' moves to a fresh row.
                Fabric = True

                If BoolFabricWise = True Then
                    ' CNFGroup picks one group written first on the record's row. A value of 0
                    ' skips this step, and the first non-empty group from the checks below takes
                    ' that row instead.
                    If ds.Tables(0).Rows(i).Item("CNFGroup") > 0 Then
                        If Fabric <> True Then 'This code is moved from group 1 because when accessory will be rejected no need to print accessory .. but previously this condition will be placed in group one
                            Add = Add + 1
                            If withBuyerPrice = True Then
                                With XLWS.Range("S" & 8 + i + Add, "V" & 8 + i + Add)
                                    .HorizontalAlignment = Excel.Constants.xlRight
                                    .VerticalAlignment = Excel.Constants.xlCenter
                                    .Font.Name = "Arial"
                                    .Font.Size = 8
                                    .Font.Bold = True
                                    .WrapText = True
                                    .Borders.LineStyle = 1
                                End With
                            End If

                            XLWS.Range(XLWS.Cells(8 + i + Add, 1), XLWS.Cells(8 + i + Add, 17)).Merge()
                        End If


                        ' Column names are built from the group number. With CNFGroup = 2, this
                        ' reads Group2, Group2_FNTotal, TG2 and PG2 for columns 18 to 21.
                        With XLWS.Cells(8 + i + Add, 18)

                            .Value = ds.Tables(0).Rows(i).Item("Group" & ds.Tables(0).Rows(i).Item("CNFGroup"))

                        End With

                        With XLWS.Cells(8 + i + Add, 19)
                            .Value = ds.Tables(0).Rows(i).Item("Group" & ds.Tables(0).Rows(i).Item("CNFGroup") & "_FNTotal")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With
                        With XLWS.Cells(8 + i + Add, 20)
                            .Value = ds.Tables(0).Rows(i).Item("TG" & ds.Tables(0).Rows(i).Item("CNFGroup"))
                        End With

                        With XLWS.Cells(8 + i + Add, 21)
                            .Value = ds.Tables(0).Rows(i).Item("PG" & ds.Tables(0).Rows(i).Item("CNFGroup"))
                        End With

                        ' For the group chosen by CNFGroup, Factory and Buyer Price come from the
                        ' record's arrived prices. The other groups below take FGn and BGn
                        ' instead.
                        With XLWS.Cells(8 + i + Add, ColLimit)
                            .Value = ds.Tables(0).Rows(i).Item("ArrivedPrice_Factory")
                            .HorizontalAlignment = Excel.Constants.xlRight

                        End With

                        If withBuyerPrice = True Then
                            With XLWS.Cells(8 + i + Add, ColEndBuyerPrice)
                                .Value = ds.Tables(0).Rows(i).Item("ArrivedPrice_Buyer")
                                .HorizontalAlignment = Excel.Constants.xlRight
                            End With
                        End If

                        ' Clearing the flag sends every further group for this record to its own
                        ' added row.
                        Fabric = False

                    End If

                    ' Group 1 gets a row only when it is not the CNFGroup one already written and
                    ' its fabric total is positive. Val turns non-numeric or empty values into 0,
                    ' which skips the group. For example, with CNFGroup = 2, Group1_FNTotal = 5
                    ' and Group3_FNTotal = 0, row 8 shows group 2 and row 9 shows group 1.
                    If Not (Val(ds.Tables(0).Rows(i).Item("CNFGroup")) = 1) And Val(ds.Tables(0).Rows(i).Item("Group1_FNTotal")) > 0 Then

                        ' The added row's fixed columns 1 to 17 are merged into one blank block.
                        ' This makes the group figures read as a continuation of the record above.
                        If Fabric <> True Then
                            Add = Add + 1
                            XLWS.Range(XLWS.Cells(8 + i + Add, 1), XLWS.Cells(8 + i + Add, 17)).Merge()

                        End If


                        With XLWS.Cells(8 + i + Add, 18)

                            .Value = ds.Tables(0).Rows(i).Item("Group1")

                        End With

                        With XLWS.Cells(8 + i + Add, 19)
                            .Value = ds.Tables(0).Rows(i).Item("Group1_FNTotal")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With
                        With XLWS.Cells(8 + i + Add, 20)
                            .Value = ds.Tables(0).Rows(i).Item("TG1")

                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + i + Add, 21)
                            .Value = ds.Tables(0).Rows(i).Item("PG1")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        ' Factory Price for a non-selected group comes from FG1, and Buyer Price
                        ' from BG1 below.
                        With XLWS.Cells(8 + i + Add, ColLimit)
                            .Value = ds.Tables(0).Rows(i).Item("FG1")
                            .HorizontalAlignment = Excel.Constants.xlRight

                        End With

                        If withBuyerPrice = True Then
                            With XLWS.Cells(8 + i + Add, ColEndBuyerPrice)
                                .Value = ds.Tables(0).Rows(i).Item("BG1")
                                .HorizontalAlignment = Excel.Constants.xlRight

                            End With
                        End If

                        Fabric = False

                    End If

                    ' Same rule for group 2: skip it when it was the CNFGroup row or when its
                    ' fabric total is not positive.
                    If Not (Val(ds.Tables(0).Rows(i).Item("CNFGroup")) = 2) And Val(ds.Tables(0).Rows(i).Item("Group2_FNTotal")) > 0 Then
                        If Fabric <> True Then
                            Add = Add + 1
                            XLWS.Range(XLWS.Cells(8 + i + Add, 1), XLWS.Cells(8 + i + Add, 17)).Merge()
                        End If

                        With XLWS.Cells(8 + i + Add, 18)

                            .Value = ds.Tables(0).Rows(i).Item("Group2")

                        End With

                        With XLWS.Cells(8 + i + Add, 19)
                            .Value = ds.Tables(0).Rows(i).Item("Group2_FNTotal")
                            .HorizontalAlignment = Excel.Constants.xlRight

                        End With
                        With XLWS.Cells(8 + i + Add, 20)
                            .Value = ds.Tables(0).Rows(i).Item("TG2")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + i + Add, 21)
                            .Value = ds.Tables(0).Rows(i).Item("PG2")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + i + Add, ColLimit)
                            .Value = ds.Tables(0).Rows(i).Item("FG2")
                            .HorizontalAlignment = Excel.Constants.xlRight

                        End With

                        If withBuyerPrice = True Then
                            With XLWS.Cells(8 + i + Add, ColEndBuyerPrice)
                                .Value = ds.Tables(0).Rows(i).Item("BG2")
                                .HorizontalAlignment = Excel.Constants.xlRight

                            End With
                        End If


                        Fabric = False

                    End If

                    ' Same rule for group 3.
                    If Not (Val(ds.Tables(0).Rows(i).Item("CNFGroup")) = 3) And Val(ds.Tables(0).Rows(i).Item("Group3_FNTotal")) > 0 Then
                        If Fabric <> True Then
                            Add = Add + 1
                            XLWS.Range(XLWS.Cells(8 + i + Add, 1), XLWS.Cells(8 + i + Add, 17)).Merge()
                        End If

                        With XLWS.Cells(8 + i + Add, 18)

                            .Value = ds.Tables(0).Rows(i).Item("Group3")
                        End With

                        With XLWS.Cells(8 + i + Add, 19)
                            .Value = ds.Tables(0).Rows(i).Item("Group3_FNTotal")
                            .HorizontalAlignment = Excel.Constants.xlRight

                        End With
                        With XLWS.Cells(8 + i + Add, 20)
                            .Value = ds.Tables(0).Rows(i).Item("TG3")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + i + Add, 21)
                            .Value = ds.Tables(0).Rows(i).Item("PG3")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + i + Add, ColLimit)
                            .Value = ds.Tables(0).Rows(i).Item("FG3")
                            .HorizontalAlignment = Excel.Constants.xlRight


                        End With

                        If withBuyerPrice = True Then
                            With XLWS.Cells(8 + i + Add, ColEndBuyerPrice)
                                .Value = ds.Tables(0).Rows(i).Item("BG3")
                                .HorizontalAlignment = Excel.Constants.xlRight

                            End With
                        End If

                        Fabric = False

                    End If

                    ' Group 4 is the last one checked, so at most four group rows can be written
                    ' for one record.
                    If Not (Val(ds.Tables(0).Rows(i).Item("CNFGroup")) = 4) And Val(ds.Tables(0).Rows(i).Item("Group4_FNTotal")) > 0 Then
                        If Fabric <> True Then
                            Add = Add + 1
                            XLWS.Range(XLWS.Cells(8 + i + Add, 1), XLWS.Cells(8 + i + Add, 17)).Merge()
                        End If

                        With XLWS.Cells(8 + i + Add, 18)

                            .Value = ds.Tables(0).Rows(i).Item("Group4")
                        End With

                        With XLWS.Cells(8 + i + Add, 19)
                            .Value = ds.Tables(0).Rows(i).Item("Group4_FNTotal")
                            .HorizontalAlignment = Excel.Constants.xlRight

                        End With
                        With XLWS.Cells(8 + i + Add, 20)
                            .Value = ds.Tables(0).Rows(i).Item("TG4")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + i + Add, 21)
                            .Value = ds.Tables(0).Rows(i).Item("PG4")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                        With XLWS.Cells(8 + i + Add, ColLimit)
                            .Value = ds.Tables(0).Rows(i).Item("FG4")
                            .HorizontalAlignment = Excel.Constants.xlRight


                        End With

                        If withBuyerPrice = True Then
                            With XLWS.Cells(8 + i + Add, ColEndBuyerPrice)
                                .Value = ds.Tables(0).Rows(i).Item("BG4")
                                .HorizontalAlignment = Excel.Constants.xlRight

                            End With
                        End If
                        Fabric = False

                    End If

                Else

                    ' Without fabric-wise mode a record always uses exactly one row and Add stays
                    ' 0. Prices go to columns 18 and, optionally, 19.
                    With XLWS.Cells(8 + i + Add, ColLimit)
                        .Value = ds.Tables(0).Rows(i).Item("ArrivedPrice_Factory")
                        .HorizontalAlignment = Excel.Constants.xlRight

                    End With
                    If withBuyerPrice = True Then
                        With XLWS.Cells(8 + i + Add, ColEndBuyerPrice)
                            .Value = ds.Tables(0).Rows(i).Item("ArrivedPrice_Buyer")
                            .HorizontalAlignment = Excel.Constants.xlRight
                        End With

                    End If
                End If
            Next


        Catch ex As Exception

            ' Shows the full exception text and lets the method carry on to save whatever was
            ' written.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Status Report Sheet Saving")

        End Try

        Try
            '******************** Releasing Progress Window **************************

            Call CloseProcessingWindow(PleaseWait)

            '*************************************************************************

            strFileSave = GetSetting("Mail", "Path", "CopyFolder", modCommon.HtmlFilePath_For_Write)
            ' The folder comes from the per-user VB settings store. If no CopyFolder value exists,
            ' the default from modCommon is used.
            strFileSave = strFileSave & "\CostingStatusReport.Xls"

            XLWB.SaveAs(strFileSave)
        Catch ex As Exception
            ' The fallback assumes the first save failed because a file of that name was open. It
            ' retries under a unique name.
            Try
                strFileSave = GetSetting("Mail", "Path", "CopyFolder", modCommon.HtmlFilePath_For_Write)
                ' The yyyyMMddHHmmss stamp adds fourteen digits, so repeated runs in different
                ' seconds never collide.
                strFileSave = strFileSave & "\CostingStatusReport_" & Now.ToString("yyyyMMddHHmmss") & ".Xls"

                XLWB.SaveAs(strFileSave)

                ' Tells the user the report went to the timestamped file rather than the usual
                ' name.
                MsgBox("File Already open in Same Name,Currently Stored in another File " & vbNewLine & vbNewLine & strFileSave, MsgBoxStyle.Information)

            Catch exErr2 As Exception
                ' If the retry also fails, the message shows the first save's exception, not the
                ' retry's.
                MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Status Report Sheet Saving")

            End Try
        End Try

        Try

            ' The workbook is closed before the file is launched, so the program that opens it
            ' does not find it held by this Excel instance.
            XLWB.Close()
            Xl.Workbooks.Close()
            ' Process.Start opens the saved path with whatever program is registered for .xls
            ' files.
            System.Diagnostics.Process.Start(strFileSave)
            System.Windows.Forms.Application.DoEvents()

            ' Xl.Quit ends the Excel instance started for this report. The field is cleared so
            ' later calls do not reuse a closed application.
            Xl.Quit()
            Xl = Nothing

            ' Collecting twice around WaitForPendingFinalizers lets the runtime wrappers for the
            ' released COM objects be finalized. Without this, the background Excel process can
            ' stay alive after Quit.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Status Report Sheet Opening...")
        End Try


    End Sub

End Class
