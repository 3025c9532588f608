' Builds a one-page landscape A4 Excel report from the first table of a DataSet through Excel
' interop. The sheet gets a title block that shows the filter values passed in, a 25-column header
' on row 7, and one data row for each run of equal sample numbers, starting at row 8. The
' class-level Xl, XLWB and XLWS fields hold the application, workbook and sheet; this code creates
' them first and releases them last. After filling, the workbook is saved into a folder read with
' GetSetting, or under a timestamped name if that save fails. The saved file is then opened
' through the shell and the Excel instance is quit.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.office.interop
Imports System.Math
Imports System.IO
Imports Microsoft.Office.Core
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Partial Public Class Excel2

#Region "SampleRequestStatus Report"


    ''' <summary>
    ''' The string parameters are only printed into rows 4 and 5 as display text; they do not filter
    ''' DS. Rows of DS.Tables(0) must arrive ordered so that equal SampNo values are adjacent,
    ''' because each row is compared only with the one before it.
    ''' </summary>
    Public Sub SampleStatusReport_New(ByVal DS As DataSet, ByVal StrCompany As String, ByVal StrBuyer As String, ByVal StrGarment As String, ByVal StrMerchandiser As String, ByVal StrProgramRef As String, ByVal StrStyle As String, ByVal StrSeason As String, ByVal BoolWithFab As Boolean)

        Dim mySaveFolderLocation As String
        Dim FP As New DataSet
        Dim obj As New Target.WovenServ.WovenService
        ' This call sits outside any Try, so a failure here, such as a missing C:\XmlData folder,
        ' goes back to the caller before Excel is started.
        DS.WriteXml("C:\XmlData\CostingStatus.xml")
        ' Each call starts its own Excel instance, and the active sheet of the new workbook is the
        ' one filled.
        Xl = New Excel.ApplicationClass
        XLWB = Xl.Workbooks.Add
        XLWS = XLWB.ActiveSheet
        XLWS.Name = "Costing Status Report"
        Dim StrPrice() As String = New String(0) {}
        Try

            ' Add table headers going cell by cell

            Common.ShowProcessingWindow()        ' Open Progressbar.....
            XLWS.PageSetup.BottomMargin = 0.5
            XLWS.PageSetup.TopMargin = 0.5
            XLWS.PageSetup.LeftMargin = 1
            XLWS.PageSetup.RightMargin = 0.5
            XLWS.PageSetup.Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape
            XLWS.PageSetup.PaperSize = Microsoft.Office.Interop.Excel.XlPaperSize.xlPaperA4
            ' Zoom must be False for FitToPagesWide and FitToPagesTall to apply, which shrinks the
            ' whole sheet onto a single page.
            XLWS.PageSetup.Zoom = False
            XLWS.PageSetup.FitToPagesWide = 1
            XLWS.PageSetup.FitToPagesTall = 1
            ' Day and month are not zero-padded, so the fifth of March prints as 5/3/ followed by
            ' the year.
            XLWS.PageSetup.RightFooter = "Prepared by : " & Trim(gblUserName) & " Dated : " & Now.Day.ToString + "/" + Now.Month.ToString + "/" + Now.Year.ToString

            XLWS.Range(XLWS.Cells(1, 1), XLWS.Cells(1, 25)).Merge()
            XLWS.Cells(1, 1).Value = "Dated : " & Now.Day.ToString + "/" + Now.Month.ToString + "/" + Now.Year.ToString + "-" + Now.Hour.ToString + ":" + Now.Minute.ToString + ":" + Now.Second.ToString
            With XLWS.Cells(1, 1)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
            End With


            ' Rows 3 and 6 are merged across A:Y but never given a value, so they act as blank
            ' spacer bands around the filter block.
            XLWS.Range(XLWS.Cells(3, 1), XLWS.Cells(3, 25)).Merge()
            XLWS.Range(XLWS.Cells(6, 1), XLWS.Cells(6, 25)).Merge()
            XLWS.Range(XLWS.Cells(2, 1), XLWS.Cells(2, 25)).Merge()
            XLWS.Cells(2, 1).Value = "Sample Status Report"
            With XLWS.Cells(2, 1)
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                ' The ColFabric value, which elsewhere serves as a column index, also sets the
                ' title font size here.
                .Font.Size = ColFabric
                .Font.Bold = True
            End With


            ' Setting ColumnWidth on a row range sets the width of all columns A to Y, and row 7
            ' later resets them again. The per-column widths from row 7 onward only hold because
            ' they are written after these range-wide settings.
            With XLWS.Range("A" & 4, "Y" & 4)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With

            ' Each filter appears as a label cell followed by merged value cells. The merge bounds
            ' rely on column 8, ColColor, ColFabric, ColPackType and 16 staying in ascending order
            ' so that neighbouring merges do not run into each other.
            XLWS.Range(XLWS.Cells(4, 1), XLWS.Cells(4, 2)).Merge()
            XLWS.Cells(4, 1).Value = "Company"
            XLWS.Range(XLWS.Cells(4, 3), XLWS.Cells(4, 6)).Merge()
            XLWS.Cells(4, 3).Value = StrCompany
            XLWS.Cells(4, 7).Value = "Buyer"
            XLWS.Range(XLWS.Cells(4, 8), XLWS.Cells(4, ColColor)).Merge()
            XLWS.Cells(4, 8).Value = StrBuyer

            XLWS.Cells(4, ColFabric).Value = "Garment"
            XLWS.Range(XLWS.Cells(4, ColPackType), XLWS.Cells(4, 16)).Merge()
            XLWS.Cells(4, ColPackType).Value = StrGarment
            XLWS.Cells(4, 17).Value = "Merchand."
            XLWS.Range(XLWS.Cells(4, 18), XLWS.Cells(4, 21)).Merge()
            XLWS.Cells(4, 18).Value = StrMerchandiser

            With XLWS.Range("A" & 5, "Y" & 5)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = ColDest
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = 5
            End With

            XLWS.Range(XLWS.Cells(5, 1), XLWS.Cells(5, 2)).Merge()
            XLWS.Cells(5, 1).Value = "Program Ref"
            XLWS.Range(XLWS.Cells(5, 3), XLWS.Cells(5, 6)).Merge()
            XLWS.Cells(5, 3).Value = StrProgramRef

            XLWS.Cells(5, 7).Value = "Style"
            XLWS.Range(XLWS.Cells(5, 8), XLWS.Cells(5, ColColor)).Merge()
            XLWS.Cells(5, 8).Value = StrStyle

            XLWS.Cells(5, ColFabric).Value = "Season"
            XLWS.Range(XLWS.Cells(5, ColPackType), XLWS.Cells(5, 16)).Merge()
            XLWS.Cells(5, ColPackType).Value = StrSeason

            With XLWS.Range("A" & 7, "Y" & 7)
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .Font.Bold = True
                .WrapText = True
                .ColumnWidth = ColDest
                .Borders.LineStyle = Excel.Constants.xlSolid
            End With

            XLWS.Cells(7, 1).Value = "Sl No"
            XLWS.Cells(7, 1).ColumnWidth = 5
            XLWS.Cells(7, 2).Value = "Samp No"

            XLWS.Cells(7, 3).Value = "Buyer"
            XLWS.Cells(7, 3).ColumnWidth = 15
            XLWS.Cells(7, 4).Value = "Program Ref."
            XLWS.Cells(7, 4).HorizontalAlignment = Excel.Constants.xlCenter
            XLWS.Cells(7, 5).Value = "Style No"
            XLWS.Cells(7, 6).Value = "Style"
            XLWS.Cells(7, 7).Value = "CAD Recd Dt."
            XLWS.Cells(7, 8).Value = "Original Sample ReceiptDt"
            XLWS.Cells(7, 8).ColumnWidth = ColPackType

            XLWS.Cells(7, 9).Value = "Fabric Description"
            XLWS.Cells(7, 9).ColumnWidth = 15
            ' The header and data rows address these columns through the same ColDest, ColColor,
            ' ColFabric and ColPackType names, so changing one of those values moves both header
            ' and data together.
            XLWS.Cells(7, ColDest).Value = "Fabric Origin"
            XLWS.Cells(7, ColDest).ColumnWidth = 15
            XLWS.Cells(7, ColColor).Value = "Fabric Factory"
            XLWS.Cells(7, ColColor).ColumnWidth = 15
            XLWS.Cells(7, ColFabric).Value = "Fabric Recd TargetDt"
            XLWS.Cells(7, ColPackType).Value = "Fabric RecdDt."


            XLWS.Cells(7, 14).Value = "Sample Sending Date"
            XLWS.Cells(7, 15).Value = "Wash"
            XLWS.Cells(7, 16).Value = "Style Description"
            XLWS.Cells(7, 16).ColumnWidth = 15
            XLWS.Cells(7, 17).Value = "Embroidery"
            XLWS.Cells(7, 17).ColumnWidth = ColFabric
            XLWS.Cells(7, 18).Value = "Print Desc."
            XLWS.Cells(7, 18).ColumnWidth = ColFabric
            XLWS.Cells(7, 19).Value = "Color"
            XLWS.Cells(7, 20).Value = "Cont 1"
            XLWS.Cells(7, 20).Value = "Size"
            XLWS.Cells(7, 21).Value = "Total Pcs"

            XLWS.Cells(7, 22).Value = "Original Sample"
            XLWS.Cells(7, 23).Value = "Spec Chart"
            XLWS.Cells(7, 24).Value = "Pattern"
            XLWS.Cells(7, 25).Value = "Remarks"

            ' iRow counts the sample groups already written. Group n lands on sheet row 8 + n and
            ' its serial number is n + 1.
            Dim iRow As Integer = 0
            Dim rowPO As Integer

            Dim rowsArrayPO As DataRow()
            For rowPO = 0 To DS.Tables(0).Rows.Count - 1
                ' For example, SampNo values A, A, B: rowPO 0 writes row 8; rowPO 1 matches A and
                ' jumps to AAA; rowPO 2 differs, so iRow becomes 1 and row 9 is written. An A
                ' appearing again after the B would start a new row.
                If rowPO > 0 Then
                    If DS.Tables(0).Rows(rowPO - 1).Item("SampNo") = DS.Tables(0).Rows(rowPO).Item("SampNo") Then
                        GoTo AAA
                    Else
                        iRow += 1
                    End If
                End If
                With XLWS.Range("A" & 8 + iRow, "Y" & 8 + iRow)
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlCenter
                    .Font.Name = "Arial"
                    .Font.Size = 8
                    .WrapText = True
                    .Borders.LineStyle = Excel.Constants.xlSolid

                End With

                ' Apart from the colour list, every value in a group's row comes from the first
                ' row of its run.
                With XLWS.Cells(8 + iRow, 1)
                    .Value = iRow + 1
                    .HorizontalAlignment = Excel.Constants.xlCenter
                End With

                With XLWS.Cells(8 + iRow, 2)
                    .Value = DS.Tables(0).Rows(rowPO).Item("Sampno")
                    .HorizontalAlignment = Excel.Constants.xlCenter

                End With

                With XLWS.Cells(8 + iRow, 3)
                    .Value = DS.Tables(0).Rows(rowPO).Item("Buyer")
                End With

                With XLWS.Cells(8 + iRow, 4)
                    .Value = DS.Tables(0).Rows(rowPO).Item("ProgramRef")
                End With

                With XLWS.Cells(8 + iRow, 5)
                    .Value = DS.Tables(0).Rows(rowPO).Item("Style")
                End With

                With XLWS.Cells(8 + iRow, 6)
                    ' A picture is drawn only when the Image flag is 1 and SamplePict holds more
                    ' than one byte; column 6 never receives a text value.
                    If DS.Tables(0).Rows(rowPO).Item("Image") = 1 Then
                        Dim ImageData As Byte() = DS.Tables(0).Rows(rowPO).Item("SamplePict")
                        If ImageData.Length > 1 Then
                            Using stmThumb As New MemoryStream(ImageData)
                            Try
                                ' The bitmap is written to a fixed file that every row reuses, so
                                ' any earlier copy is deleted before saving.
                                Using bmpThumb As System.Drawing.Image = Bitmap.FromStream(stmThumb)
                                If (IO.File.Exists("C:\XmlData\1.jpg")) Then
                                    IO.File.Delete("C:\XmlData\1.jpg")
                                End If
                                bmpThumb.Save("C:\XmlData\1.jpg")
                                End Using
                                ' LinkToFile is False and SaveWithDocument is True, so the picture
                                ' is embedded and the next row can overwrite the file. The picture
                                ' sits at the cell's left and top, takes the cell's width, and is
                                ' 50 points high.
                                XLWS.Shapes.AddPicture("C:\XmlData\1.jpg", MsoTriState.msoFalse, MsoTriState.msoTrue, XLWS.Range(XLWS.Cells(8 + iRow, 6), XLWS.Cells(8 + iRow, 6)).Left, XLWS.Range(XLWS.Cells(8 + iRow, 6), XLWS.Cells(8 + iRow, 6)).Top, XLWS.Range(XLWS.Cells(8 + iRow, 6), XLWS.Cells(8 + iRow, 6)).Width, 50)
                                ' The row is raised to 50 points so that the picture added above
                                ' fits inside it.
                                XLWS.Cells(8 + iRow, 6).Cells.RowHeight = 50
                            Catch ex As Exception
                            End Try
                            End Using
                        End If
                    End If
                End With

                With XLWS.Cells(8 + iRow, 7)
                    .Value = DS.Tables(0).Rows(rowPO).Item("CadRcdDate")
                End With

                With XLWS.Cells(8 + iRow, 8)
                    .Value = DS.Tables(0).Rows(rowPO).Item("OriginalSampleReceiptDate")
                End With

                With XLWS.Cells(8 + iRow, 9)
                    .Value = DS.Tables(0).Rows(rowPO).Item("FabricDescription")
                End With

                With XLWS.Cells(8 + iRow, ColDest)
                    .Value = DS.Tables(0).Rows(rowPO).Item("FabricOrigin")
                End With

                With XLWS.Cells(8 + iRow, ColColor)
                    .Value = DS.Tables(0).Rows(rowPO).Item("Factory")
                End With

                With XLWS.Cells(8 + iRow, ColFabric)
                    .Value = DS.Tables(0).Rows(rowPO).Item("FabricRcdTargetDate")
                End With


                With XLWS.Cells(8 + iRow, ColPackType)
                    .Value = DS.Tables(0).Rows(rowPO).Item("FabricRcdDate")
                End With

                With XLWS.Cells(8 + iRow, 14)
                    .Value = DS.Tables(0).Rows(rowPO).Item("SampleSendingDate")
                End With

                With XLWS.Cells(8 + iRow, 15)
                    .Value = DS.Tables(0).Rows(rowPO).Item("WashDesc")
                End With

                With XLWS.Cells(8 + iRow, 16)
                    .Value = DS.Tables(0).Rows(rowPO).Item("StyleDesc")
                End With

                With XLWS.Cells(8 + iRow, 17)
                    .Value = DS.Tables(0).Rows(rowPO).Item("EmbroideryDesc")
                End With

                With XLWS.Cells(8 + iRow, 18)
                    .Value = DS.Tables(0).Rows(rowPO).Item("PrintDesc")
                End With
                Dim gridValue As String = ""

                ' The filter matches every row in the table with this SampNo, not just the
                ' adjacent run. Its colours are joined with a trailing space each, so Red and Blue
                ' give "Red Blue ".
                rowsArrayPO = DS.Tables(0).Select("SampNo='" & DS.Tables(0).Rows(rowPO).Item("SampNo") & "'")

                For intPO = 0 To rowsArrayPO.Length - 1
                    gridValue = gridValue & rowsArrayPO(intPO).Item("Color") & " "
                Next
                With XLWS.Cells(8 + iRow, 19)
                    .Value = gridValue
                End With

                With XLWS.Cells(8 + iRow, 20)
                    .Value = ""
                End With

                With XLWS.Cells(8 + iRow, 20)
                    .Value = DS.Tables(0).Rows(rowPO).Item("SampleSize")
                End With
                With XLWS.Cells(8 + iRow, 21)
                    .Value = DS.Tables(0).Rows(rowPO).Item("TotPcs")
                    .HorizontalAlignment = Excel.Constants.xlRight
                End With

                With XLWS.Cells(8 + iRow, 22)
                    ' LCase makes both "y" and "Y" count as Available; every other value,
                    ' including "n", prints Not Available.
                    If LCase(DS.Tables(0).Rows(rowPO).Item("OrigSampleReq")) = "y" Then
                        .Value = "Available"
                    Else
                        .Value = "Not Available"
                    End If
                End With

                With XLWS.Cells(8 + iRow, 23)
                    .Value = DS.Tables(0).Rows(rowPO).Item("SpecChart")
                End With

                With XLWS.Cells(8 + iRow, 24)
                    .Value = DS.Tables(0).Rows(rowPO).Item("Pattern")
                End With

                With XLWS.Cells(8 + iRow, 25)
                    .Value = DS.Tables(0).Rows(rowPO).Item("Remarks")
                End With
AAA:
            Next
        Catch exp As Exception
            MsgBox(exp.ToString, MsgBoxStyle.Information, "Sample Status Report Sheet Saving")
        End Try


        Try
            ' Because this sits after the first Try, the progress window closes whether filling
            ' succeeded or failed.
            Common.CloseProcessingWindow(PleaseWait)
            ' When no CopyFolder setting exists, HtmlFilePath_For_Write is used as the folder.
            mySaveFolderLocation = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
            mySaveFolderLocation = mySaveFolderLocation + "\SampleStatusReport.Xls"


            ' SaveAs fails when a file of this name is already open. The handler below then saves
            ' under a name with a yyyyMMddHHmmss stamp, giving SampleStatusReport_ followed by 14
            ' digits.
            XLWB.SaveAs(mySaveFolderLocation, , , , , , XlSaveAsAccessMode.xlNoChange)
        Catch exp As Exception
            Try
                ' mySaveFolderLocation is reassigned here so that the later Process.Start opens
                ' the file that was actually written.
                mySaveFolderLocation = GetSetting("Mail", "Path", "CopyFolder", HtmlFilePath_For_Write)
                mySaveFolderLocation = mySaveFolderLocation + "\SampleStatusReport_" + Format(Now, "yyyyMMddHHmmss") + ".Xls"
                XLWB.SaveAs(mySaveFolderLocation, , , , , , XlSaveAsAccessMode.xlNoChange)
                MsgBox("File Already open in Same Name,Currently Stored in another File " + vbCrLf + vbCrLf + mySaveFolderLocation, MsgBoxStyle.Information)
            Catch exp1 As Exception
                MsgBox(exp.ToString, MsgBoxStyle.Information, "Sample Status Report Sheet Saving")
            End Try
        End Try

        Try
            ' The workbook is closed before the file is opened, so this hidden instance no longer
            ' holds it when the shell hands it to the user's Excel.
            XLWB.Close()
            Xl.Workbooks.Close()

            System.Diagnostics.Process.Start(mySaveFolderLocation)

            System.Windows.Forms.Application.DoEvents()
            ' Quit ends this instance. The Collect, WaitForPendingFinalizers and Collect sequence
            ' then finalizes the COM wrappers, letting the Excel process exit.
            Xl.Quit()
            Xl = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()

        Catch exp As Exception
            MsgBox(exp.ToString, MsgBoxStyle.Information, "Sample Status Report Sheet Opening...")
        End Try
    End Sub




#End Region

End Class
