#Region " Imports "
Imports System.IO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System.Web.HttpUtility
Imports System.Data.OleDb
Imports BarcodeLib.Barcode
#End Region

Partial Module ModReport

    Dim RptName As String
    Private InitialDir As String = "C:\"
    Private TempImg As Image
    ''' <summary>
    ''' Configures one clsHTML column descriptor per DataTable column, then hands the table to
    ''' clsHTML for HTML rendering and display. InvSupress, InvSummaryFld and the column field of
    ''' each d entry are read with forward-only cursors, so each must list column indices in
    ''' ascending order. An index out of order is never matched, and later ones in that list are not
    ''' matched either.
    ''' </summary>
    Public Function HtmlReport(ByVal Company As String, ByVal Tname As String, ByVal Head() As String, ByVal Dttbl As DataTable, ByVal RptColwidth() As Integer, ByVal RptColAlign() As Integer, ByVal InvSummaryFld() As Integer, ByVal InvSupress() As Integer, ByVal d() As digit, Optional ByVal Suppress As Boolean = False)

        Dim Loopencounter As Integer
        Dim ColCount As Integer
        Dim m, n As Integer
        Dim j, k, h As Integer
        Dim Field() As String
        Dim RowCount As Long
        Dim blnborder As Boolean

        Dim obj As clsHTML

        ' These guards show a message and return before any clsHTML object is made: on no rows, or
        ' when the width or alignment array is missing. Both arrays need at least as many elements
        ' as the table has columns, or the indexing inside the Try fails and the error text is
        ' shown in a message box.
        If Dttbl.Rows.Count = 0 Then MsgBox("Records Not Found", MsgBoxStyle.Information) : Exit Function
        If RptColwidth Is Nothing = True Then MsgBox("Column width is not specified", MsgBoxStyle.Information) : Exit Function
        If RptColAlign Is Nothing = True Then MsgBox("Column Alignment is not specified ", MsgBoxStyle.Information) : Exit Function
        ' h, j and k are 1-based cursors into the summary, suppress and digit lists. Each advances
        ' only when the current column index equals the entry it points at.
        h = 1
        j = 1
        k = 1
        obj = New clsHTML
        Try

            obj.CompanyName = gblCompId
            obj.ReportTitle = Tname
            obj.MaxCol = Dttbl.Columns.Count
            obj.SlnoRequired = True
            For Loopencounter = 0 To obj.MaxCol - 1


                obj.ColIndex = Loopencounter
                Dim colproperty As clsHTML.ColProperty
                colproperty = New clsHTML.ColProperty
                colproperty.Width = RptColwidth(Loopencounter)
                colproperty.ColAlign = RptColAlign(Loopencounter)
                ' Suppression flags are set only when Suppress is True. Otherwise the supress
                ' property of every column is left as the new ColProperty has it.
                If Suppress = True Then
                    If Not IsNothing(InvSupress) Then
                        If j - 1 <= UBound(InvSupress) Then
                            If Loopencounter = InvSupress(j - 1) Then
                                colproperty.supress = True
                                j = j + 1
                            Else
                                colproperty.supress = False
                            End If
                        End If
                    End If
                End If
                ' Example with InvSummaryFld = {2, 5}: column 2 matches and h becomes 2, and
                ' column 5 matches and h becomes 3. From then on h - 1 exceeds UBound, so later
                ' columns skip this block and Summary is left unassigned rather than set to False.
                If Not IsNothing(InvSummaryFld) Then
                    If h - 1 <= UBound(InvSummaryFld) Then
                        If Loopencounter = InvSummaryFld(h - 1) Then
                            colproperty.Summary = True
                            h = h + 1
                        Else
                            colproperty.Summary = False
                        End If
                    End If
                End If
                ' Each digit entry pairs a column index with a value copied into Digits.
                ' Non-matching columns get 0 while the cursor is still inside the array.
                If Not IsNothing(d) Then
                    If k - 1 <= UBound(d) Then
                        If Loopencounter = d(k - 1).column Then
                            colproperty.Digits = d(k - 1).k
                            k = k + 1
                        Else
                            colproperty.Digits = 0
                        End If
                    End If
                End If
                ' ColIndex is set at the top of the iteration and the finished descriptor is
                ' assigned here, once per column in index order.
                obj.PropertyOfColumn = colproperty

            Next
            ' The table is attached only after every column has been described. Head is passed to
            ' PrintTable, and DisplayReport follows it.
            obj.DataTbl = Dttbl
            obj.PrintTable(Head)
            obj.DisplayReport()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Function

    
    ''' <summary>
    ''' Prints a tabular report in one of two ways. With blnWindows True the work goes to HtmlReport
    ''' with no digit settings. Otherwise it lays out a fixed-width DosPrint page: title, an
    ''' optional block of header pairs, the data table with optional duplicate suppression, then
    ''' summary rows.
    ''' </summary>
    Public Sub InventorRpt(ByVal RptName As String, ByVal RptHeader() As String, ByVal Dttbl As DataTable, _
                              ByVal InvRptColwidth() As Integer, ByVal InvRptColAlign() As Integer, ByVal InvSummaryFld() As Integer, ByVal InvSupress() As Integer, Optional ByVal Suppress As Boolean = False, Optional ByVal blnWindows As Boolean = False)
        Dim tmpHead(4) As String
        Dim k As Integer
        Dim i As Integer
        Dim SumBreakPosition() As Integer
        Dim Tpw As Long
        Dim intLoop As Integer
        Dim j As Integer
        Dim mPrint As DosPrint
        Dim mPrintDoc As New DosPrint
        If Dttbl.Rows.Count = 0 Then MsgBox("Records Not Found", MsgBoxStyle.Information, RptName) : Exit Sub


        If blnWindows = True Then
            HtmlReport(RptName, RptName, RptHeader, Dttbl, InvRptColwidth, InvRptColAlign, InvSummaryFld, InvSupress, Nothing, Suppress)
        Else
            ' The DosPrint page uses 70 lines per page and a width setting of 70, with page
            ' numbers and the report name repeated as the page header.
            mPrint = mPrintDoc
            mPrint.LeftMargin = 2
            mPrint.TopMargin = 1
            mPrint.BottomMargin = 1
            mPrint.PageHeight = 70
            mPrint.AllowPageNo = True
            mPrint.PageWidth = 70
            ' Tpw is the total of all column widths, and it sizes the title and the header block.
            ' For example, widths {10, 20, 15} give Tpw = 45.
            Tpw = 0

            For intLoop = 0 To UBound(InvRptColwidth)
                Tpw = Tpw + InvRptColwidth(intLoop)
            Next
            mPrint.PrintHeader(RptName, Tpw, , " ")
            mPrint.PageHeader = RptName
            mPrint.CanPrintPageHeader = True
            ' Element 0 of RptHeader is never printed. The header block appears only when there is
            ' at least one entry after it.
            If UBound(RptHeader) > 0 Then
                mPrint.NewLine()
                mPrint.TableColumnCount = 4
                ' The header table has four equal columns of Int(Tpw / 4) characters each, for
                ' example 11 when Tpw is 45. Wrapping is on, so long labels or values flow onto
                ' further lines instead of widening the block.
                mPrint(0) = Int(Tpw / 4)
                mPrint(1) = Int(Tpw / 4)
                mPrint.ColumnWrap(0) = True
                mPrint.ColumnWrap(1) = True
                mPrint(2) = Int(Tpw / 4)
                mPrint(3) = Int(Tpw / 4)
                mPrint.ColumnWrap(2) = True
                mPrint.ColumnWrap(3) = True
                mPrint.AllColumnAlignment = DosPrint.Align.Left
                mPrint.Tab(mPrint.LeftMargin)
                mPrint.PrintTableTopBorder()
                mPrint.NewLine()
                mPrint.Tab(mPrint.LeftMargin)
                ' Header entries print two per row as label/value/label/value. Incrementing j
                ' inside the body, together with Next, moves j by 2. So j = 1 prints entries 1 and
                ' 2, and j = 3 prints entries 3 and 4.
                For j = 1 To UBound(RptHeader)
                    ReDim tmpHead(4)
                    ' Each header entry must hold a colon. The text before the first colon becomes
                    ' the label and everything after it becomes the value, so "Party:ABC" yields
                    ' "Party" and "ABC".
                    tmpHead(0) = Left(RptHeader(j), RptHeader(j).IndexOf(":"))
                    tmpHead(1) = RptHeader(j).Substring(RptHeader(j).IndexOf(":") + 1)
                    ' When the last entry falls alone on a row (an odd count after element 0), the
                    ' second pair is padded with empty strings so all four cells are printed.
                    If j = UBound(RptHeader) Then
                        tmpHead(2) = ""
                        tmpHead(3) = ""
                    Else
                        tmpHead(2) = Left(RptHeader(j + 1), RptHeader(j + 1).IndexOf(":"))
                        tmpHead(3) = RptHeader(j + 1).Substring(RptHeader(j + 1).IndexOf(":") + 1)
                    End If
                    mPrint.PrintItem(tmpHead)
                    mPrint.NewLine()
                    mPrint.Tab(mPrint.LeftMargin)
                    j = j + 1
                Next
                mPrint.CloseTable()
            End If
            mPrint.NewLine()
            ' InvRptColAlign must have at least as many elements as InvRptColwidth. The indexed
            ' default property of DosPrint gets each width in turn, with the matching alignment.
            mPrint.Table = Dttbl
            For i = 0 To UBound(InvRptColwidth)
                mPrint(i) = InvRptColwidth(i)
                mPrint.ColumnAlignment(i) = InvRptColAlign(i)
            Next
            ' InvSupress is handed to DosPrint only when Suppress is True. Otherwise duplicate
            ' rows print as they are.
            If Suppress = True Then mPrint.SupressDuplicateRows = (InvSupress)
            mPrint.PrintTable()
            ReDim SumBreakPosition(UBound(InvSummaryFld))
            SumBreakPosition = InvSummaryFld
            ' The summary fields are set after PrintTable. InsertSummary then adds the totals
            ' below the printed rows, right-aligned, before the page is closed and shown.
            mPrint.SummaryFields = SumBreakPosition
            mPrint.InsertSummary(DosPrint.Align.Right)
            mPrint.EndPage()
            mPrint.DisplayReport()
            mPrint = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Builds the fabric order-status query and runs it through the WovenService web service. It
    ''' renders the first returned table as an HTML page, writes it to Report.html under the common
    ''' application data path, and opens that file in a frmReports browser control.
    ''' </summary>
    Public Sub Win_FabricOrderStatusTrail(Optional ByVal StrCOnd As String = "", Optional ByVal StrCaption As String = "", Optional ByVal StrFields As String = "", Optional ByVal StrHead As String = "", Optional ByVal blnStyle As Boolean = False)
        Dim strMain As String
        Dim strTitle As String
        Dim strQuery As String
        Dim objDs As New DataSet
        Dim objStr As FileStream
        Dim objWrt As StreamWriter
        Dim intCol As Integer
        Dim intRow As Integer
        Dim intColPos As Integer
        Dim intStylePos As Integer
        Dim lngStyle As Double
        Dim strStyle As String
        Dim sp As New Target.WovenServ.WovenService
        Dim objstring As String

        ' StrCOnd is appended directly after a WHERE clause in both queries. Any filter must
        ' therefore begin with its own connective, such as " and Buyer='X'". With blnStyle True
        ' the quantities are summed per Ipono, Style and FabColor.
        If blnStyle = True Then
            strQuery = strQuery & " select Ipono,Style,FabColor,Sum(Estimate) as Est,Sum(ordered) as Ord,Sum(Received) as Rece, Sum(QcPass) as QcPass, Sum(Ret) as Ret,Sum(issued) as Issued,Sum(Rejected) as Rejected,Sum(Damage) as Damage,Sum(ExcessQty) as ExcessQty,Sum(BalQty) as BalQty from RptOrderStatusFabric where 1=1 " & Trim(StrCOnd) & " group by Ipono,Style,Fabcolor"
        Else
            ' In the detailed query ExcessQty is Received minus Ordered floored at 0, and BalQty
            ' is Ordered minus Received floored at 0. ExcessPer is the excess as a percent of
            ' Ordered, forced to 0 when Ordered is 0 to avoid dividing by zero. For example,
            ' Ordered 100 and Received 112 give ExcessQty 12, ExcessPer 12.00 and BalQty 0.
            strQuery = strQuery & " Select Distinct  " & Trim(StrFields) & " ,S.Estimate,  S.Ordered, S.Received," & _
                        " S.QcPass, S.Ret, S.Issued, S.Rejected, S.Damage ,Case When  (Received -Ordered) < 0 then 0.00   else" & _
                        "  Cast((Received -ordered) as Numeric(10,2))   End as ExcessQty,   Case When  Ordered = 0" & _
                        "  then round(0.00,2)  else   Case When (Received -Ordered) > 0 then   " & _
                        " Round(((Received - Ordered) / Ordered) * 100, 2)" & _
                        "  else round(0,2)    End  End as ExcessPer,   " & _
                        " Case When  (S.ordered -S.Received) < 0 then 0.00   else   " & _
                        " Cast((S.ordered - S.Received) as Numeric(10,2))   End as BalQty" & _
                        "  From FabricMst as F,bOrdStatusFabSummary as S,  QryBookedOrders as O  Where(F.Fabid = S.Fabid" & _
                        " And S.Ipono = O.Ipono and S.OrderNo=O.Orderno and S.Style=O.Style) " & Trim(StrCOnd)


        End If

        strTitle = "ORDER STATUS FOR FABRIC"

        ' The service result is serialized to XML text and rebuilt into a DataSet by GetDataSet,
        ' and only Tables(0) is read afterwards.
        objstring = sp.ExecuteQuery(strQuery).OuterXml
        objDs = GetDataSet(objstring, "")

        strMain = strMain & "<Html><Body>"
        strMain = strMain & "<center><Font Face='Verdana' size=4><b>" & strTitle & "</b></font></center><BR>"
        strMain = strMain & "<Font Face='Verdana' size=2><b>" & Trim(StrHead) & "</b></font><BR>"

        If objDs.Tables.Count <> 0 Then
            Dim objdrs As DataRow
            Dim objDcol As DataColumn
            Dim intPstyle, intPfabcolor As Integer
            Dim strPstyle As String
            objdrs = objDs.Tables(0).Rows(0)
            strMain = strMain & "<Table CellSpacing  = 0 border=1 width = 1200 bordercolordark=white bordercolorlight=gray>"

            ' The heading cells use the raw column names, except Design_Pattern, which is shown as
            ' "Design/Pattern".
            For intCol = 0 To objDs.Tables(0).Columns.Count - 1
                objDcol = objDs.Tables(0).Columns.Item(intCol)

                If Trim(objDcol.ColumnName) = "Design_Pattern" Then
                    strMain = strMain & "<TD align = Center><Font size=2>Design/Pattern</TD>"
                Else
                    strMain = strMain & "<TD align = Center><Font size=2>" & Trim(objDcol.ColumnName) & "&nbsp;</TD>"
                End If
                objDcol = Nothing
            Next
            For intRow = 0 To objDs.Tables(0).Rows.Count - 1
                Dim objdrows As DataRow
                Dim strColName As String
                objdrows = objDs.Tables(0).Rows(intRow)
                strMain = strMain & "<TR bordercolordark=White  bordercolorlight=Gray>"

                For intColPos = 0 To objDs.Tables(0).Columns.Count - 1
                    strColName = objDs.Tables(0).Columns(intColPos).Caption

                    ' Ipono is printed only when its numeric value differs from the last one
                    ' printed, which lngStyle keeps across rows. Consecutive rows of the same
                    ' Ipono therefore show it only on the first. Because Val is used, Ipono values
                    ' compare as numbers.
                    If strColName = "Ipono" Then
                        intPstyle = intColPos
                        If Val(lngStyle) <> Val(objDs.Tables(0).Rows(intRow).Item(intColPos)) Then
                            strMain = strMain & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(CStr(objDs.Tables(0).Rows(intRow).Item(intColPos))) & "&nbsp</font></TD>"
                            lngStyle = Val(objDs.Tables(0).Rows(intRow).Item(intColPos))
                        Else
                            strMain = strMain & "<TD><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                        End If

                    ElseIf strColName = "Style" Then
                        intPfabcolor = intColPos
                        ' Style is blanked when the Ipono remembered in lngStyle matches the
                        ' previous row's Ipono and the Style equals the last one printed
                        ' (strStyle). This relies on the Ipono column coming before Style, because
                        ' intPstyle is set while the Ipono cell is handled.
                        If Val(lngStyle) = Val(objDs.Tables(0).Rows(IIf(Val(intRow) = 0, 0, Val(intRow - 1))).Item(intPstyle)) And Trim(strStyle) = Trim(CStr(objDs.Tables(0).Rows(IIf(Val(intRow) = 0, 0, Val(intRow))).Item(intPfabcolor))) Then
                            strMain = strMain & "<TD><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                        Else
                            strMain = strMain & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(CStr(objDs.Tables(0).Rows(intRow).Item(intColPos))) & "&nbsp</font></TD>"
                            strStyle = Trim(CStr(objDs.Tables(0).Rows(intRow).Item(intColPos)))
                        End If

                    ElseIf strColName = "Company" OrElse strColName = "Buyer" OrElse _
                        strColName = "OrderNo" OrElse strColName = "ItemType" OrElse _
                        strColName = "Content" OrElse strColName = "WeavenType" OrElse _
                        strColName = "Counts" OrElse strColName = "width" OrElse _
                        strColName = "Reference" OrElse strColName = " Color" OrElse _
                        strColName = "ItemCode" OrElse strColName = "FabColor" Then
                        ' Descriptive text columns are left-aligned and cut to their first 20
                        ' characters. Every other column is treated as numeric and right-aligned
                        ' at full length.
                        strMain = strMain & "<TD align= Left><Font size=1 NoWrap>" & Left(Trim(objdrows(intColPos)), 20) & "</Font>&nbsp;</TD>"
                    Else
                        strMain = strMain & "<TD align =  Right><Font size=1 NoWrap>" & Trim(objdrows(intColPos)) & "</Font>&nbsp;</TD>"
                    End If

                Next
                strMain = strMain & "</TR>"
                objdrows = Nothing
            Next
            objdrs = Nothing
        Else
            MsgBox("No Records Found", MsgBoxStyle.Information, "Order Status for Fabric")
            Exit Sub
        End If


        strMain = strMain & "</TABLE>"
        strMain = strMain & "</Body></Html>"
        ' Both order-status reports share this one Report.html path. Each run deletes the existing
        ' file and writes the new page in its place before it is displayed.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then Kill(Application.CommonAppDataPath & "\Report.html")
        objStr = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
        objWrt = New StreamWriter(objStr)
        objWrt.Write(strMain)
        objWrt.Close()
        objStr.Close()
        Try

            ' The page is shown in a new, non-modal frmReports window. A failure to navigate or
            ' show is reported with the full exception text.
            Dim Report As New frmReports
            Report.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            Report.Show()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Order Status For Fabric")
        End Try

    End Sub
    ''' <summary>
    ''' Produces the trims counterpart of the fabric report. It adds a serial-number column, needs
    ''' no grouping switch, and marks no repeated values. Its output goes to the same Report.html
    ''' file and frmReports viewer.
    ''' </summary>
    Public Sub WIn_TrimOrderStatusTrail(Optional ByVal StrCOnd As String = "", Optional ByVal StrFld As String = "", Optional ByVal StrCaption As String = "", Optional ByVal StrHead As String = "")
        Dim strMain As String
        Dim strTitle As String
        Dim strQuery As String
        Dim objDs As New DataSet
        Dim objStr As FileStream
        Dim objWrt As StreamWriter
        Dim intRow As Integer
        Dim intCol As Integer
        Dim sp As New Target.WovenServ.WovenService
        Dim objstring As String

        ' StrFld supplies the leading select columns, and StrCOnd is appended after the join
        ' conditions, so it must start with " and". BalQty and ExcessQty are floored at 0 as in
        ' the fabric report, while ExcessPer here is left unrounded. For example, Ordered 80 and
        ' Received 90 give ExcessQty 10 and ExcessPer 12.5.
        strQuery = "Select Distinct " & StrFld & " ,cast(Estimate as numeric(10,2)) as Estimate, " & _
                    " Cast(Ordered as numeric(10,2)) as Ordered, " & _
                    " Cast(Received as numeric(10,2)) as Received, " & _
                    " Case When   (ordered -Received) < 0 then 0.00   else " & _
                    " Cast((ordered - Received) as Numeric(10,2))  End as BalQty," & _
                    " Case When   (Received -Ordered) < 0 then 0.00  else " & _
                    " Cast((Received -ordered) as Numeric(10,2))  End as ExcessQty, " & _
                    " Case When  Ordered = 0  then 0 " & _
                    " Else   " & _
                    " Case When (Received -Ordered) > 0 then " & _
                    " ((Received -Ordered)/Ordered) * 100" & _
                    " else 0 " & _
                    " End  End as ExcessPer, " & _
                    " Cast(Reject as numeric(10,2)) as Reject, " & _
                    " Cast(QcPass as numeric(10,2)) as QcPass, " & _
                    " Cast(Issued as numeric(10,2)) as Issued,T.Unit " & _
                    " From QryTrimMst as T,bOrdStatusTrimSummary as S, " & _
                    " QryBookedOrders as O " & _
                    " Where T.TrimId=S.Trimid and S.Ipono=O.Ipono and S.OrderNo=O.Orderno and S.Style=O.Style " & Trim(StrCOnd) & ""
        strTitle = "ORDER STATUS FOR Trims"
        objstring = sp.ExecuteQuery(strQuery).OuterXml
        objDs = GetDataSet(objstring, "")

        strMain = strMain & "<Html><Body>"
        strMain = strMain & "<center><Font Face='Verdana' size=4><b>" & strTitle & "</b></font></center><BR>"
        strMain = strMain & "<Font Face='Verdana' size=2><b>" & Trim(StrHead) & "</b></font><BR>"

        If objDs.Tables.Count <> 0 Then
            Dim objDrs As DataRow
            Dim objDcol As DataColumn
            Dim intColPos As Integer
            Dim strColName As String
            objDrs = objDs.Tables(0).Rows(0)
            strMain = strMain & "<Table CellSpacing  = 0 border=1 width = 1200 bordercolordark=white bordercolorlight=gray>"
            ' An extra leading "S.No" heading matches the serial cell added to each data row.
            strMain = strMain & "<TR bordercolordark=White  bordercolorlight=Gray><TD align = Center><Font size=2> S.No</TD>"

            For intCol = 0 To objDs.Tables(0).Columns.Count - 1
                objDcol = objDs.Tables(0).Columns.Item(intCol)
                strMain = strMain & "<TD align = Center><Font size=2>" & Trim(objDcol.ColumnName) & "&nbsp;</TD>"
                objDcol = Nothing
            Next
            For intRow = 0 To objDs.Tables(0).Rows.Count - 1
                Dim objDrow As DataRow
                objDrow = objDs.Tables(0).Rows(intRow)
                strMain = strMain & "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' The serial number is the 1-based row position, so the first data row shows 1.
                strMain = strMain & "<TD><Font size=1>" & CStr(Val(intRow + 1)) & "</Font></TD>"

                For intColPos = 0 To objDs.Tables(0).Columns.Count - 1
                    strColName = objDs.Tables(0).Columns(intColPos).Caption

                    ' These identifier and description columns are left-aligned and cut to 20
                    ' characters, and all remaining columns are right-aligned.
                    If strColName = "Company" OrElse strColName = "Buyer" OrElse _
                        strColName = "IpoNo" OrElse strColName = "OrderNo" OrElse _
                        strColName = "Style" OrElse strColName = "Type" OrElse _
                        strColName = "ItemDesc" OrElse strColName = "ItColor" OrElse _
                        strColName = "ItSize" OrElse strColName = "ItStyle" Then
                        strMain = strMain & "<TD align =  Left><Font size=1 NoWrap>" & Left(Trim(objDrow(intColPos)), 20) & "</Font>&nbsp;</TD>"
                    Else
                        strMain = strMain & "<TD Align  =  Right><Font size=1 NoWrap>" & Trim(objDrow(intColPos)) & "</Font>&nbsp;</TD>"
                    End If

                Next
                strMain = strMain & "</TR>"
                objDrow = Nothing
            Next
            objDrs = Nothing
        Else
            ' When no table comes back, any earlier Report.html is deleted before the message, so
            ' a stale page from a previous run is not left behind.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then Kill(Application.CommonAppDataPath & "\Report.html")
            MsgBox("No Records Found", MsgBoxStyle.Information, "Order Status for Trims")
            Exit Sub
        End If


        strMain = strMain & "</TABLE>"
        strMain = strMain & "</Body></Html>"
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then Kill(Application.CommonAppDataPath & "\Report.html")
        objStr = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
        objWrt = New StreamWriter(objStr)
        objWrt.Write(strMain)
        objWrt.Close()
        objStr.Close()

        Try
            Dim Report As New frmReports
            Report.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            Report.Show()
        Catch ex As Exception
            ' If the viewer cannot be opened, the error is shown under the fabric report's caption
            ' and the written Report.html is deleted.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Order Status For Fabric")
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then Kill(Application.CommonAppDataPath & "\Report.html")
            Exit Sub
        End Try
    End Sub

End Module
