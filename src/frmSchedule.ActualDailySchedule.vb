Imports EqCustomTextBox
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Text.RegularExpressions
Imports System.Math


Partial Public Class frmSchedule
    Inherits System.Windows.Forms.Form

    '*************************************************************************************
    '* Name - Win_ActualDay                                                              *
    '* Description - The following sub shows a table where given period as inputs,       *
    '*               Total Order Qty ,Total Shiped Qty and Deliverable Qty May Be Shown. *
    '* Date Of Creation - 31/5/05                                                        *
    '*************************************************************************************
    Sub Win_ActualDay(ByVal strFromDt As String, ByVal StrToDt As String, ByVal StrCond As String, Optional ByVal strCompany As String = "", Optional ByVal lngCompId As Long = 0, Optional ByVal StrCaption As String = "", Optional ByVal intDelType As Integer = 1)
        ' The whole HTML page is built up in this string; it starts as Nothing, which VB string
        ' concatenation treats as an empty string.
        Dim strContents As String
        ' These are the month slots for the column headers. Slot 0 is never filled, and the last
        ' slot always sits one past the last filled one, so every column loop runs from LBound + 1
        ' to UBound - 1.
        Dim stFdate() As DelStruct
        Dim strTitle As String
        Dim Head1 As String
        Dim strDate As String
        Dim MTOtal() As Double
        Dim rowno As Integer
        Dim colno As Integer
        Dim Total As Double
        Dim Total1 As Double
        Dim Cnt As Long
        Dim ds As New DataSet
        Dim objRec As Object
        Dim TOX As New DataSet
        Dim TotalWidth As Long
        Dim Db As New WovenServ.WovenService
        Dim TotalArr(13) As Double
        ' Both aggregate queries filter Year(ShipDt) on this year from dtpAssortYear, not on
        ' strFromDt or StrToDt. A month column whose year differs therefore finds no rows and
        ' stays blank.
        Dim strFromYr As String = Year(dtpAssortYear.Value)


        Try


            Dim strSql As String
            Dim strWhere As String
            Dim i As Long, j As Long

            Dim strSqlTD As String
            Dim strSqlTQ As String

            Dim strFromDay, strToDay As String

            Dim strFromTo As String

            Dim CalArr() As Double

            Dim TD_Sql As String
            Dim strsql1 As String

            Dim appPath As String

            Dim fs As FileStream
            Dim Cnt1 As Integer
            Dim Cnt2 As Integer
            Dim Cnt3 As Integer
            Dim dt As DataTable

            Dim cnt4 As Integer
            Dim TOTOX1() As DataRow
            Dim TOTOX2() As DataRow
            Dim Rs() As DataRow
            Dim rowcount As Boolean
            Dim rowcount1 As Boolean
            Dim Rx As Long
            Dim dd As Integer
            Dim dd1 As Integer
            Dim frm1 As frmReports

            If Len(Trim(StrCond)) > 0 Then

            End If

            If Len(Trim(StrCond)) > 0 Then
                StrCaption = StrCaption & vbCrLf & " Period : " & MonthName(Month(CDate(strFromDt))) & "-" & CStr(Year(CDate(strFromDt))) & " to " & MonthName(Month(CDate(StrToDt))) & "-" & CStr(Year(CDate(StrToDt)))
            End If

            ' The table width starts at 90 and grows by 90 for each month slot added below.
            TotalWidth = 90

            strFromDay = strFromDt

            cnt4 = 0

            ' The array starts as 0..1 so that the first grow inside the loop makes room for slot
            ' 1 before it is written.
            ReDim Preserve stFdate(1)


            ' This walks month by month from strFromDt. Example: 15 Jan 2024 to 20 Mar 2024 fills
            ' slot 1 with Jan and slot 2 with Feb, then writes slot 3 with Mar on exit, leaving
            ' UBound 4 and columns 1..3. Because the first month is written before the end test, a
            ' range inside one month still gives two columns: that month and the next.
            Do
                cnt4 += 1
                ReDim Preserve stFdate(UBound(stFdate) + 1)
                stFdate(cnt4).IntDay = Day(strFromDay)
                stFdate(cnt4).intMonth = month(strFromDay)
                stFdate(cnt4).IntYear = year(strFromDay)
                stFdate(cnt4).intSlNo = cnt4
                TotalWidth += 90

                ' DateAdd returns a Date, which is stored back into a String, so each pass
                ' converts through the current culture's date format.
                strFromDay = DateAdd("M", 1, CDate(strFromDay))

                ' Months are compared as Year*12 + Month (e.g. Mar 2024 = 24291), so the day of
                ' the month never affects when the loop stops.
                If (Year(strFromDay) * 12 + Month(strFromDay)) >= (Year(StrToDt) * 12 + Month(StrToDt)) Then


                    ' The end month is stored without IntDay; later code reads only the month and
                    ' year of each slot.
                    cnt4 += 1 '12-09-05
                    ReDim Preserve stFdate(UBound(stFdate) + 1)
                    stFdate(cnt4).intMonth = month(strFromDay)
                    stFdate(cnt4).IntYear = year(strFromDay)
                    stFdate(cnt4).intSlNo = cnt4
                    TotalWidth += 90

                    Exit Do
                End If
            Loop

            ' Any non-zero company id adds strCompany to the title.
            If Val(lngCompId) <> 0 Then
                strTitle = "Delivery Schedule Month Wise For the " & Trim(strCompany)
            Else
                strTitle = "Delivery Schedule Month & Day Wise"
            End If

            ' intDelType picks the caption and an extra SQL filter appended to StrCond. Later it
            ' also picks which aggregate column fills the cells: Deliv, ShipedQty or OrderQty. Any
            ' value other than 1 or 2 means ordered quantity.
            Select Case intDelType
                Case 1
                    Head1 = "To be Delivered"
                    strWhere = StrCond & " And  (O.Qty - O.ShipQty)  > 0 "
                Case 2
                    Head1 = "Shipped Orders"
                    strWhere = StrCond & " And O.ShipQty  > 0 "
                Case Else
                    Head1 = "Actual Ordered"
                    strWhere = StrCond & " And O.Qty  > 0 "


            End Select
            ' The period in the caption uses only the month and year of both dates.
            Head1 = Head1 & " Between the " & MonthName(Month(CDate(strFromDt))) & " " & CStr(Year(CDate(strFromDt))) & " And " & MonthName(Month(CDate(StrToDt))) & " " & CStr(Year(CDate(StrToDt)))

            strContents = strContents & "<Html><Body>"
            strContents = strContents & "<center><Font  face=verdana Color=black size=2><u><b> " & strTitle & " </b></u></font></center><Br>"

            strContents = strContents & "<center><Font  face=verdana Color=black size=1>" & Head1 & "</font></center>"


            strContents = strContents & "<BR><TABLE border=1 cellspacing=0 bordercolordark=White  bordercolorlight=Gray width=" & Val(TotalWidth) & " id=AutoNumber1 >"
            strContents = strContents & "<TR bordercolordark=White  bordercolorlight=Gray>"


            strContents = strContents & "<TD Width=50 ><Font   face=verdana Color=black size=0.1cm>Date</TD>"

            strContents = strContents & "<TD Width=130 ><Font   face=verdana Color=black size=0.1cm>Buyer</TD>"

            ' This writes one header cell per filled month slot, e.g. "Mar-2024".
            For Cnt = LBound(stFdate) + 1 To UBound(stFdate) - 1
                strContents = strContents & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=0.1cm>" & MonthName(stFdate(Cnt).intMonth, True) & "-" & Val(stFdate(Cnt).IntYear) & "</TD>"
            Next
            ' After the loop, Cnt equals UBound(stFdate), so these arrays have a slot for every
            ' column index used below.
            ReDim CalArr(Cnt)
            ReDim MTOtal(Cnt)

            strContents = strContents & "<TD Width=80 align = Right><Font face=verdana Color=black size=0.1cm>Total</TD>"

            strContents = strContents & "</TR>"

            'For printing in MONTH Wise

            strSql = " Select Buyer as Buyer, O.BuyerId,  " & _
                     " Sum(Qty) as OrderQty,  " & _
                     " Sum(ShipQty) as ShipedQty," & _
                     " Sum(Qty - ShipQty) as Deliv , " & _
                     " Month(ShipDt) as Mth, " & _
                     " Year(ShipDt) as Yr,Day(ShipDt) as Dt" & _
                     " From  tblOrderHdr M," & _
                     " tblOrderDtl O," & _
                     " tblCompanyMst C," & _
                     " tblBuyerMst B" & _
                     " Where  O.CompanyId = C.CompanyId And" & _
                     " O.BuyerId = B.BuyerId And" & _
                     " Closed = 'N' " & _
                      " And M.IpoNo = O.IpoNo and" & _
                      " Year(ShipDt)= '" & strFromYr & "' " & strWhere & _
                      " Group By Buyer , O.BuyerId," & _
                      " Month(ShipDt), Year(ShipDt),Day(ShipDt) " & _
                      " Order By   Day(ShipDt),Year(ShipDt), Month(ShipDt),o.BuyerId "


            TD_Sql = Nothing
            Db = New WovenServ.WovenService


            ds = New DataSet

            ' The ExecuteQuery result is serialized to XML and turned into a DataSet by
            ' GetDataSet. The result columns are positional (Buyer 0, BuyerId 1, OrderQty 2,
            ' ShipedQty 3, Deliv 4, then Mth, Yr, Dt), and the ItemArray indexes below rely on
            ' that order.
            TD_Sql = Db.ExecuteQuery(Trim(strSql)).OuterXml

            ds = GetDataSet(TD_Sql, "")


            ' Only a dataset with no tables ends the report here; a table with zero rows carries
            ' on to an empty table with a blank Grand Total row.
            If ds.Tables.Count = 0 Then
                Me.Cursor = System.Windows.Forms.Cursors.Default

                MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)

                Exit Sub
            End If

            Dim Tb As New DataSet


            If Val(TxtBuyer.Tag) > 0 And Val(TxtCompany.Tag) > 0 Then
                strSql = "Select Distinct Left(B.Buyer,25)  as Buyer,B.BuyerId From  tblBuyerMst B,tblOrderdtl O,TblCompanyMst c where B.BuyerId  = O.BuyerId  and  C.CompanyId = O.CompanyId and C.Companyid  = " & Val(TxtCompany.Tag) & " and  O.BuyerId = " & Val(TxtBuyer.Tag) & ""
            ElseIf Val(TxtBuyer.Tag) > 0 Then
                strSql = " Select Distinct Left(B.Buyer,25) as Buyer, " & _
                         "  B.BuyerId  From  tblBuyerMst B  where B.BuyerId = " & Val(TxtBuyer.Tag) & " Order By Buyer "
            ElseIf Val(TxtCompany.Tag) > 0 Then
                strSql = "Select Distinct Left(B.Buyer,25)  as Buyer,B.BuyerId From  tblBuyerMst B,tblOrderdtl O,TblCompanyMst c where B.BuyerId  = O.BuyerId  and  C.CompanyId = O.CompanyId and C.Companyid  = " & Val(TxtCompany.Tag) & "" & ""
            Else
                strSql = " Select Distinct Left(B.Buyer,25) as Buyer, " & _
                         "  B.BuyerId  From  tblBuyerMst B  Order By Buyer "
            End If

            TD_Sql = Db.ExecuteQuery(Trim(strSql)).OuterXml
            Tb = GetDataSet(TD_Sql, "")

            strSql = ""

            strSql = " Select O.BuyerId,Year(ShipDt) as Yr,Day(ShipDt) as Dt" & _
                     " From  tblOrderHdr M, " & _
                     " tblOrderDtl O," & _
                     " tblCompanyMst C," & _
                     " tblBuyerMst B  " & _
                     " Where  O.CompanyId = C.CompanyId And" & _
                     " O.BuyerId = B.BuyerId  And" & _
                     " Closed = 'N'  And M.IpoNo = O.IpoNo " & _
                     strWhere & _
                     "  and  Year(ShipDt)= '" & strFromYr & "' " & _
                     " Group By  Year(ShipDt),Day(ShipDt),O.BuyerId   " & _
                     " Order By  Year(ShipDt),Day(ShipDt), O.BuyerId   "


            ' TOX gives one row per year, day of month and buyer, ordered by year, day, then
            ' buyer. It is not grouped by month, so the same day number in different months
            ' collapses into one HTML row, and the month columns split the values.
            TD_Sql = Db.ExecuteQuery(Trim(strSql)).OuterXml
            TOX = GetDataSet(TD_Sql, "")
            rowcount = True
            rowcount1 = True
            dd = 1
            ' Each TOX row becomes one row of the table.
            For Rx = 0 To TOX.Tables(0).Rows.Count - 1
                strContents = strContents & "<TR bordercolordark=White  bordercolorlight=Gray>"

                TOTOX2 = ds.Tables(0).Select(" dt = '" & TOX.Tables(0).Rows(Rx)("dt") & "' and yr = '" & TOX.Tables(0).Rows(Rx)("Yr") & "' ")
                ' TOTOX1 finds the aggregate rows for the same day, year and buyer. Only its first
                ' row is used, for the date, the buyer name and the BuyerId.
                TOTOX1 = ds.Tables(0).Select(" dt = '" & TOX.Tables(0).Rows(Rx)("dt") & "' and yr = '" & TOX.Tables(0).Rows(Rx)("Yr") & "' and BuyerId = '" & TOX.Tables(0).Rows(Rx)("BuyerId") & "' ")

                ReDim MTOtal(Cnt)

                If TOTOX1.Length > 0 Then

                    ' dd1 starts at 0 and holds the last day printed, so the day number appears
                    ' only on the first row of each day. For example, two buyers on day 5 show "5"
                    ' and then a blank cell.
                    If dd1 <> Val(TOTOX1(0).Item("Dt")) Then
                        strContents = strContents & "<TD   Width=50 ><Font Face=verdana Color=black size=0.1cm>" & Val(TOTOX1(0).Item("Dt")) & "</TD>"

                    Else
                        strContents = strContents & "<TD   Width=50 ><Font Face=verdana Color=black size=0.1cm>&nbsp;</TD>"

                    End If

                    ' This loop runs once, for TOTOX1(0) only.
                    For p = 0 To 0
                        If rowcount = True Then
                            strContents = strContents & "<TD Width=130 ><Font Face=verdana Color=black size=0.1cm>" & Trim(TOTOX1(p).Item("Buyer")) & "</TD>"

                        End If

                        For Cnt = LBound(stFdate) + 1 To UBound(stFdate) - 1

                            Total = 0
                            StrCond = ""

                            ' strsql1 is never assigned, so the filter holds just the four
                            ' equality tests for this month, year, day and buyer, e.g. " Mth = '3'
                            ' And Yr = '2024' And Dt = '5' And BuyerId = '12'".
                            strSqlTD = strsql1 & " " & _
                                     " Mth = '" & Val(stFdate(Cnt).intMonth) & "' And" & _
                                     " Yr = '" & Val(stFdate(Cnt).IntYear) & "'" & _
                                     " And" & _
                                     " Dt = '" & Val(TOTOX1(p).Item("dt")) & "'" & _
                                     " And" & _
                                     " BuyerId = '" & Val(TOTOX1(p).Item("BuyerId")) & "'"

                            ' The aggregate query groups by buyer, month, year and day, so this
                            ' normally returns one row; only Rs(0) is read.
                            Rs = ds.Tables(0).Select(strSqlTD)


                            ' Select returns an empty array when nothing matches, and UBound of
                            ' that is -1, which leaves Total at 0.
                            If Val(UBound(Rs)) <> -1 Then

                                Select Case intDelType

                                    Case 1
                                        Total = Val(Rs(0).ItemArray(4))
                                    Case 2
                                        Total = Val(Rs(0).ItemArray(3))

                                    Case Else
                                        Total = Val(Rs(0).ItemArray(2))

                                End Select

                            End If

                            ' Total1 is the row total across the months; it is reset after the
                            ' row's total cell is written.
                            Total1 = Total1 + Val(Total)

                            ' Zero quantities are written as a non-breaking space so that empty
                            ' cells keep their borders.
                            strContents = strContents & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(Total) = 0, "&nbsp;", Val(Total)) & "</TD>"

                            MTOtal(Cnt) = Val(MTOtal(Cnt)) + Val(Total)

                            ' CalArr keeps the per-month grand totals over all rows, for the
                            ' footer line.
                            CalArr(Cnt) = Val(CalArr(Cnt)) + Val(Total)

                        Next
                        strContents = strContents & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(Total1) = 0, "&nbsp;", Val(Total1)) & "</TD>"
                        Total1 = 0
                        strContents = strContents & "</TR>"
                        rowcount = True
                        rowcount1 = False
                        ' This remembers the row's day for the blank-date check on the next row.
                        dd1 = Val(TOTOX1(0).Item("Dt"))
                    Next

                End If

            Next

            strContents = strContents & "<TR bordercolordark=White  bordercolorlight=Gray>"

            strContents = strContents & "<TD colspan=2 Width=110 ><Font Face=verdana Color=black size=0.1cm><B>Grand Total</B></TD>"

            For Cnt = LBound(stFdate) + 1 To UBound(stFdate) - 1

                ' Total1 is 0 here, having been reset after the last row, so it now sums the
                ' monthly grand totals into the overall total.
                Total1 = Total1 + Val(CalArr(Cnt))
                strContents = strContents & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm><B>" & IIf(Val(CalArr(Cnt)) = 0, "&nbsp;", Val(CalArr(Cnt))) & "</B></TD>"

            Next
            strContents = strContents & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm><B>" & IIf(Val(Total1) = 0, "&nbsp;", Val(Total1)) & "</B></TD>"

            strContents = strContents & "</TABLE>"

            strContents = strContents & "</Body></Html>"

            ' Any earlier Report.html in the common application data folder is deleted first. The
            ' report in ActualSchedule writes the same path, so each run replaces the previous
            ' page.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then Kill(Application.CommonAppDataPath & "\Report.html")

            fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            ' StreamWriter writes the page as UTF-8; closing the writer flushes its buffer into
            ' the file.
            Dim m_streamWriter As New StreamWriter(fs)

            m_streamWriter.Write(strContents)
            'Close The File
            m_streamWriter.Close()

            fs.Close()


            frm1 = New frmReports

            ' A new frmReports window has its WebControl navigate to the file just written.
            frm1.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frm1.Show()


        Catch ex As Exception
            ' Any failure in building, querying or writing shows the full exception text, and no
            ' report window opens.
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Delivery Schedule")

        End Try

    End Sub

End Class
