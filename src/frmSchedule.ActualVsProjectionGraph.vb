Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Windows.Forms.Form
Imports System.IO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Target.ClsMain.Search
Imports System.Drawing

Partial Public Class frmSchedule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds an HTML grid with one row per buyer and a pair of cells per month, projection then
    ''' actual, plus per-buyer totals and a grand-total row. It writes the grid to Report.html under
    ''' the common application data folder and opens it in a new frmReports window. StrCond and
    ''' AddCond are pasted after existing WHERE clauses, so each must begin with a connector such as
    ''' " And". StrCond is used in both the order query and the projection query, and AddCond only
    ''' in the order query.
    ''' </summary>
    Public Sub Win_ActVsProjection(ByVal strFromDt As String, ByVal StrToDt As String, ByVal StrCond As String, Optional ByVal strCompany As String = "" _
    , Optional ByVal lngCompId As Long = 0, Optional ByVal StrCaption As String = "", Optional ByVal intDelType As Integer = 1, Optional ByVal AddCond As String = "")
        Dim DS As New DataSet
        Dim rsData, rsDetail() As Double
        Dim cnt, j, i As Int32
        Dim lngDelIndex As Long
        Dim Rs As DataSet
        Dim SQLStr As String
        Dim fin As String
        Dim DelCond As String

        ReDim rsDetail(13)
        Dim rs2 As New DataSet
        Dim StrProj As String
        Dim TxtHead As String
        Dim CmpTot, projTot, PlanTot As Double
        Dim strItemCond As String
        Dim tr As Long
        Dim strStartDt As String
        Dim Width As Long
        Dim strTitle As String

        Dim strHtml As String
        Dim fs As FileStream
        Dim frm As frmReports
        Dim strFile As String


        Dim sw As StreamWriter

        Dim TotArr() As DelStruct
        Dim ProjArr() As Double
        Dim ActArr() As Double
        Dim sRows() As DataRow
        Dim ex As Exception
        Dim strOrderType As String
        Dim StrDelQty() As String

        Try
            If Len(Trim(StrCond)) > 0 Then
                ' The string dates are converted implicitly by Month and Year, so they must parse
                ' under the current culture.
                StrCaption = StrCaption & vbCrLf & " Period : " & MonthName(Month(strFromDt)) & "-" & Year(strFromDt) & " to " & MonthName(Month(StrToDt)) & "-" & Year(StrToDt)
            End If
            Width = 90

            strStartDt = strFromDt
            i = 0
            ' Slot 0 of TotArr is never filled. Each pass grows the array by one before filling
            ' slot i, so the top slot always stays empty. The column loops therefore run from
            ' LBound+1 to UBound-1. Example: a January start and a March end fill slots 1 to 3
            ' with UBound 4, and Width becomes 90+70+70+80 = 310.
            ReDim Preserve TotArr(1)
            Do
                i = i + 1
                ReDim Preserve TotArr(UBound(TotArr) + 1)
                TotArr(i).intMonth = Month(strStartDt)
                TotArr(i).IntYear = Year(strStartDt)
                TotArr(i).intSlNo = i
                Width = Width + 70
                strStartDt = DateAdd("M", 1, strStartDt)
                ' Months are compared as year*12+month so that a range crossing a year boundary
                ' still ends correctly. If both dates fall in the same month, the first pass adds
                ' that month and then the next one, so at least two month columns are produced.
                If (Year(strStartDt) * 12 + Month(strStartDt)) >= (Year(StrToDt) * 12 + Month(StrToDt)) Then
                    i = i + 1
                    ReDim Preserve TotArr(UBound(TotArr) + 1)
                    TotArr(i).intMonth = Month(strStartDt)
                    TotArr(i).IntYear = Year(strStartDt)
                    TotArr(i).intSlNo = i
                    Width = Width + 80
                    Exit Do
                End If
            Loop

            If Val(lngCompId) <> 0 Then
                strTitle = "Actual Vs Projection Month Wise For the " & Trim(strCompany)
            Else
                strTitle = "Actual Vs Projection Month Wise"
            End If

            Select Case intDelType
                Case 1
                    strOrderType = "To be Delivered"
                    fin = StrCond & " And  (O.Qty - O.ShipQty)  > 0 "
                Case 2
                    strOrderType = "Shipped Orders"
                    fin = StrCond & " And O.ShipQty  > 0 "
                Case Else
                    strOrderType = "Actual Ordered"
                    fin = StrCond & " And O.Qty  > 0 "
            End Select

            strOrderType = strOrderType & " Between the " & MonthName(Month(strFromDt)) & " " & Year(strFromDt) & " And " & MonthName(Month(StrToDt)) & " " & Year(StrToDt)

            strHtml = "<Html><Body>"
            ' Puchase Schedule 
            strHtml = strHtml & "<center><Font  face=verdana Color=black size=2><u><b> " & strTitle & " </b></u></font></center><Br>"
            strHtml = strHtml & "<center><Font  face=verdana Color=black size=1>" & strOrderType & "</font></center>"
            strHtml = strHtml & "<BR><TABLE border=1 cellspacing=0 bordercolordark=White  bordercolorlight=Gray width=" & Val(Width * 2) & " id=AutoNumber1 >"
            strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strHtml = strHtml & "<TD Width=180 ><Font   face=verdana Color=black size=0.1cm>Buyer</TD>"
            ' Each month header spans two columns so that it sits above its Proj and Actual
            ' sub-headers on the next row.
            For cnt = LBound(TotArr) + 1 To UBound(TotArr) - 1
                strHtml = strHtml & "<TD Width=80 align = Center Colspan = 2><Font   face=verdana Color=black size=0.1cm>" & MonthName(TotArr(cnt).intMonth, True) & "-" & Val(TotArr(cnt).IntYear) & "</TD>"
            Next cnt
            ' Total Quantity
            strHtml = strHtml & "<TD Width=110 align = Center Colspan = 2><Font face=verdana Color=black size=0.1cm>Total</TD>"
            strHtml = strHtml & "</TR>"

            strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strHtml = strHtml & "<TD Width=180 ><Font   face=verdana Color=black size=0.1cm>&nbsp;</TD>"
            For cnt = LBound(TotArr) + 1 To UBound(TotArr) - 1
                strHtml = strHtml & "<TD Width=80 align = Center ><Font   face=verdana Color=black size=0.1cm>Proj</TD>"
                strHtml = strHtml & "<TD Width=80 align = Center ><Font   face=verdana Color=black size=0.1cm>Actual</TD>"
            Next cnt
            ' After the loop, cnt is one past its upper bound, which equals UBound(TotArr). Both
            ' total arrays therefore cover every month index that is used later. In the
            ' January-to-March example cnt ends at 4.
            ReDim ActArr(cnt)
            ReDim ProjArr(cnt)

            strHtml = strHtml & "<TD Width=110 align = Center><Font face=verdana Color=black size=0.1cm>Plan</TD>"

            strHtml = strHtml & "<TD Width=110 align = Center><Font face=verdana Color=black size=0.1cm>Actual</TD>"

            strHtml = strHtml & "</TR>"

            SQLStr = " Select Buyer as Buyer, O.BuyerId, " & _
                        "  Sum(Qty) as OrderQty, " & _
                        " Sum(ShipQty) as ShipedQty, Sum(Qty - ShipQty) as Deliv , " & _
                        " Month(ShipDt) as Mth, Year(ShipDt) as Yr From " & _
                        " tblOrderHdr M, tblOrderDtl O, tblCompanyMst C, tblBuyerMst B" & _
                        " Where  O.CompanyId = C.CompanyId And O.BuyerId = B.BuyerId And Closed = 'N' " & _
                        " And M.IpoNo = O.IpoNo " & fin & AddCond & _
                        " Group By Buyer , O.BuyerId, Month(ShipDt), Year(ShipDt) " & _
                        " Order By Buyer, Year(ShipDt), Month(ShipDt) "

            Dim wsMainService As New Target.WovenServ.WovenService
            Dim rsMain As New DataSet
            Dim strXML As String

            ' The web service returns the result as XML, and GetDataSet turns that text back into
            ' a DataSet.
            strXML = wsMainService.ExecuteQuery(Trim(SQLStr)).OuterXml
            rsMain = GetDataSet(strXML, "")

            StrProj = " Select Buyer as Buyer, O.BuyerId, " & _
                        "  Sum(nQty) as OrderQty, " & _
                        " mnth as Mth, Yrs as Yr From " & _
                        " tblProjectionDtl O, tblCompanyMst C, tblBuyerMst B" & _
                        " Where  O.CompanyId = C.CompanyId And O.BuyerId = B.BuyerId " & StrCond & _
                        " Group By Buyer , O.BuyerId, mnth, Yrs " & _
                        " Order By Buyer, mnth, Yrs "
            strXML = Nothing
            wsMainService = New Target.WovenServ.WovenService
            rs2 = New DataSet
            strXML = wsMainService.ExecuteQuery(Trim(StrProj)).OuterXml
            rs2 = GetDataSet(strXML, "")

            If rsMain.Tables.Count = 0 Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If

            Dim BSO As New DataSet

            ' Rows come from the whole buyer master, not from the query results. Every buyer gets
            ' a row even when all its cells are blank. Names are cut to 25 characters.
            SQLStr = " Select Distinct Left(B.Buyer,25) as Buyer,  " & _
                        " B.BuyerId  From  tblBuyerMst B  Order By Buyer "
            strXML = wsMainService.ExecuteQuery(Trim(SQLStr)).OuterXml
            BSO = GetDataSet(strXML, "")

            For lngDelIndex = 0 To BSO.Tables(0).Rows.Count - 1


                strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strHtml = strHtml & "<TD Width=130 ><Font Face=verdana Color=black size=0.1cm>" & Trim(BSO.Tables(0).Rows(lngDelIndex)("Buyer")) & "</TD>"
                DelCond = " BuyerId = '" & Val(BSO.Tables(0).Rows(lngDelIndex)("BuyerId")) & "'"
                For cnt = LBound(TotArr) + 1 To UBound(TotArr) - 1
                    projTot = 0
                    StrCond = ""
                    ' fin now serves as a DataTable.Select filter, not as SQL. It picks one
                    ' buyer's row for one month and year.
                    fin = DelCond & " And Mth = '" & Val(TotArr(cnt).intMonth) _
                    & "' And Yr = '" & Val(TotArr(cnt).IntYear) & "'"

                    Dim drProj() As DataRow = {}
                    If rs2.Tables.Count <> 0 Then drProj = rs2.Tables(0).Select(fin)

                    ' UBound of an empty array is -1, so a missing buyer-month leaves the value at
                    ' 0. Because the queries group by buyer and month, only the first match is
                    ' read.
                    If Val(UBound(drProj)) <> -1 Then
                        projTot = Val(drProj(0).ItemArray(2))
                    End If

                    PlanTot = PlanTot + Val(projTot)

                    ' A zero is shown as a non-breaking space, so empty cells still draw their
                    ' borders.
                    strHtml = strHtml & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(projTot) = 0, "&nbsp;", Val(projTot)) & "</TD>"
                    ' ProjArr and ActArr add up each month column across all buyers for the
                    ' grand-total row.
                    ProjArr(cnt) = Val(ProjArr(cnt)) + Val(projTot)
                    ' Resetting here stops a month that has a projection but no order row from
                    ' showing the projected figure in the Actual cell.
                    projTot = 0

                    Dim dr() As DataRow
                    dr = rsMain.Tables(0).Select(fin)

                    If Val(UBound(dr)) <> -1 Then
                        Select Case intDelType
                            Case 1
                                projTot = Val(dr(0).ItemArray(4))
                            Case 2
                                projTot = Val(dr(0).ItemArray(3))
                            Case Else
                                projTot = Val(dr(0).ItemArray(2))
                        End Select
                    End If

                    CmpTot = CmpTot + Val(projTot)
                    strHtml = strHtml & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(projTot) = 0, "&nbsp;", Val(projTot)) & "</TD>"
                    ActArr(cnt) = Val(ActArr(cnt)) + Val(projTot)
                Next cnt

                strHtml = strHtml & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(PlanTot) = 0, "&nbsp;", Val(PlanTot)) & "</TD>"
                strHtml = strHtml & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(CmpTot) = 0, "&nbsp;", Val(CmpTot)) & "</TD>"
                CmpTot = 0
                PlanTot = 0
                strHtml = strHtml & "</TR>"

            Next lngDelIndex

            ' The grand-total cells follow the last buyer row. The totals are summed again from
            ' the per-month arrays and are not taken from the buyer totals.
            strHtml = strHtml & "<TD Width=110 ><Font Face=verdana Color=black size=0.1cm>Grand Total</TD>"
            ' CmpTot is already 0 at this point, from the reset after the last buyer or from its
            ' initial value when there were no buyers.
            PlanTot = 0
            For cnt = LBound(TotArr) + 1 To UBound(TotArr) - 1
                PlanTot = PlanTot + Val(ProjArr(cnt))
                strHtml = strHtml & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(ProjArr(cnt)) = 0, "&nbsp;", Val(ProjArr(cnt))) & "</TD>"
                CmpTot = CmpTot + Val(ActArr(cnt))
                strHtml = strHtml & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(ActArr(cnt)) = 0, "&nbsp;", Val(ActArr(cnt))) & "</TD>"
            Next cnt
            strHtml = strHtml & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(PlanTot) = 0, "&nbsp;", Val(PlanTot)) & "</TD>"
            strHtml = strHtml & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(CmpTot) = 0, "&nbsp;", Val(CmpTot)) & "</TD>"

            strHtml = strHtml & "</TABLE>"
            strHtml = strHtml & "</Body></Html>"
            ' Dir$ returns an empty string when the file is absent, so Kill runs only when an
            ' earlier report exists.
            If Len(Dir$(Application.CommonAppDataPath & "\Report.html")) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
            fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)

            sw = New StreamWriter(fs)
            sw.Write(strHtml)
            ' Closing the writer flushes the HTML to disk before the browser control loads the
            ' file.
            sw.Close()
            fs.Close()

            frm = New frmReports
            frm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frm.Show()

        Catch ex
            ' Any failure during querying or file writing is reported with the full exception
            ' text, and nothing is shown.
            MsgBox(ex.ToString, , "Delivery Schedule")
            Exit Sub
        End Try
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Clear()
    End Sub

    Private Sub TxtCompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCompany.GotFocus
        ' The focus handlers below highlight the active lookup box with intHlpColor and set it
        ' back to white when focus leaves.
        TxtCompany.BackColor = intHlpColor
    End Sub

    Private Sub TxtCompany_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCompany.LostFocus
        TxtCompany.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub TxtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.GotFocus
        TxtBuyer.BackColor = intHlpColor
    End Sub

    Private Sub TxtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.LostFocus
        TxtBuyer.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub TxtMerch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMerch.GotFocus
        TxtMerch.BackColor = intHlpColor
    End Sub

    Private Sub TxtMerch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMerch.LostFocus
        TxtMerch.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub TxtStyle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStyle.GotFocus
        TxtStyle.BackColor = intHlpColor
    End Sub

    Private Sub TxtStyle_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStyle.LostFocus
        TxtStyle.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub BtnGraph_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGraph.Click
        Try
            Plot()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' GraphDs is a form-level field. It is filled here and then read by DrawGraph, so it must be
    ''' loaded before DrawGraph is called.
    ''' </summary>
    Private Function Plot()
        GraphDs = GetGraphDS()
        If GraphDs.Tables.Count = 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        Else
            DrawGraph()
        End If

    End Function


    ''' <summary>
    ''' Builds a months-by-3 array for the chart. Column 0 is the axis label, column 1 the ordered
    ''' quantity and column 2 the shipped quantity. Months with no data are filled with zeros.
    ''' </summary>
    Private Function DrawGraph()
        Dim GraphCls As New Graph
        Dim ChartDs(,) As Object
        Dim Legends() As String = {"Order Qty", "Shipped Qty"}
        Dim dr(), DrFoc() As DataRow
        Dim CntMths, Year, intMth, Cnt As Integer
        Dim dt As DateTime

        DrFoc = GraphDs.Tables(0).Select("")
        ' Mth() gives the number of months the selected period option covers, and each month gets
        ' one row.
        ReDim ChartDs(Mth() - 1, 2)
        If DrFoc.Length > 0 Then

            dt = DtpCustomFrom.Value
            Year = dt.Year
            If RadFiscialYear.Checked = True Then
                dt = DtpCustomFrom.Value
                ' For the fiscal option the months start in the year before the From picker's
                ' year.
                Year = dt.Year - 1
            End If

            intMth = GetMonth()
            For CntMths = 1 To Mth()
                ' Month numbers wrap from 12 to 1 and advance the year. Example: a custom range of
                ' four months starting in November gives Nov, Dec, then Jan and Feb of the next
                ' year.
                If intMth > 12 Then
                    intMth = 1
                    Year = Year + 1
                End If
                ' The label uses the abbreviated month name and the last two digits of a
                ' four-digit year.
                ChartDs(CntMths - 1, 0) = MonthName(intMth, True) & "," & Year.ToString.Substring(2, 2)
                ' The same filter format is used as in the report grid, matched against the Mth
                ' and Yr columns returned by GetGraphDS.
                dr = GraphDs.Tables(0).Select(QtyCond(intMth, Year))
                If dr.Length > 0 Then
                    ChartDs(CntMths - 1, 1) = dr(0).Item("OrderQty")
                    ChartDs(CntMths - 1, 2) = dr(0).Item("ShipedQty")
                Else
                    ChartDs(CntMths - 1, 1) = 0
                    ChartDs(CntMths - 1, 2) = 0
                End If
                intMth = intMth + 1
            Next
            GraphCls.Title = "Monthly Shipment Status - From " & MonthName(DtpCustomFrom.Value.Month, True) & "," & DtpCustomFrom.Value.Year.ToString & " to " & MonthName(DtpCustomTo.Value.Month, True) & "," & DtpCustomTo.Value.Year.ToString
            GraphCls.XaxisTitle = "Month"
            GraphCls.YaxisTitle = "Quantity"

            GraphCls.Legend = Legends
            ' The chart class is given the same condition and date fragments that built GraphDs,
            ' so its breakdown covers the same orders.
            GraphCls.GetBreakUPDS(GetCondition(), DateCond())
            GraphCls.DrawGraph(ChartDs)
        End If
    End Function

    ''' <summary>
    ''' Returns the first month of the chart period: the From picker's month for the custom option,
    ''' 3 for the fiscal option, 7 for the second half, and 1 otherwise.
    ''' </summary>
    Private Function GetMonth() As Integer
        If RadCustom.Checked = True Then
            GetMonth = DtpCustomFrom.Value.Month
        ElseIf RadFiscialYear.Checked = True Then
            GetMonth = 3
        ElseIf Rad2Half.Checked = True Then
            GetMonth = 7
        Else
            GetMonth = 1
        End If
    End Function

    Private Function QtyCond(ByVal Cnt As Integer, ByVal Year As Integer) As String
        QtyCond = " Mth = '" & Cnt.ToString & "' and Yr = '" & Year.ToString & "'"
    End Function

    ''' <summary>
    ''' Each check overwrites the earlier ones, and when no option is checked the result stays 0.
    ''' The custom option counts both end months. Example: a March-to-May range gives DateDiff 2,
    ''' plus 1, so 3 months.
    ''' </summary>
    Private Function Mth() As Integer
        If Rad1Half.Checked = True Then
            Mth = 6
        End If
        If Rad2Half.Checked = True Then
            Mth = 6
        End If
        If RadFullYear.Checked = True Then
            Mth = 12
        End If
        If RadFiscialYear.Checked = True Then
            Mth = 12
        End If
        If RadCustom.Checked = True Then
            Mth = DateDiff(DateInterval.Month, DtpCustomFrom.Value, DtpCustomTo.Value) + 1
        End If
    End Function

    Private Function FilterCond() As String
        If Rad1Half.Checked = True Then
            FilterCond = " Mth > '0'  and Mth < '7' and Yr = '" & DtpCustomFrom.Value.Year.ToString & "'"
        End If
        If Rad2Half.Checked = True Then
            FilterCond = " ShipDt >= '01/07/" & DtpCustomFrom.Value.Year.ToString & "' and ShipDt < '02/01/" & (DtpCustomFrom.Value.Year + 1).ToString & "'"
        End If
        If RadFullYear.Checked = True Then
            FilterCond = " Yr  = '" & DtpCustomFrom.Value.Year.ToString & "'"
        End If
        If RadFiscialYear.Checked = True Then
            FilterCond = " ShipDt >= '01/03/" & (DtpCustomFrom.Value.Year - 1).ToString & "' and ShipDt < '01/05/" & DtpCustomFrom.Value.Year.ToString & "'"
        End If
        If RadCustom.Checked = True Then
            FilterCond = " ShipDt >= '" & DtpCustomFrom.Text.ToString & "' and ShipDt <= '" & DtpCustomTo.Text.ToString & "'"
        End If
    End Function

    ''' <summary>
    ''' Sums ordered and shipped quantities per ship month over open order lines. The GetCondition
    ''' and DateCond fragments each begin with " and", so they are appended directly after the WHERE
    ''' clause.
    ''' </summary>
    Private Function GetGraphDS() As DataSet
        Dim DS As New DataSet
        Dim SQLStr As String
        Dim strXML As String

        Dim wsMainService As New Target.WovenServ.WovenService
        SQLStr = " Select Sum(Qty) as OrderQty, " & _
                      " Sum(ShipQty) as ShipedQty, Month(ShipDt) as Mth, Year(ShipDt) as Yr " & _
                      " From  tblOrderHdr M, tblOrderDtl O " & _
                      " Where Closed = 'N'  And M.IpoNo = O.IpoNo "
        SQLStr = SQLStr & GetCondition() & DateCond() & " Group By  Month(ShipDt), Year(ShipDt) " & _
                        " Order By  Year(ShipDt), Month(ShipDt) "
        strXML = wsMainService.ExecuteQuery(SQLStr).OuterXml
        DS = GetDataSet(strXML, "")
        Return DS
    End Function

End Class
