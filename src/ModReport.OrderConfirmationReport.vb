' Builds the order confirmation report in Word for one order. WOrdConfRpt fetches the order's
' report data from the web service as XML and turns it into a DataSet whose tables come in pairs:
' a one-cell header table naming a section, followed by that section's data. It writes each
' section into a fixed table of the OCReport.Doc template, then saves a copy under LatestReports.
' Sections share state through locals, so tblProdMax must arrive before Process and Color, and
' Quantity and Assort must arrive before Color. TempDT supplies the production grid with an
' appended total row.
Partial Module ModReport


    ''' <summary>
    ''' Saves the result as LatestReports\OCR.Doc beside the executable. The Word window is made
    ''' visible before any cell is filled, so the user watches the document being built.
    ''' </summary>
    Public Sub WOrdConfRpt(ByVal lngOrderId As Long)
        Dim dsOC As DataSet
        Dim dtQty As DataTable, dtAssort As DataTable
        Dim arrRows() As DataRow
        Dim i As Integer, j As Integer, k As Integer, m As Integer, n As Integer
        Dim lngTotOrderQty As Double, lngTotShipQty As Double, lngTotQty As Double
        Dim lngCount As Integer, intProdMax As Integer, intColorCount As Integer
        Dim dblColor() As Double
        Dim lngOrderNo As Long
        Dim strVar() As Object, strOCRPath As String
        Dim objOC As New WovenServ.WovenService()
        Dim strOutPut As String
        Dim oApp As Word.Application
        Dim doDoc As Word.Document
        dsOC = New DataSet
        ReDim strVar(0)
        ' Dir returns an empty string when the path does not exist, so a zero length means the
        ' template is missing and the report stops before the service is called or Word is
        ' started.
        If Len(Dir(Application.StartupPath & "\Templates\OCReport.Doc")) = 0 Then
            MsgBox("Required File Not Found in Following Location," & vbCrLf & Application.StartupPath & "\Templates\OCReport.Doc,Pls Contact Administrator", MsgBoxStyle.Information, "Order Confirmation Report")
            Exit Sub
        End If
        ' The cursor goes back to default both after a successful save and in the Catch block; the
        ' early exit above happens before the wait cursor is set.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Val turns the order id into a Double for the service call; the reply's XML goes to
        ' GetDataSet, whose tables the loop below reads as header and data pairs.
        strOutPut = objOC.OCRPrint(Val(lngOrderId)).OuterXml
        dsOC = GetDataSet(strOutPut, "")

        ' Lets pending window messages run so the wait cursor and form repaint before Word is
        ' started.
        Application.DoEvents()
        Application.DoEvents()
        oApp = New Word.ApplicationClass
        doDoc = New Word.DocumentClass
        Try
            oApp = New Word.ApplicationClass
            doDoc = oApp.Documents.Open(Application.StartupPath & "\Templates\OCReport.Doc")
            oApp.Visible = True
            oApp.ShowMe()
            oApp.Activate()
            Application.DoEvents()
            ' Steps two tables at a time: table i is a header whose first cell holds the section
            ' name, and table i + 1 holds that section's rows. After the rename, the Trim
            ' comparison in each block picks the one section to fill; a section name matching none
            ' of the blocks is passed over.
            For i = 0 To dsOC.Tables.Count - 1 Step 2
                dsOC.Tables(i).TableName = dsOC.Tables(i).Rows(0)(0)
                If dsOC.Tables.Contains("tblBuyer") Then
                    If Trim(dsOC.Tables(i).TableName) = "tblBuyer" Then
                        With doDoc.Tables.Item(1)
                            .Cell(1, 2).Range.Text = Trim(dsOC.Tables(i + 1).Rows(0)("Buyer"))
                            .Cell(1, 4).Range.Text = Trim(dsOC.Tables(i + 1).Rows(0)("OrderDt"))
                            .Cell(2, 2).Range.Text = Trim(dsOC.Tables(i + 1).Rows(0)("Sty_OrderNo"))
                            .Cell(2, 4).Range.Text = Trim(dsOC.Tables(i + 1).Rows(0)("ShipDt"))
                            ' The format #0.00 keeps at least one integer digit and two decimals,
                            ' so 1234.5 prints as 1234.50 and 0.4 as 0.40.
                            .Cell(3, 2).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("OrderQty")), "#0.00")
                            .Cell(3, 4).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("ShipQty")), "#0.00")
                            .Cell(3, 6).Range.Text = Trim(dsOC.Tables(i + 1).Rows(0)("ActShipDt"))
                            ' Row 4 is only written once an actual ship date exists. A DelayDays
                            ' of zero or less counts as on time; for example, 3 writes "No" and "3
                            ' Days".
                            If Len(Trim(dsOC.Tables(i + 1).Rows(0)("ActShipDt"))) > 0 Then
                                If Val(dsOC.Tables(i + 1).Rows(0)("DelayDays")) <= 0 Then
                                    .Cell(4, 4).Range.Text = "Yes"
                                    .Cell(4, 6).Range.Text = "No"
                                Else
                                    .Cell(4, 4).Range.Text = "No"
                                    .Cell(4, 6).Range.Text = Val(dsOC.Tables(i + 1).Rows(0)("DelayDays")) & " Days"
                                End If
                            End If
                        End With
                    End If
                End If

                If dsOC.Tables.Contains("tblProdDate") Then
                    If Trim(dsOC.Tables(i).TableName) = "tblProdDate" Then
                        With doDoc.Tables.Item(1)
                            ' Production start and end dates share table 1 with the buyer section,
                            ' in column 2 of rows 4 and 5.
                            .Cell(4, 2).Range.Text = Trim(dsOC.Tables(i + 1).Rows(0)("StartDate"))
                            .Cell(5, 2).Range.Text = Trim(dsOC.Tables(i + 1).Rows(0)("EndDate"))

                        End With
                    End If
                End If

                If dsOC.Tables.Contains("tblQty") Then
                    If Trim(dsOC.Tables(i).TableName) = "tblQty" Then
                        ' Word table 2 is the quantity and value summary: column 2 takes each
                        ' quantity and column 3 its value.
                        With doDoc.Tables.Item(2)
                            .Cell(2, 2).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FEstQty")), "#0.00")
                            .Cell(2, 3).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FEstVal")), "#0.00")

                            .Cell(3, 2).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FOrdered")), "#0.00")
                            .Cell(3, 3).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FOrderedVal")), "#0.00")

                            .Cell(4, 2).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FRecd")), "#0.00")
                            .Cell(4, 3).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FRecdVal")), "#0.00")

                            .Cell(5, 2).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FQCPass")), "#0.00")
                            .Cell(5, 3).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FQCPassval")), "#0.00")

                            .Cell(6, 2).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FRetQty")), "#0.00")
                            .Cell(6, 3).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FRetVal")), "#0.00")

                            .Cell(7, 2).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FIssued")), "#0.00")
                            .Cell(7, 3).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FIssuedVal")), "#0.00")
                            .Cell(7, 5).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("RejPer")), "#0.00")


                            .Cell(8, 2).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("ShipQty")), "#0.00")
                            .Cell(8, 3).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("ShipQtyVal")), "#0.00")
                            .Cell(8, 5).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("ExpoAvg")), "#0.00")

                            ' Rows 9 and 10 repeat the ordered and estimated figures already
                            ' written to rows 3 and 2.
                            .Cell(9, 2).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FOrdered")), "#0.00")
                            .Cell(9, 3).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FOrderedVal")), "#0.00")

                            .Cell(10, 2).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FEstQty")), "#0.00")
                            .Cell(10, 3).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(0)("FESTVal")), "#0.00")

                        End With
                    End If
                End If
                If dsOC.Tables.Contains("tblDefectReason") Then
                    If Trim(dsOC.Tables(i).TableName) = "tblDefectReason" Then
                        With doDoc.Tables.Item(2)
                            For m = 0 To dsOC.Tables(i + 1).Rows.Count - 1
                                ' Reason m lands in row m + 3, column 4, so the first reason sits
                                ' beside row 3 of the summary.
                                .Cell(m + 3, 4).Range.Text = Trim(dsOC.Tables(i + 1).Rows(m)("PurPose"))
                            Next
                        End With
                    End If
                End If

                'new label add-fabric and trims
                If dsOC.Tables.Contains("tblFabricSupplier") Then
                    If Trim(dsOC.Tables(i).TableName) = "tblFabricSupplier" Then
                        With doDoc.Tables.Item(2)

                            .Cell(1, 4).Range.Text = "Fabric supplier : " & Trim(dsOC.Tables(i + 1).Rows(0)("VendorName"))

                        End With
                    End If
                End If

                If dsOC.Tables.Contains("tblTrimsDtl") Then
                    If Trim(dsOC.Tables(i).TableName) = "tblTrimsDtl" Then
                        ' Each trim record fills row j + 2, below the header row of table 3, and
                        ' then a row is appended so the next record has a row to write into; the
                        ' last pass leaves one empty row at the end.
                        For j = 0 To dsOC.Tables(i + 1).Rows.Count - 1
                            With doDoc.Tables.Item(3)
                                .Cell(j + 2, 1).Range.Text = Trim(dsOC.Tables(i + 1).Rows(j)("ItemDesc"))
                                .Cell(j + 2, 2).Range.Text = Trim(dsOC.Tables(i + 1).Rows(j)("It_GarColor"))
                                .Cell(j + 2, 3).Range.Text = Trim(dsOC.Tables(i + 1).Rows(j)("It_GRSize"))
                                ' Consumption keeps three decimals, unlike the other columns.
                                .Cell(j + 2, 4).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(j)("Cons")), "#0.000")
                                .Cell(j + 2, 5).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(j)("FEstQty")), "#0.00")
                                .Cell(j + 2, 6).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(j)("Fordered")), "#0.00")
                                .Cell(j + 2, 7).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(j)("FIssued")), "#0.00")
                                .Cell(j + 2, 8).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(j)("Rate")), "#0.00")
                                .Cell(j + 2, 9).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(j)("Price")), "#0.00")
                                .Cell(j + 2, 10).Range.Text = Format(Val(dsOC.Tables(i + 1).Rows(j)("Bal")), "#0.00")

                                ' These totals sum the value columns ForderedVal, FIssuedVal and
                                ' BalPrice, not quantities. The totals are Double, so each
                                ' addition keeps its fractional part.
                                lngTotOrderQty = lngTotOrderQty + Val(dsOC.Tables(i + 1).Rows(j)("ForderedVal"))
                                lngTotShipQty = lngTotShipQty + Val(dsOC.Tables(i + 1).Rows(j)("FIssuedVal"))
                                lngTotQty = lngTotQty + Val(dsOC.Tables(i + 1).Rows(j)("BalPrice"))

                                .Rows.Add()
                            End With
                        Next

                        ' The totals are written only after every trim row has been read, into
                        ' column 2 of the first three rows of table 4.
                        With doDoc.Tables.Item(4)
                            .Cell(1, 2).Range.Text = Format(Val(lngTotOrderQty), "#0.00")
                            .Cell(2, 2).Range.Text = Format(Val(lngTotShipQty), "#0.00")
                            .Cell(3, 2).Range.Text = Format(Val(lngTotQty), "#0.00")
                        End With
                    End If
                End If

                If dsOC.Tables.Contains("tblProdMax") Then
                    If Trim(dsOC.Tables(i).TableName) = "tblProdMax" Then
                        ' The process count is kept for the later Process and Color sections.
                        ' Splitting cell (1, 3) into that many columns gives header row 1 one
                        ' column per process, from column 3 onward.
                        intProdMax = Val(dsOC.Tables(i + 1).Rows(0)("intProdMax"))
                        With doDoc.Tables.Item(5)
                            .Cell(1, 3).Split(, intProdMax)
                        End With
                    End If
                End If

                If dsOC.Tables.Contains("Quantity") Then
                    If Trim(dsOC.Tables(i).TableName) = "Quantity" Then
                        dtQty = New DataTable
                        ' Only the reference is kept; the Color section reads it, so this section
                        ' must come first.
                        dtQty = dsOC.Tables(i + 1)
                    End If
                End If

                If dsOC.Tables.Contains("Assort") Then
                    If Trim(dsOC.Tables(i).TableName) = "Assort" Then
                        dtAssort = New DataTable
                        dtAssort = dsOC.Tables(i + 1)
                    End If
                End If
                If dsOC.Tables.Contains("Process") Then
                    If Trim(dsOC.Tables(i).TableName) = "Process" Then
                        With doDoc.Tables.Item(5)
                            ' Process names fill header columns 3 to intProdMax + 2, so the
                            ' Process data needs at least intProdMax rows, in column order.
                            For m = 0 To intProdMax - 1
                                .Cell(1, m + 3).Range.Text = Trim(dsOC.Tables(i + 1).Rows(m)("ProdName"))
                            Next
                        End With
                    End If
                End If
                If dsOC.Tables.Contains("Color") Then
                    If Trim(dsOC.Tables(i).TableName) = "Color" Then
                        With doDoc.Tables.Item(5)
                            intColorCount = dsOC.Tables(i + 1).Rows.Count
                            ' dblColor holds intProdMax + 1 running totals: slot 0 for the
                            ' assortment quantity, and slots 1 to intProdMax for one process
                            ' column each.
                            ReDim dblColor(intProdMax)
                            For m = 0 To dsOC.Tables(i + 1).Rows.Count - 1
                                .Rows.Add()
                                .Cell(m + 2, 1).Range.Text = dsOC.Tables(i + 1).Rows(m)("Color")
                                ' The color serial is forced to an integer and quoted in the
                                ' filter; only the first assortment match is shown in column 2.
                                arrRows = dtAssort.Select(" Colorslno = '" & CInt(dsOC.Tables(i + 1).Rows(m)("colorSlNo")) & "'")
                                If arrRows.Length > 0 Then
                                    .Cell(m + 2, 2).Range.Text = arrRows(0)("Qty")
                                    .Cell(m + 2, 2).Range.Bold = 1
                                    .Cell(m + 2, 2).Range.Paragraphs.Alignment = Word.WdParagraphAlignment.wdAlignParagraphRight
                                    dblColor(0) += arrRows(0)("Qty")
                                End If
                                ' The k-th matching quantity row is taken as the k-th process, so
                                ' a color needs at least intProdMax rows in process order. A color
                                ' with no match keeps blank process cells and adds nothing to the
                                ' totals.
                                arrRows = dtQty.Select(" ColorSlNo = '" & CInt(dsOC.Tables(i + 1).Rows(m)("colorSlNo")) & "'")
                                If arrRows.Length > 0 Then
                                    For k = 0 To intProdMax - 1
                                        .Cell(m + 2, k + 3).Range.Text = arrRows(k)("prodQty")

                                        .Cell(m + 2, k + 3).Range.Paragraphs.Alignment = Word.WdParagraphAlignment.wdAlignParagraphRight
                                        dblColor(k + 1) += arrRows(k)("prodQty")
                                    Next

                                End If
                            Next

                            .Rows.Add()
                            ' The total row comes after the header and one row per color: with 3
                            ' colors, the colors fill rows 2 to 4 and Total goes in row 5.
                            .Cell(dsOC.Tables(i + 1).Rows.Count + 2, 1).Range.Text = "Total"
                            .Cell(dsOC.Tables(i + 1).Rows.Count + 2, 1).Range.Bold = 1

                            .Cell(dsOC.Tables(i + 1).Rows.Count + 2, 2).Range.Text = dblColor(0)
                            .Cell(dsOC.Tables(i + 1).Rows.Count + 2, 2).Range.Bold = 1
                            .Cell(dsOC.Tables(i + 1).Rows.Count + 2, 2).Range.Paragraphs.Alignment = Word.WdParagraphAlignment.wdAlignParagraphRight
                            For m = 1 To intProdMax
                                .Cell(dsOC.Tables(i + 1).Rows.Count + 2, m + 2).Range.Text = dblColor(m)
                                .Cell(dsOC.Tables(i + 1).Rows.Count + 2, m + 2).Range.Bold = 1
                                .Cell(dsOC.Tables(i + 1).Rows.Count + 2, m + 2).Range.Paragraphs.Alignment = Word.WdParagraphAlignment.wdAlignParagraphRight
                            Next
                        End With
                    End If
                End If

                If dsOC.Tables.Contains("TblProduction") Then
                    If Trim(dsOC.Tables(i).TableName) = "TblProduction" Then
                        Dim dtTemp As DataTable
                        dtTemp = New DataTable
                        ' TempDT returns the production rows plus a final total row, which the
                        ' loop below prints in bold.
                        dtTemp = TempDT(dsOC.Tables(i + 1))
                        With doDoc.Tables.Item(5)
                            ' Splitting cell (1, 2) into Columns.Count - 1 pieces gives the header
                            ' one cell per data column, column 1 included; with 4 data columns,
                            ' cell 2 becomes three cells.
                            .Cell(1, 2).Split(, dtTemp.Columns.Count - 1)
                            For j = 0 To dtTemp.Columns.Count - 1
                                .Cell(1, j + 1).Range.Text = Trim(dtTemp.Columns(j).ColumnName)
                                .Cell(1, j + 1).Range.Paragraphs.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
                            Next
                            ' n starts at zero and rises with m, so each pass reads the same row
                            ' it writes. lngCount counts columns from 1 within a row and is reset
                            ' after each row. Row m goes to Word row m + 2, below the captions.
                            For m = n To dtTemp.Rows.Count - 1
                                .Rows.Add()
                                For j = 0 To dtTemp.Columns.Count - 1
                                    lngCount = lngCount + 1
                                    .Cell(m + 2, lngCount).Range.Text = Trim(dtTemp.Rows(n)(j))
                                    ' The first column, the row caption, is left aligned and the
                                    ' figures right aligned; the last row is the total from
                                    ' TempDT, hence bold.
                                    If lngCount = 1 Then
                                        .Cell(m + 2, lngCount).Range.Paragraphs.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
                                    Else
                                        .Cell(m + 2, lngCount).Range.Paragraphs.Alignment = Word.WdParagraphAlignment.wdAlignParagraphRight
                                    End If
                                    If m = dtTemp.Rows.Count - 1 Then
                                        .Cell(m + 2, lngCount).Range.Bold = 1
                                    End If
                                Next
                                n = n + 1
                                lngCount = 0
                            Next

                        End With
                    End If
                End If

            Next
            Application.DoEvents()
            ' SaveAs uses a fixed name, so each run replaces the previous report; the Word window
            ' stays open for the user.
            doDoc.SaveAs(Application.StartupPath & "\LatestReports\OCR.Doc")
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox("Order For Production Created SuccessFully", MsgBoxStyle.Information, "OC Reports")
        Catch ex As Exception

            ' When the error text says Word could not save because the file is open elsewhere,
            ' nothing is shown and only the cursor is reset. Any other error gets one more save
            ' attempt and its full text in a message box.
            If InStr(ex.ToString(), "Word cannot save this file because it is already open elsewhere", CompareMethod.Binary) = 0 Then
                doDoc.SaveAs(Application.StartupPath & "\LatestReports\OCR.Doc")
                MsgBox(ex.ToString(), MsgBoxStyle.Information, "OC Reports")
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The production section as the report prints it: its rows, then one total row that sums each
    ''' numeric column under the first column's caption "Total".
    ''' </summary>
    Private Function TempDT(ByVal dtProduction As DataTable) As DataTable
        ' The copy carries both the schema and the rows, so the caller's table is left unchanged
        ' and the new row fits the same columns.
        Dim dtTemp As DataTable = dtProduction.Copy()
        Dim drTotal As DataRow = dtTemp.NewRow()
        Dim drRow As DataRow
        Dim intCol As Integer
        Dim dblTotal As Double
        ' Column 0 takes the caption, so it must accept text; every later column gets a Double
        ' sum.
        drTotal(0) = "Total"
        For intCol = 1 To dtTemp.Columns.Count - 1
            dblTotal = 0
            ' The sums come from dtProduction, not the copy, so the total row can never count
            ' itself.
            For Each drRow In dtProduction.Rows
                ' Appending an empty string turns DBNull into text that Val reads as 0, so values
                ' "10", null and "2.5" total 12.5.
                dblTotal = dblTotal + Val(drRow(intCol) & "")
            Next
            drTotal(intCol) = dblTotal
        Next
        ' Because it is added last, the total is the final row, which WOrdConfRpt relies on when
        ' it bolds the last row.
        dtTemp.Rows.Add(drTotal)
        Return dtTemp
    End Function

End Module
