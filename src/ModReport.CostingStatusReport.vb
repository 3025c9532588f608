' Builds the costing status report as one HTML page from the rows a single query returns, writes
' it to Report.html under the application's common data folder, and opens that file in a report
' form. Web_CostingStatusReport fetches the data set and adds an optional header block of fields
' shared by the selection, taken from the first row. It then adds one grid row per record; for
' each record it decodes the stored picture into a JPEG file under C:\XMLData, named by the row's
' index, and the row's IMG tag points at that file. HtmlText escapes the text cells and turns
' nulls into blanks, which also keeps stray "<TR" text out of the string that the row splicing
' later searches. Failures while building the page appear as message boxes, but the query call
' itself runs before the Try block.
Imports System.IO

Partial Module ModReport

#Region "Costing Status Report"
    ''' <summary>
    ''' The report is shown, not returned: the page goes to disk and into a form, and the function
    ''' result is never assigned. Each of SBuyer, SStyle, SGarment, SSeason and SUserCode set to "H"
    ''' moves that field out of the grid and into the header block. SGarment set to "D" only drops
    ''' the garment column. DetailRpt adds per-group cost columns and continuation rows, and
    ''' WithBuyerPrice adds the buyer price column.
    ''' </summary>
    Public Function Web_CostingStatusReport(ByVal strQuery As String, ByVal SBuyer As String, ByVal SGarment As String, ByVal SUserCode As String, ByVal SSeason As String, ByVal SStyle As String, ByVal DetailRpt As Boolean, ByVal WithBuyerPrice As Boolean)
        Dim myDataSet As New DataSet
        Dim sHTMLString As String
        Dim detailCostName As String
        Dim sHTMLHead As String
        Dim FNDetailbool As Boolean
        Dim imgid As String
        Dim dRow As DataRow
        Dim i As Int64
        Dim x As String
        Dim w, z As Integer
        Dim ow As New WovenServ.WovenService
        z = 130
        w = 90

        ' This call sits outside the Try block, so an exception from the service reaches the
        ' caller instead of a message box.
        myDataSet = ow.ReturnDatasetFromQuery(strQuery)
        Try
            ' Both the table count and the row count of the first table are checked.
            If myDataSet.Tables.Count > 0 AndAlso myDataSet.Tables(0).Rows.Count > 0 Then

                ' Header details are read from the first row only.
                dRow = myDataSet.Tables(0).Rows(0)
                ' The whole document is built in memory by concatenation before anything is
                ' written to disk.
                sHTMLString = sHTMLString & "<Html><Body>"
                sHTMLString = sHTMLString & "<center><Font  face=verdana Color=black size=1 align = Center><u><b>Costing Status Report</b></u></font></center><BR>"

                ' This label/value table only reaches the page if at least one flag is "H";
                ' otherwise it is built and then discarded.
                sHTMLHead = sHTMLHead & "<TABLE border=1 cellspacing=0 width = 50% bordercolordark=white bordercolorlight=gray>"

                If SBuyer = "H" Then
                    sHTMLHead = sHTMLHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    sHTMLHead = sHTMLHead & "<td align=Left Width = 30%><Font Size =  1 face = verdana><B>Buyer</B> </font></td>"
                    ' Trim runs before HtmlText, so a null Buyer fails in the conversion to String
                    ' and ends in the outer handler instead of printing a blank.
                    sHTMLHead = sHTMLHead & "<td align=Left Width = 70%><Font Size =  1 face = verdana>" & HtmlText(Trim(dRow("Buyer"))) & " &nbsp; </font></td>"
                    sHTMLHead = sHTMLHead & "</TR>"
                End If

                If SStyle = "H" Then
                    sHTMLHead = sHTMLHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    sHTMLHead = sHTMLHead & "<td align=Left Width = 30%><Font Size =  1 face = verdana><B>Style</B> </font></td>"
                    sHTMLHead = sHTMLHead & "<td align=Left Width = 70%><Font Size =  1 face = verdana>" & HtmlText(Trim(dRow("Style"))) & " &nbsp; </font></td>"
                    sHTMLHead = sHTMLHead & "</TR>"
                End If

                If SGarment = "H" Then
                    sHTMLHead = sHTMLHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    sHTMLHead = sHTMLHead & "<td align=Left Width = 30%><Font Size =  1 face = verdana><B>Garment</B> </font></td>"
                    sHTMLHead = sHTMLHead & "<td align=Left Width = 70%><Font Size =  1 face = verdana>" & HtmlText(Trim(dRow("Garment"))) & " &nbsp; </font></td>"
                    sHTMLHead = sHTMLHead & "</TR>"
                End If

                If SSeason = "H" Then
                    sHTMLHead = sHTMLHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    sHTMLHead = sHTMLHead & "<td align=Left Width = 30%><Font Size =  1 face = verdana><B>Season</B> </font></td>"
                    sHTMLHead = sHTMLHead & "<td align=Left Width = 70%><Font Size =  1 face = verdana>" & HtmlText(Trim(dRow("Season"))) & " &nbsp; </font></td>"
                    sHTMLHead = sHTMLHead & "</TR>"
                End If

                If SUserCode = "H" Then
                    sHTMLHead = sHTMLHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    sHTMLHead = sHTMLHead & "<td align=Left Width = 30%><Font Size =  1 face = verdana><B>Merchandiser</B> </font></td>"
                    sHTMLHead = sHTMLHead & "<td align=Left Width = 70%><Font Size =  1 face = verdana>" & HtmlText(Trim(dRow("Merchant"))) & " &nbsp; </font></td>"
                    sHTMLHead = sHTMLHead & "</TR>"
                End If

                ' With no "H" flag the grid follows the title directly.
                If SBuyer = "H" Or SGarment = "H" Or SStyle = "H" Or SSeason = "H" Or SUserCode = "H" Then
                    sHTMLString = sHTMLString & sHTMLHead
                End If
                ' The grid loop reassigns dRow for every record.
                dRow = Nothing

                ' The header cells below must match the data cells in the loop in both order and
                ' conditions. The same flag tests appear in both places, so changing only one side
                ' shifts every later column.
                sHTMLString = sHTMLString & "<BR><TABLE border=1 cellspacing=0 width = 1050 bordercolordark=white bordercolorlight=gray>"
                sHTMLString = sHTMLString & "<TR bordercolordark=White  bordercolorlight=Gray>"
                sHTMLString = sHTMLString & "<td align=Left width = 8%><Font Size = 1>Cost No</font></td>"
                sHTMLString = sHTMLString & "<td align=Left width = 8%><Font Size = 1>CostDt</font></td>"
                ' This third header cell sits above the thumbnail image cell that the loop emits
                ' third in every row.
                sHTMLString = sHTMLString & "<td align=Left width = 15%><Font Size = 1>Style</font></td>"
                If SUserCode <> "H" Then sHTMLString = sHTMLString & "<td align=Left width = 10%><Font Size = 1 face = verdana>Merchandiser</font></td>"
                If SBuyer <> "H" Then sHTMLString = sHTMLString & "<td align=Left width = 10%><Font Size =  1 face = verdana>Buyer</font></td>"
                sHTMLString = sHTMLString & "<td align=Left width = 9%><Font Size =  1 face = verdana>Division</font></td>"
                If SStyle <> "H" Then sHTMLString = sHTMLString & "<td align=Left width = 30%><Font Size =  1 face = verdana>Style</font></td>"
                sHTMLString = sHTMLString & "<td align=Left width = 16%><Font Size =  1 face = verdana>Fabric</font></td>"
                ' Garment drops out of the grid when SGarment is "D" or "H". With "H", garment
                ' appears in the header block instead.
                If SGarment <> "D" And SGarment <> "H" Then sHTMLString = sHTMLString & "<td align=Left width = 40%><Font Size =  1 face = verdana>Garment</font></td>"
                sHTMLString = sHTMLString & "<td align=Left width = 6%><Font Size =  1 face = verdana>Cost Size</font></td>"
                sHTMLString = sHTMLString & "<td align=Left width = 6%><Font Size =  1 face = verdana>Curr</font></td>"
                sHTMLString = sHTMLString & "<td align=Left width = 10%><Font Size =  1 face = verdana>Target Price(B)</font></td>"
                ' Detail mode adds the group name, the group's FNTotal and its TG and PG values,
                ' in that order.
                If DetailRpt = True Then
                    sHTMLString = sHTMLString & "<td align=Left width = 30%><Font Size =  1 face = verdana>Fabric</font></td>"
                    sHTMLString = sHTMLString & "<td align=Left width = 10%><Font Size =  1 face = verdana>Fabric Price</font></td>"
                    sHTMLString = sHTMLString & "<td align=Left width = 10%><Font Size =  1 face = verdana>Trim Price</font></td>"
                    sHTMLString = sHTMLString & "<td align=Left width = 10%><Font Size =  1 face = verdana>Process Price</font></td>"
                End If
                ' This column receives ArrivedPrice_Factory on a main row, or the FG value of a
                ' non-bold group on a continuation row.
                sHTMLString = sHTMLString & "<td align=Left width = 10%><Font Size =  1 face = verdana>Factory Price</font></td>"
                If WithBuyerPrice = True Then sHTMLString = sHTMLString & "<td align=Left width = 10%><Font Size =  1 face = verdana>Buyer Price</font></td>"
                ' These four headers match the cells that are spliced back into the main row after
                ' any group blocks are built.
                sHTMLString = sHTMLString & "<td align=Left width = 6%><Font Size =  1 face = verdana>With GSP</font></td>"
                sHTMLString = sHTMLString & "<td align=Left width = 10%><Font Size =  1 face = verdana>Approved</font></td>"
                sHTMLString = sHTMLString & "<td align=Left width = 10%><Font Size =  1 face = verdana>Approved_By</font></td>"
                sHTMLString = sHTMLString & "<td align=Left width = 10%><Font Size =  1 face = verdana>Approved_Dt</font></td>"

                sHTMLString = sHTMLString & "</TR>"
                With myDataSet
                    ' The index i doubles as the image file number, so row 0 uses 0.jpeg and row 1
                    ' uses 1.jpeg.
                    For i = 0 To .Tables(0).Rows.Count - 1
                        dRow = .Tables(0).Rows(i)
                        sHTMLString = sHTMLString & "<TR bordercolordark=White  bordercolorlight=Gray>"
                        sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("CostNo")) & " &nbsp;</font></td>"
                        ' A CostDt equal to 01/01/1900 renders as an empty cell.
                        sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(IIf(dRow("CostDt") = "01/01/1900", "", dRow("CostDt"))) & " &nbsp;</font></td>"
                        Try
                            Dim tempdataset As New DataSet
                            ' Val turns a non-numeric ImageId into 0 before the lookup.
                            tempdataset = ImageDS(Val(dRow("ImageId")))
                            Try
                                ' The file is deleted first so a picture left by an earlier run at
                                ' the same index cannot show up for a record that has none.
                                If System.IO.File.Exists("C:\XMLData\" & i & ".jpeg") Then
                                    System.IO.File.Delete("C:\XMLData\" & i & ".jpeg")
                                End If
                            Catch ex As Exception
                                ' The message does not stop the loop; the row is still built.
                                MsgBox("File Creation Error,Restart the System once", MsgBoxStyle.Information, "Costing Status")
                            End Try
                            ' A result with no tables leaves no file behind, because it was
                            ' already deleted above.
                            If tempdataset.Tables.Count > 0 Then
                                Try
                                    ' An empty first table throws on Rows(0), and the catch below
                                    ' removes the file.
                                    If IsDBNull(tempdataset.Tables(0).Rows(0).Item("ImageData")) = False Then

                                        ' Data of ten bytes or fewer counts as no picture. For
                                        ' example, an 8-byte value writes no file.
                                        If Val(tempdataset.Tables(0).Rows(0).Item("ImageData").length) > 10 Then

                                            Dim imageData As Byte() = DirectCast(tempdataset.Tables(0).Rows(0)("ImageData"), Byte())
                                            Dim stream As New System.IO.MemoryStream(imageData)

                                            ' TempImg keeps the last decoded image; it is disposed
                                            ' before the next one replaces it. The image uses the
                                            ' memory stream, which is left open.
                                            If TempImg IsNot Nothing Then TempImg.Dispose()
                                            TempImg = Image.FromStream(stream)
                                            ' Files are written to a fixed folder, so C:\XMLData
                                            ' must exist and be writable for pictures to appear.
                                            TempImg.Save("C:\XMLData\" & i & ".jpeg")
                                        Else
                                            If System.IO.File.Exists("C:\XMLData\" & i & ".jpeg") Then
                                                System.IO.File.Delete("C:\XMLData\" & i & ".jpeg")
                                            End If
                                        End If
                                    Else
                                        If System.IO.File.Exists("C:\XMLData\" & i & ".jpeg") Then
                                            System.IO.File.Delete("C:\XMLData\" & i & ".jpeg")
                                        End If
                                    End If
                                Catch ex As Exception
                                    ' Bytes that fail to decode as an image leave no file, so this
                                    ' row's IMG has nothing to load.
                                    If System.IO.File.Exists("C:\XMLData\" & i & ".jpeg") Then
                                        System.IO.File.Delete("C:\XMLData\" & i & ".jpeg")
                                    End If
                                End Try
                            End If
                        Catch ex As Exception
                            ' Any other image failure is reported here, and the row continues
                            ' without a picture.
                            MsgBox(ex.Message)
                        End Try

                        Dim FileSize As FileInfo
                        FileSize = New System.IO.FileInfo("C:\XMLData\" & i & ".jpeg")
                        z = z + 20
                        w = w + 10
                        ' The src is an absolute local path read when the page is displayed, so
                        ' the JPEG files must still exist when the form renders the page.
                        sHTMLString = sHTMLString & "<td align=center valign=middle><IMG valign=middle align=center height=50px width=50px src=""C:\XMLData\" & i & ".jpeg"" ></td>"

                        If SUserCode <> "H" Then
                            sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("Merchant")) & " &nbsp;</font></td>"
                        End If
                        If SBuyer <> "H" Then
                            sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("Buyer")) & " &nbsp;</font></td>"
                        End If
                        sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("Division")) & " &nbsp;</font></td>"

                        If SStyle <> "H" Then
                            sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("Style")) & " &nbsp;</font></td>"
                        End If
                        sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("Fabric")) & " &nbsp;</font></td>"
                        If SGarment <> "D" And SGarment <> "H" Then
                            sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("Garment")) & " &nbsp;</font></td>"
                        End If
                        sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("CostSize")) & " &nbsp;</font></td>"
                        sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("Curr")) & " &nbsp;</font></td>"
                        ' Prices go through Val and then "#0.00". For example, "12.5" prints as
                        ' 12.50 and 0.456 prints as 0.46.
                        sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("TargetPrice_Buyer")), "#0.00") & " &nbsp;</font></td>"


                        ' This marks where this record's price part begins, so the tail search
                        ' below only finds rows opened for this record.
                        Dim rowStart As Integer = sHTMLString.Length
                        ' True means the next group block goes on the main row. After the first
                        ' block, each further block opens its own continuation row.
                        FNDetailbool = True
                        If DetailRpt = True Then
                            ' When CNFGroup is positive, that group's block comes first and in
                            ' bold, with the arrived factory and buyer prices. Column names are
                            ' built from the number: CNFGroup 3 reads Group3, Group3_FNTotal, TG3
                            ' and PG3. A number with no matching columns throws into the outer
                            ' handler.
                            If Val(dRow("CNFGroup")) > 0 Then
                                If FNDetailbool = False Then sHTMLString = sHTMLString & "<TR bordercolordark=White  bordercolorlight=Gray><TD colspan=16>&nbsp;</TD>"
                                sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana><B>" & HtmlText(dRow("Group" & Val(dRow("CNFGroup")))) & " &nbsp; </B></font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana><B>" & Format(Val(dRow("Group" & Val(dRow("CNFGroup")) & "_FNTotal")), "#0.00") & " &nbsp;</B></font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana><B>" & Format(Val(dRow("TG" & Val(dRow("CNFGroup")))), "#0.00") & " &nbsp;</B></font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana><B>" & Format(Val(dRow("PG" & Val(dRow("CNFGroup")))), "#0.00") & " &nbsp;</B></font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana><B>" & Format(Val(dRow("ArrivedPrice_Factory")), "#0.00") & " &nbsp;</B></font></td>"
                                If WithBuyerPrice = True Then sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana><B>" & Format(Val(dRow("ArrivedPrice_Buyer")), "#0.00") & " &nbsp;</B></font></td>"
                                FNDetailbool = False
                            End If

                            ' Groups 1 to 4 are then checked in order, skipping the CNFGroup group
                            ' and any with a zero total. For example, with CNFGroup 2 and FNTotals
                            ' of 5, 0 and 3 for groups 1, 3 and 4, the record spans three rows:
                            ' group 2 in bold, then group 1, then group 4.
                            If Not Val(dRow("CNFGroup")) = 1 And Val(dRow("Group1_FNTotal")) > 0 Then
                                ' A continuation row starts with one empty cell spanning 16
                                ' columns before repeating the group cells.
                                If FNDetailbool = False Then sHTMLString = sHTMLString & "<TR bordercolordark=White  bordercolorlight=Gray><TD colspan=16>&nbsp;</TD>"
                                sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("Group1")) & " &nbsp; </font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("Group1_FNTotal")), "#0.00") & " &nbsp;</font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("TG1")), "#0.00") & " &nbsp;</font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("PG1")), "#0.00") & " &nbsp;</font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("FG1")), "#0.00") & " &nbsp;</font></td>"
                                If WithBuyerPrice = True Then sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("BG1")), "#0.00") & " &nbsp;</font></td>"
                                FNDetailbool = False
                            End If
                            If Not Val(dRow("CNFGroup")) = 2 And Val(dRow("Group2_FNTotal")) > 0 Then
                                If FNDetailbool = False Then sHTMLString = sHTMLString & "<TR bordercolordark=White  bordercolorlight=Gray><TD colspan=16>&nbsp;</TD>"
                                sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("Group2")) & " &nbsp; </font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("Group2_FNTotal")), "#0.00") & " &nbsp;</font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("TG2")), "#0.00") & " &nbsp;</font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("PG2")), "#0.00") & " &nbsp;</font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("FG2")), "#0.00") & " &nbsp;</font></td>"
                                If WithBuyerPrice = True Then sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("BG2")), "#0.00") & " &nbsp;</font></td>"
                                FNDetailbool = False
                            End If
                            If Not Val(dRow("CNFGroup")) = 3 And Val(dRow("Group3_FNTotal")) > 0 Then
                                If FNDetailbool = False Then sHTMLString = sHTMLString & "<TR bordercolordark=White  bordercolorlight=Gray><TD colspan=16>&nbsp;</TD>"
                                sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("Group3")) & " &nbsp; </font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("Group3_FNTotal")), "#0.00") & " &nbsp;</font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("TG3")), "#0.00") & " &nbsp;</font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("PG3")), "#0.00") & " &nbsp;</font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("FG3")), "#0.00") & " &nbsp;</font></td>"
                                If WithBuyerPrice = True Then sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("BG3")), "#0.00") & " &nbsp;</font></td>"
                                FNDetailbool = False
                            End If
                            If Not Val(dRow("CNFGroup")) = 4 And Val(dRow("Group4_FNTotal")) > 0 Then
                                If FNDetailbool = False Then sHTMLString = sHTMLString & "<TR bordercolordark=White  bordercolorlight=Gray><TD colspan=16>&nbsp;</TD>"
                                sHTMLString = sHTMLString & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("Group4")) & " &nbsp; </font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("Group4_FNTotal")), "#0.00") & " &nbsp;</font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("TG4")), "#0.00") & " &nbsp;</font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("PG4")), "#0.00") & " &nbsp;</font></td>"
                                sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("FG4")), "#0.00") & " &nbsp;</font></td>"
                                If WithBuyerPrice = True Then sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana>" & Format(Val(dRow("BG4")), "#0.00") & " &nbsp;</font></td>"
                                FNDetailbool = False
                            End If
                        Else
                            ' Without detail, only the arrived prices are shown, both in bold.
                            sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana><B>" & Format(Val(dRow("ArrivedPrice_Factory")), "#0.00") & " &nbsp;</B></font></td>"
                            If WithBuyerPrice = True Then sHTMLString = sHTMLString & "<td align=Right><Font Size =1 face = verdana><B>" & Format(Val(dRow("ArrivedPrice_Buyer")), "#0.00") & " &nbsp;</B></font></td>"
                        End If

                        ' These cells go on the main row, ahead of any continuation row opened by
                        ' a later group block.
                        Dim sTail As String = ""
                        ' HtmlText encodes any "<" in these values, so the cells cannot contain
                        ' the "<TR" text searched for below.
                        sTail = sTail & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("WithGSP")) & " &nbsp; </font></td>"
                        sTail = sTail & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(Trim(dRow("Approved"))) & " &nbsp; </font></td>"
                        sTail = sTail & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("ApprovedBy")) & " &nbsp; </font></td>"
                        sTail = sTail & "<td align=Left><Font Size =1 face = verdana>" & HtmlText(dRow("AppDt")) & " &nbsp; </font></td>"
                        ' The main row's own "<TR" was appended before rowStart, so the first
                        ' match is the first continuation row. The tail is inserted just before
                        ' it, closing out the main row; with no continuation rows, it goes at the
                        ' end.
                        Dim contPos As Integer = sHTMLString.IndexOf("<TR", rowStart, StringComparison.Ordinal)
                        If contPos < 0 Then contPos = sHTMLString.Length
                        sHTMLString = sHTMLString.Insert(contPos, sTail)

                        ' This closes whichever row is still open: the main row, or the last
                        ' continuation row.
                        sHTMLString = sHTMLString & "</TR>"
                        dRow = Nothing

                    Next
                    ' The table and document are closed once, after the last record.
                    sHTMLString = sHTMLString & "</table>"
                    sHTMLString = sHTMLString & "</Body></Html>"

                    ' Dir returns the file name when the file exists, and a nonzero length
                    ' triggers the delete.
                    If Len(Dir(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")) Then
                        Kill(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
                    End If

                    Dim fsHTML As FileStream
                    ' FileMode.Create would also truncate an existing file, so the page is
                    ' replaced on every run.
                    fsHTML = New FileStream(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html", FileMode.Create)
                    ' StreamWriter writes UTF-8 by default; closing it also closes the underlying
                    ' stream.
                    Dim mstream As New StreamWriter(fsHTML)
                    mstream.Write(sHTMLString)
                    mstream.Close()
                    fsHTML.Close()

                    Dim fpopup As New frmReports
                    ' The form's browser control loads the file from disk, which also resolves the
                    ' local image paths.
                    fpopup.WebControl.Navigate2(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
                    ' Show returns immediately, so several report windows can be open at once.
                    fpopup.Show()
                End With
            Else
                ' This message appears when the query returns no tables or no rows.
                MsgBox("Records Not available for Selections", MsgBoxStyle.Information, "Costing Status")
            End If
        Catch ex As Exception
            ' This catch covers everything after the query, including missing columns and
            ' file-writing errors.
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Sample Request Report")
        End Try
    End Function

    ''' <summary>
    ''' Every grid cell and header value passes through here. Nothing and DBNull both become an
    ''' empty string, so null fields print as blank cells.
    ''' </summary>
    Private Function HtmlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        ' CStr formats the value with the current culture before encoding, so, for example, A&B<C
        ' becomes A&amp;B&lt;C.
        Return System.Net.WebUtility.HtmlEncode(CStr(value))
    End Function
#End Region

End Module
