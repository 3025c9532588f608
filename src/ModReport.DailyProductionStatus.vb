Option Strict Off
Option Explicit On
Imports BarcodeLib.Barcode.WinForms
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Partial Module ModReport


    ''' <summary>
    ''' Builds the daily production status report as an HTML page and opens it in a frmReports
    ''' window. StrCond is appended right after the fixed join conditions, so it must be empty or
    ''' begin with a connector such as " and ...". strProcess and StrDate are printed only as
    ''' heading lines. blnColorSize chooses between a per-color-and-size layout and a per-color
    ''' layout.
    ''' </summary>
    Public Sub Win_DailyProdStatus(ByVal StrCond As String, ByVal strProcess As String, ByVal blnColorSize As Boolean, Optional ByVal StrDate As String = "")

        Dim strHTML As String
        Dim rsRs As DataSet
        Dim i As Integer
        Dim strQuery As String, strTemp As String
        Dim objXml As New Xml.XmlDocument

        rsRs = New DataSet
        strQuery = ""
        ' The query batch starts with set DateFormat mdy, so any date literal inside StrCond is
        ' read month first: 03/04 means March 4. The DOS version below uses dmy instead, so the
        ' same condition string can select different days in the two reports.
        strQuery = strQuery & "set DateFormat mdy"

        ' With blnColorSize, the size detail table is joined on ProdNo and Color, and rows are
        ' grouped down to each size. Each result row is therefore one work order, unit, color,
        ' size and process, carrying ColorQty and SizeQty sums.
        If blnColorSize = True Then
            ' WoNoDt joins the work order number and the date in SQL Server style 103
            ' (dd/mm/yyyy). Work order 125 dated 4 March therefore shows as 125-04/03/ followed by
            ' the year.
            strTemp = strQuery & " Select P.ProdName as ProdName,Sum(C.TotQty) as ColorQty, Sum(S.nQty) as SizeQty, convert(Varchar(10),H.WoNo) +'-'+ convert(varchar(10),H.WoDt,103) as WoNoDt,G.AccName,C.Color as Color,S.ASize" & _
                            " From " & _
                            " tblwoHdr H,tblGenMst G,tblDlyProdHdr D,tblDlyProdColorDtl C, " & _
                            " tblDlyProdSizeDtl S,tblCompanyMst Co,tblBuyerMst B, " & _
                            " tblGarmentMst GM,tblOrderDtl O,tblProdProcessMst P" & _
                            " where O.GarmentId=GM.GarmentId and G.AccId = H.UnitId and D.WoNo = H.WoNo and " & _
                            " D.ProdNo = C.ProdNo And S.ProdNo = C.ProdNo " & _
                            " And S.Color = C.Color and O.OrderId  = H.OrderId and " & _
                            " O.CompanyID = Co.CompanyId and P.ProdProcessId = d.ProdProcessId and " & _
                            " O.Buyerid = B.BuyerId And O.GarmentId = Gm.GarmentId " & Trim(StrCond) & _
                            " Group By H.WoNo,H.WoDt,G.AccName,C.color,S.ASize,P.ProdName "
        Else
            ' Without size detail, the grouping stops at the color. Only the ColorQty sum is
            ' returned for each work order, unit, color and process.
            strTemp = strQuery & " Select Sum(C.TotQty) as ColorQty, " & _
                            " convert(Varchar(10),H.WoNo) +'-'+ convert(varchar(10),H.WoDt,103) as WoNoDt,G.AccName,C.Color,P.ProdName as ProdName" & _
                            " From " & _
                            " tblwoHdr H,tblGenMst G,tblDlyProdHdr D,tblDlyProdColorDtl C, " & _
                            " tblCompanyMst Co,tblBuyerMst B, " & _
                            " tblGarmentMst GM,tblOrderDtl O,tblProdProcessMst P" & _
                            " where G.AccId = H.UnitId and C.WoNo = H.WoNo and " & _
                            " D.ProdNo = C.ProdNo  " & _
                            " And O.OrderId  = H.OrderId and " & _
                            " O.CompanyID = Co.CompanyId and " & _
                            " P.ProdProcessId = d.ProdProcessId and " & _
                            " O.Buyerid = B.BuyerId And O.GarmentId = Gm.GarmentId " & Trim(StrCond) & _
                            " Group By H.WoNo,H.WoDt,G.AccName,C.color,P.ProdName"
        End If

        Dim objTNAServ As New WovenServ.WovenService
        rsRs = New DataSet
        Dim strFinalResult As String
        Dim strWoNo As String
        Dim objRow, objNewsRow As DataRow
        Try
            ' The service runs the batch and returns XML. Its OuterXml text is handed to
            ' GetDataSet, and the report reads the first table of the resulting DataSet.
            strFinalResult = objTNAServ.ExecuteQuery(Trim(strTemp)).OuterXml
            rsRs = GetDataSet(strFinalResult, "")

            ' The page is assembled as one string: title, process name and date lines first, then
            ' the table, then the closing tags.
            strHTML = "<HTML> <Boby>"
            strHTML = strHTML + "<center><Font face ='Courier New' size=4><b>" & "Daily Production Status Reports" & "</b></font></center><BR>"
            strHTML = strHTML & "<center><Font face ='Courier New' size=4><b>" & Trim(strProcess) & "</b></font><BR><BR>"
            strHTML = strHTML & "<center><Font face ='Courier New' size=2> " & Trim(StrDate) & "</font><BR>"
            If rsRs.Tables.Count <> 0 Then

                ' The first row's WoNoDt seeds strWoNo. The loop compares each row against it to
                ' decide whether the work order and unit cells repeat.
                objRow = rsRs.Tables(0).Rows(0)
                strWoNo = rsRs.Tables(0).Rows(0).Item("WoNoDt")

                strHTML = strHTML & "<table Border = 1 cellspacing=0 width = 500 Align = Center bordercolordark=white bordercolorlight=gray>"
                strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strHTML = strHTML & "<td  width=85 align  = Center><Font size = 2>WoNo/Date</Font></td>"
                strHTML = strHTML & "<td width= 155 align =  Center ><Font size = 2>Unit</Font> </td>"
                ' The header cells must match the data cells written per row below. The color/size
                ' layout has six columns and the color-only layout has four.
                If blnColorSize = True Then
                    strHTML = strHTML & "<td width=70 align  =  center><Font size = 2>Color</Font></td>"
                    strHTML = strHTML & "<td width=70 align =  center><Font size = 2>Color Qty</Font></td>"
                    strHTML = strHTML & "<td width=70 align  = center><Font size = 2>Size</Font></td>"
                    strHTML = strHTML & "<td width=70 align =  center><Font size = 2>Size Qty</Font></td>"
                Else
                    strHTML = strHTML & "<td width=140><Font size = 2>color</Font> </td>"
                    strHTML = strHTML & "<td width=70><Font size = 2>Qty</Font> </td>"

                End If
                For i = 0 To rsRs.Tables(0).Rows.Count - 1


                    objNewsRow = rsRs.Tables(0).Rows(i)

                    strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    ' A row whose WoNoDt matches the last printed one gets blank work order and
                    ' unit cells. Rows in the order A, A, B therefore show A, a blank, then B. The
                    ' first row always prints in full because i is 0.
                    If i > 0 And Trim(strWoNo) = Trim(objNewsRow.Item("WonoDt")) Then
                        strHTML = strHTML & "<td><font size=2>&nbsp;</font></td>"
                        strHTML = strHTML & "<td><font size=2>&nbsp;</font></Td>"
                    Else
                        strHTML = strHTML & "<td><font size=2>" & Trim(objNewsRow.Item("WonoDt")) & "&nbsp;</font></td>"
                        ' The unit name is cut to its first 20 characters to fit the 155-wide
                        ' column.
                        strHTML = strHTML & "<td><font size=2>" & Left(Trim(objNewsRow.Item("AccName")), 20) & "&nbsp;</font></Td>"
                        ' strWoNo moves only when a new work order is printed. Blanked rows
                        ' compare against the value from the last full row.
                        strWoNo = Trim(objNewsRow.Item("WonoDt"))
                    End If
                    If blnColorSize = True Then

                        strHTML = strHTML & "<td><font size=2>" & Trim(objNewsRow.Item("Color")) & "&nbsp;</font></td>"
                        ' Val turns the quantity field into a number; text that does not start
                        ' with digits becomes 0.
                        strHTML = strHTML & "<td align = Right><font size=2>" & Val(objNewsRow.Item("ColorQty")) & "&nbsp;</font></td>"
                        strHTML = strHTML & "<td><font size=2>" & Trim(objNewsRow.Item("ASize")) & "&nbsp;</font></td>"
                        strHTML = strHTML & "<td align = Right><font size=2>" & Val(objNewsRow.Item("SizeQty")) & "&nbsp;</font></td>"
                    Else
                        strHTML = strHTML & "<td><font size=2>" & Trim(objNewsRow.Item("color")) & "&nbsp;</font></td>"
                        strHTML = strHTML & "<td align  = Right><font size=2 align = Right>" & Val(objNewsRow.Item("colorQty")) & "&nbsp;</font></td>"
                    End If
                    objNewsRow = Nothing
                Next i
                strHTML = strHTML & " </Table> </Center>"
                objRow = Nothing
                strHTML = strHTML & "</Body></Html>"
                ' FileMode.Create truncates or creates Report.html under the common application
                ' data folder. Each run replaces the previous report file at that fixed path.
                Dim objFs As New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", System.IO.FileMode.Create)
                Dim objStreamWriter As New System.IO.StreamWriter(objFs)
                objStreamWriter.Write(strHTML)
                ' Closing the writer flushes the HTML to disk before the browser control is told
                ' to load the file. Navigating first could show a partial page.
                objStreamWriter.Close()
                objFs.Close()

                Dim objfrmreports As New frmReports

                ' The form's browser control loads the saved file, and the window is shown without
                ' blocking this method.
                objfrmreports.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                objfrmreports.Show()


            Else
                MsgBox("No Records founds ", MsgBoxStyle.Information, "Time and Action Reports")
            End If
        Catch ex As Exception
            ' Any failure in the query, the data conversion, the file write or the form is
            ' reported in a message box and the method ends.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Daily Production Status Report")
        End Try


    End Sub

    ''' <summary>
    ''' Prints the same production data as a plain-text page through DosPrint, adding an order/style
    ''' column. Unlike the HTML version, it takes no date line.
    ''' </summary>
    Public Sub Dos_DailyProdStatus(ByVal StrCond As String, ByVal strProcess As String, ByVal blnColorSize As Boolean)

        Dim objTnaServ As New WovenServ.WovenService
        Dim objXml As New Xml.XmlDocument

        Dim rsRs As DataSet
        rsRs = New DataSet
        Dim lobjDosprint As New DosPrint
        Dim strSQLQueryString As String, strTemp, strFinalResult As String

        strSQLQueryString = ""
        strSQLQueryString = strSQLQueryString & "set DateFormat Dmy"
        Try
            With lobjDosprint

                ' Margins and page size are set before any header or table is printed, so the
                ' later output is laid out against them.
                .LeftMargin = 2
                .TopMargin = 1
                .BottomMargin = 1
                .PageHeight = 72
                .AllowPageNo = True
                .PageWidth = 70

            End With


            If blnColorSize = True Then
                ' IponoStyle joins the order's Ipono and Style with a slash, for example
                ' 4501/ST22. Both fields are also added to the Group By so the select stays valid.
                strTemp = strSQLQueryString & " Select P.ProdName as ProdName,Sum(C.TotQty) as ColorQty, Sum(S.nQty) as SizeQty, convert(Varchar(10),H.WoNo) +'-'+ convert(varchar(10),H.WoDt,103) as WoNoDt,G.AccName,C.Color as Color,S.ASize," & _
                                " Convert(varchar(10),O.Ipono) + '/' + Convert(varchar(20),O.Style) as IponoStyle" & _
                                " From " & _
                                " tblwoHdr H,tblGenMst G,tblDlyProdHdr D,tblDlyProdColorDtl C, " & _
                                " tblDlyProdSizeDtl S,tblCompanyMst Co,tblBuyerMst B, " & _
                                " tblGarmentMst GM,tblOrderDtl O,tblProdProcessMst P" & _
                                " where G.AccId = H.UnitId and D.WoNo = H.WoNo and " & _
                                " D.ProdNo = C.ProdNo And S.ProdNo = C.ProdNo " & _
                                " And S.Color = C.Color and O.OrderId  = H.OrderId and " & _
                                " O.CompanyID = Co.CompanyId and P.ProdProcessId = d.ProdProcessId and " & _
                                " O.Buyerid = B.BuyerId And O.GarmentId = Gm.GarmentId " & Trim(StrCond) & _
                                " Group By H.WoNo,H.WoDt,G.AccName,C.color,S.ASize,P.ProdName,O.Ipono,O.Style "
            Else
                strTemp = strSQLQueryString & " Select Sum(C.TotQty) as ColorQty, " & _
                                " convert(Varchar(10),H.WoNo) +'-'+ convert(varchar(10),H.WoDt,103) as WoNoDt,G.AccName,C.Color,P.ProdName as ProdName," & _
                                " Convert(varchar(10),O.Ipono) + '/' + Convert(varchar(20),O.Style) as IponoStyle" & _
                                " From " & _
                                " tblwoHdr H,tblGenMst G,tblDlyProdHdr D,tblDlyProdColorDtl C, " & _
                                " tblCompanyMst Co,tblBuyerMst B, " & _
                                " tblGarmentMst GM,tblOrderDtl O,tblProdProcessMst P" & _
                                " where G.AccId = H.UnitId and D.WoNo = H.WoNo and " & _
                                " D.ProdNo = C.ProdNo  " & _
                                " And O.OrderId  = H.OrderId and " & _
                                " O.CompanyID = Co.CompanyId and " & _
                                " P.ProdProcessId = d.ProdProcessId and " & _
                                " O.Buyerid = B.BuyerId And O.GarmentId = Gm.GarmentId " & Trim(StrCond) & _
                                " Group By H.WoNo,H.WoDt,G.AccName,C.color,P.ProdName,O.Ipono,O.Style"
            End If

            strFinalResult = Nothing
            strFinalResult = objTnaServ.ExecuteQuery(Trim(strTemp)).OuterXml
            rsRs = GetDataSet(strFinalResult, "")

            lobjDosprint.PageWidth = 70
            ' PageWidth is set to 70 again just before the headers. Both headers are centred
            ' across that width.
            lobjDosprint.PrintHeader("Daily Production Status Reports  ", lobjDosprint.PageWidth, DosPrint.Align.Centre, " ")
            lobjDosprint.NewLine(1)
            lobjDosprint.PrintHeader("Process " & Trim(strProcess), lobjDosprint.PageWidth, DosPrint.Align.Centre, " ")
            lobjDosprint.NewLine(1)
            ' When no table comes back, only the two header lines are printed. The report is still
            ' ended and displayed below.
            If rsRs.Tables.Count > 0 Then
                With lobjDosprint
                    .AllColumnAlignment = DosPrint.Align.Left
                    lobjDosprint(0) = 20

                    ' ProdName is dropped from the table before it is handed to DosPrint, so it is
                    ' not printed as a column; the header already carries strProcess.
                    rsRs.Tables(0).Columns.Remove("ProdName")

                    .Table = rsRs.Tables(0)

                End With


                ' Column indexes here count positions in the table after ProdName was removed.
                ' Adding or removing a selected column shifts which column each index refers to.
                lobjDosprint.ColumnAlignment(3) = DosPrint.Align.Right
                If blnColorSize = True Then
                    lobjDosprint.ColumnAlignment(5) = DosPrint.Align.Right
                End If
                ' Columns 0 and 1 are passed as the columns whose repeated values are suppressed,
                ' in the same positional numbering as above.
                lobjDosprint.SupressDuplicateRows = New Integer() {0, 1}
                lobjDosprint.PrintTable(Nothing, -1)

            End If

            ' EndPage closes the last page before DisplayReport shows the output. This runs
            ' whether or not any rows were printed.
            lobjDosprint.EndPage()
            lobjDosprint.DisplayReport(1)

        Catch ex As Exception

            ' Errors from the service, the DataSet or DosPrint surface only as this message box.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Order Review Report")
        End Try

    End Sub
End Module
