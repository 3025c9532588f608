Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Web
Imports System.Net.Mail
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports BarcodeLib.Barcode.WinForms
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class frmSchedule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a month-by-month quantity table for the period from strFromDt to StrToDt, writes it
    ''' as HTML to Report.html and shows it in frmReports. Rows are buyers or factories, depending
    ''' on RadioButtonBuyer and on whether TxtBuyer or TxtFactory holds an id in its Tag. One query
    ''' supplies the list of rows and another the aggregated quantities; each cell is looked up from
    ''' the second by row id, month and year.
    ''' </summary>
    Public Sub Win_Actual(ByVal strFromDt As String, ByVal StrToDt As String, ByVal StrCond As String, Optional ByVal strCompany As String = "", Optional ByVal lngCompId As Long = 0, Optional ByVal StrCaption As String = "", Optional ByVal intDelType As Integer = 1)
        Dim lngColCt As Long, intCt As Integer, Msg As String, SQLQuery, DrillQuery As String, Description As String
        Dim CondStr As String, StrHeader As String, lngTotalWidth As Long, arrTot() As Double, dblValue As Double, dblTot As Double, StrRowCond As String, TmrDt As String, intRowCt As Integer, lngRowCt As Long
        Dim strFormula As String, strMonth As String, strYear As String, arrDelivery() As DelStruct, strWork As String, StrCons As String, strMonWork As String
        ' The same service object runs the aggregate query and the row-list query below.
        Dim objWovenServ As New WovenServ.WovenService()

        ' arrTot is resized to the real column count once the month headers are written.
        ReDim arrTot(13)

        Dim ScheduleDS As New DataSet
        Dim xmldata As String
        Try

            If Len(Trim(StrCond)) > 0 Then
                StrCaption = StrCaption & vbCrLf & " Period : " & MonthName(Month(strFromDt)) & "-" & CStr(Year(strFromDt)) & " to " & MonthName(Month(StrToDt)) & "-" & CStr(Year(StrToDt))
            End If

            ' The width starts at 90 and grows by 90 for each month slot.
            lngTotalWidth = 90
            strWork = strFromDt
            intCt = 0
            ReDim Preserve arrDelivery(1)

            ' This is the same month walk as the daily report: slot 0 is unused, slots 1..n hold
            ' the months from the start month through the end month, and UBound ends one past the
            ' last filled slot. Example: Jan to Mar 2024 gives 1 Jan, 2 Feb, 3 Mar and UBound 4. A
            ' range inside a single month gives that month and the next.
            Do
                intCt = intCt + 1
                ReDim Preserve arrDelivery(UBound(arrDelivery) + 1)
                arrDelivery(intCt).intMonth = Month(strWork)
                arrDelivery(intCt).IntYear = Year(strWork)
                arrDelivery(intCt).intSlNo = intCt
                lngTotalWidth = lngTotalWidth + 90
                strWork = DateAdd("M", 1, CDate(strWork))
                ' Months are compared as Year*12 + Month (e.g. Mar 2024 = 24291), so the day never
                ' affects when the loop stops.
                If (Year(strWork) * 12 + Month(strWork)) >= (Year(StrToDt) * 12 + Month(StrToDt)) Then
                    intCt = intCt + 1
                    ReDim Preserve arrDelivery(UBound(arrDelivery) + 1)
                    arrDelivery(intCt).intMonth = Month(strWork)
                    arrDelivery(intCt).IntYear = Year(strWork)
                    arrDelivery(intCt).intSlNo = intCt
                    lngTotalWidth = lngTotalWidth + 90
                    Exit Do
                End If
            Loop

            If Val(lngCompId) <> 0 Then
                Description = "Delivery Schedule Month Wise For the " & Trim(strCompany)
            Else
                Description = "Delivery Schedule Month Wise"
            End If

            ' intDelType sets the caption and an extra filter on StrCond. The same choice later
            ' picks ItemArray 4 (Deliv), 3 (ShipedQty) or 2 (OrderQty).
            Select Case intDelType
                Case 1
                    strMonWork = "To be Delivered"
                    CondStr = StrCond & " And  (O.Qty - O.ShipQty)  > 0 "
                Case 2
                    strMonWork = "Shipped Orders"
                    CondStr = StrCond & " And O.ShipQty  > 0 "
                Case Else
                    strMonWork = "Actual Ordered"
                    CondStr = StrCond & " And O.Qty  > 0 "
            End Select
            ' The caption names the row dimension that the radio button chooses.
            If RadioButtonBuyer.Checked = True Then
                strMonWork = " Buyer Wise " & strMonWork
            Else
                strMonWork = " Factory Wise " & strMonWork
            End If

            ' Unlike the daily report, the date range itself goes into SQL. Every query that
            ' appends CondStr is limited to ShipDt between the two dates as formatted by DtToYMD.
            CondStr = CondStr & " And ShipDt Between '" & DtToYMD(CDate(strFromDt)) & "' And '" & DtToYMD(CDate(StrToDt)) & "' "
            strMonWork = strMonWork & " Between the " & MonthName(Month(strFromDt)) & " " & CStr(Year(strFromDt)) & " And " & MonthName(Month(StrToDt)) & " " & CStr(Year(StrToDt))

            StrHeader = StrHeader + "<Html><Body>"
            StrHeader = StrHeader + "<center><Font  face=verdana Color=black size=2><u><b> " & Description & " </b></u></font></center><Br>"
            StrHeader = StrHeader + "<center><Font  face=verdana Color=black size=1>" & strMonWork & "</font></center>"
            ' When a buyer or factory id is set, a one-row table above the main table names it. If
            ' both are set, the buyer is shown.
            If Val(TxtBuyer.Tag) <> 0 Or Val(TxtFactory.Tag) <> 0 Then
                StrHeader = StrHeader + "<BR><TABLE border=1 cellspacing=0 bordercolordark=White  bordercolorlight=Gray width=" & Val(lngTotalWidth) & " id=AutoNumber1 >"
                'Top Header
                StrHeader = StrHeader & "<TR bordercolordark=White  bordercolorlight=Gray>"
                If Val(TxtBuyer.Tag) <> 0 Then
                    StrHeader = StrHeader & "<TD Width=50 ><Font   face=verdana Color=black size=0.1cm>Buyer : </TD>"
                    StrHeader = StrHeader & "<TD ><Font   face=verdana Color=black size=0.1cm>" & Trim(TxtBuyer.Text) & " </TD>"
                Else
                    StrHeader = StrHeader & "<TD Width=50 ><Font   face=verdana Color=black size=0.1cm>Factory : </TD>"
                    StrHeader = StrHeader & "<TD ><Font   face=verdana Color=black size=0.1cm>" & Trim(TxtFactory.Text) & " </TD>"
                End If

                StrHeader = StrHeader & "</TR> "
                StrHeader = StrHeader & "</TABLE>"
            End If
            StrHeader = StrHeader + "<BR><TABLE border=1 cellspacing=0 bordercolordark=White  bordercolorlight=Gray width=" & Val(lngTotalWidth) & " id=AutoNumber1 >"
            'Top Header
            StrHeader = StrHeader & "<TR bordercolordark=White  bordercolorlight=Gray>"
            ' The first column header depends on the mode. In buyer mode the rows are buyers,
            ' unless a buyer is chosen, in which case the rows are that buyer's factories. Factory
            ' mode is the mirror image.
            If RadioButtonBuyer.Checked = True Then
                If Val(TxtBuyer.Tag) = 0 Then
                    StrHeader = StrHeader & "<TD Width=130 ><Font   face=verdana Color=black size=0.1cm>Buyer</TD>"
                Else
                    StrHeader = StrHeader & "<TD Width=130 ><Font   face=verdana Color=black size=0.1cm>Factory</TD>"
                End If
            Else
                If Val(TxtFactory.Tag) = 0 Then
                    StrHeader = StrHeader & "<TD Width=130 ><Font   face=verdana Color=black size=0.1cm>Factory</TD>"
                Else
                    StrHeader = StrHeader & "<TD Width=130 ><Font   face=verdana Color=black size=0.1cm>Buyer</TD>"
                End If
            End If

            For intCt = LBound(arrDelivery) + 1 To UBound(arrDelivery) - 1
                StrHeader = StrHeader & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=0.1cm>" & MonthName(arrDelivery(intCt).intMonth, True) & "-" & Val(arrDelivery(intCt).IntYear) & "</TD>"
            Next intCt
            ' After the loop, intCt equals UBound(arrDelivery), so arrTot covers every column
            ' index.
            ReDim arrTot(intCt)
            StrHeader = StrHeader & "<TD Width=80 align = Right><Font face=verdana Color=black size=0.1cm>Total</TD>"

            StrHeader = StrHeader & "</TR>"
            ' Each of the four aggregate queries aliases its row key to Buyer and BuyerId and
            ' keeps the column order Buyer, BuyerId, OrderQty, ShipedQty, Deliv, Mth, Yr. This
            ' lets the lookup and the ItemArray indexes below work in every mode.
            If RadioButtonBuyer.Checked = True Then
                If Val(TxtBuyer.Tag) = 0 Then
                    StrCond = " Select Buyer as Buyer, O.BuyerId,   Sum(Qty) as OrderQty,  Sum(ShipQty) as ShipedQty, Sum(Qty - ShipQty) as Deliv , " _
                            & " Month(ShipDt) as Mth, Year(ShipDt) as Yr " _
                            & "From  tblOrderHdr M, tblOrderDtl O, tblCompanyMst C, tblBuyerMst B Where  O.CompanyId = C.CompanyId And O.BuyerId = B.BuyerId " _
                            & "And Closed = 'N'  And M.IpoNo = O.IpoNo " & CondStr & " Group By Buyer , O.BuyerId, Month(ShipDt), Year(ShipDt) " _
                            & " Order By Buyer, Year(ShipDt), Month(ShipDt) "
                Else
                    ' Buyer mode with a buyer chosen: the rows are factories (V.UnitID) that carry
                    ' that buyer's orders.
                    StrCond = " Select Factory as Buyer, V.UnitID as BuyerId,   Sum(Qty) as OrderQty,  Sum(ShipQty) as ShipedQty, Sum(Qty - ShipQty) as Deliv , " _
                            & " Month(ShipDt) as Mth, Year(ShipDt) as Yr " _
                            & "From  tblOrderHdr M, tblOrderDtl O, tblCompanyMst C, tblBuyerMst B,ViewWorkOrderwiseView as V Where  V.IPono=O.IPono And  O.CompanyId = C.CompanyId And O.BuyerId = B.BuyerId " _
                            & "And Closed = 'N'  And M.IpoNo = O.IpoNo And O.BuyerID=" & Val(TxtBuyer.Tag) & CondStr & " Group By Factory ,V.UnitID, Month(ShipDt), Year(ShipDt) " _
                            & " Order By Buyer, Year(ShipDt), Month(ShipDt) "

                End If
            Else
                If Val(TxtFactory.Tag) = 0 Then
                    ' Factory mode with no factory chosen: a null Factory or UnitId comes back as
                    ' '' and 0, so such orders group under row key 0.
                    StrCond = " Select isnull(Factory,'') as Buyer, isnull(UnitId,0) as BuyerId," _
                            & "   Sum(Qty) as OrderQty,  Sum(ShipQty) as ShipedQty, Sum(Qty - ShipQty) as Deliv," _
                            & "Month(ShipDt) as Mth, Year(ShipDt) as Yr " _
                            & "From  tblOrderHdr M,  tblCompanyMst C, tblOrderDtl O,ViewWorkOrderwiseView as B   Where  O.IPono=B.IPono And O.CompanyId = C.CompanyId " _
                            & "And Closed = 'N'  And M.IpoNo = O.IpoNo  " & CondStr & " Group By Factory , UnitId, Month(ShipDt), Year(ShipDt) " _
                           & " Order By Buyer, Year(ShipDt), Month(ShipDt) "
                Else
                    ' Factory mode with a factory chosen: the rows are buyers whose orders map to
                    ' that unit.
                    StrCond = " Select BM.Buyer, O.BuyerId,   Sum(Qty) as OrderQty,  Sum(ShipQty) as ShipedQty, Sum(Qty - ShipQty) as Deliv,Month(ShipDt) as Mth, Year(ShipDt) as Yr " _
                            & "From  tblOrderHdr M,  tblBuyerMst BM,tblCompanyMst C, tblOrderDtl O,ViewWorkOrderwiseView as B   Where  O.BuyerId = BM.BuyerId And O.IPono=B.IPono And O.CompanyId = C.CompanyId " _
                            & "And Closed = 'N'  And M.IpoNo = O.IpoNo  And B.UnitId=" & Val(TxtFactory.Tag) & CondStr & " Group By BM.Buyer,O.BuyerId, Month(ShipDt), Year(ShipDt) " _
                            & " Order By Buyer, Year(ShipDt), Month(ShipDt) "
                End If
            End If
            xmldata = Nothing
            objWovenServ = New WovenServ.WovenService
            ScheduleDS = New DataSet
            ' The query runs through the web service, and its XML result becomes ScheduleDS via
            ' GetDataSet.
            xmldata = objWovenServ.ExecuteQuery(Trim(StrCond)).OuterXml
            ScheduleDS = GetDataSet(xmldata, "")
            ' Only a result with no tables stops the report here.
            If ScheduleDS.Tables.Count = 0 Then
                Me.Cursor = Cursors.Default
                MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            Dim RsBuyerDs As New DataSet

            Dim Quer As String = ""


            ' The row list is built in two parts. StrCond is reused for a subquery that returns
            ' just the row ids having data under CondStr, and Quer selects the names for ids in
            ' that subquery. As a result, only rows with quantities in the period are listed.
            If RadioButtonBuyer.Checked = True Then
                If Val(TxtBuyer.Tag) = 0 Then
                    StrCond = " Select Distinct O.BuyerId " _
                            & "  From tblOrderHdr M, tblOrderDtl O, tblCompanyMst C, tblBuyerMst B " _
                            & "Where  O.CompanyId = C.CompanyId And O.BuyerId = B.BuyerId " _
                            & "And Closed = 'N'  And M.IpoNo = O.IpoNo " & CondStr & " Group By Buyer , O.BuyerId, Month(ShipDt), Year(ShipDt) "
                Else
                    StrCond = " Select Distinct V.UnitID as BuyerId " _
                            & " From tblOrderHdr M, tblOrderDtl O, tblCompanyMst C, tblBuyerMst B,ViewWorkOrderwiseView as V Where  V.IPono=O.IPono And  O.CompanyId = C.CompanyId And O.BuyerId = B.BuyerId " _
                            & "And Closed = 'N'  And M.IpoNo = O.IpoNo And O.BuyerID=" & Val(TxtBuyer.Tag) & CondStr & " Group By Factory ,V.UnitID, Month(ShipDt), Year(ShipDt) "
                End If
                ' Both buyer and company set: this selects factory names for the buyer within the
                ' company, limited to ids from the subquery. Names are cut to 25 characters.
                If Val(TxtBuyer.Tag) > 0 And Val(TxtCompany.Tag) > 0 Then
                    Quer = "Select Distinct Left(V.Factory,25)  as Buyer, V.UnitID as BuyerId From  tblBuyerMst B,tblOrderdtl O," _
                        & "TblCompanyMst c,ViewWorkOrderwiseView as V where V.IPono=O.IPono And B.BuyerId  = O.BuyerId  and  C.CompanyId = O.CompanyId " _
                        & "and C.Companyid  = " & Val(TxtCompany.Tag) & " and  O.BuyerId = " & Val(TxtBuyer.Tag) & " And V.UnitID in (" & StrCond & ") "
                ElseIf Val(TxtBuyer.Tag) > 0 Then
                    Quer = "Select Distinct Left(V.Factory,25)  as Buyer, V.UnitID as BuyerId From  tblBuyerMst B,tblOrderdtl O," _
                        & "TblCompanyMst c,ViewWorkOrderwiseView as V where V.IPono=O.IPono And B.BuyerId  = O.BuyerId  and  C.CompanyId = O.CompanyId " _
                        & "and O.BuyerId = " & Val(TxtBuyer.Tag) & " And V.UnitID in (" & StrCond & ") "
                ElseIf Val(TxtCompany.Tag) > 0 Then
                    ' Only a company set: this selects names of buyers with orders for that
                    ' company, limited to ids from the subquery.
                    Quer = "Select Distinct Left(B.Buyer,25)  as Buyer,B.BuyerId From  tblBuyerMst B," _
                        & "tblOrderdtl O,TblCompanyMst c where B.BuyerId  = O.BuyerId  and  C.CompanyId = O.CompanyId" _
                        & " and C.Companyid  = " & Val(TxtCompany.Tag) & " and B.BuyerId in (" & StrCond & ") "
                Else
                    Quer = " Select Distinct Left(B.Buyer,25) as Buyer,   B.BuyerId  From  tblBuyerMst B  where 1=1 " _
                         & " and B.BuyerId in (" & StrCond & ") "
                End If

            Else
                If Val(TxtFactory.Tag) = 0 Then
                    StrCond = " Select Distinct isnull(UnitId,0) as BuyerId" _
                            & " From  tblOrderHdr M,  tblCompanyMst C, tblOrderDtl O,ViewWorkOrderwiseView as B   Where  O.IPono=B.IPono And O.CompanyId = C.CompanyId " _
                            & "And Closed = 'N'  And M.IpoNo = O.IpoNo  " & CondStr & " Group By Factory , UnitId, Month(ShipDt), Year(ShipDt) "
                Else
                    StrCond = " Select Distinct O.BuyerId From  tblOrderHdr M,  tblBuyerMst BM,tblCompanyMst C, tblOrderDtl O,ViewWorkOrderwiseView as B   Where  O.BuyerId = BM.BuyerId And O.IPono=B.IPono And O.CompanyId = C.CompanyId " _
                            & "And Closed = 'N'  And M.IpoNo = O.IpoNo  And B.UnitId=" & Val(TxtFactory.Tag) & CondStr & " Group By BM.Buyer,O.BuyerId, Month(ShipDt), Year(ShipDt) "
                End If
                ' Factory mode with a factory chosen: this selects buyer names for that unit,
                ' narrowed to the company when one is set.
                If Val(TxtFactory.Tag) > 0 And Val(TxtCompany.Tag) > 0 Then

                        Quer = "Select Distinct Left(Buyer,25)  as Buyer, O.BuyerId From  tblBuyerMst B,tblOrderdtl O," _
                            & "TblCompanyMst c,ViewWorkOrderwiseView as V where V.IPono=O.IPono And B.BuyerId  = O.BuyerId  and  C.CompanyId = O.CompanyId " _
                            & "and C.Companyid  = " & Val(TxtCompany.Tag) & " and  V.UnitId = " & Val(TxtFactory.Tag) & " and O.BuyerId in (" & StrCond & ") "
                ElseIf Val(TxtFactory.Tag) > 0 Then
                    Quer = "Select Distinct Left(Buyer,25)  as Buyer, O.BuyerId From  tblBuyerMst B,tblOrderdtl O," _
                        & "TblCompanyMst c,ViewWorkOrderwiseView as V where V.IPono=O.IPono And B.BuyerId  = O.BuyerId  and  C.CompanyId = O.CompanyId " _
                        & "and V.UnitId = " & Val(TxtFactory.Tag) & " and O.BuyerId in (" & StrCond & ") "
                ElseIf Val(TxtCompany.Tag) > 0 Then
                    ' Only a company set in factory mode: gblUserDet.strBuyerIds is inserted
                    ' straight after "in", so it must already hold a parenthesized id list. The
                    ' results are ordered by name.
                    Quer = " Select Distinct Left(B.Factory,25) as Buyer,UnitId as BuyerId " _
                        & " From  TblCompanyMst c,tblOrderdtl as O,ViewWorkOrderOrderwiseView as B  " _
                        & " where C.CompanyId = O.CompanyId And O.OrderId=B.OrderID  and C.Companyid  = " & Val(TxtCompany.Tag) _
                        & "  and O.BuyerId in " & gblUserDet.strBuyerIds & " and B.UnitId in (" & StrCond & ") Order by 1 "

                Else
                    ' No factory and no company: the names come from tblgenmst, matching accid
                    ' against the unit ids from the subquery.
                    Quer = " Select Distinct Left(B.accname,25) as Buyer,B.accid as BuyerId " _
                         & "From tblgenmst B where 1=1  and B.accid in (" & StrCond & ") "
                End If
            End If

            xmldata = objWovenServ.ExecuteQuery(Trim(Quer)).OuterXml
            RsBuyerDs = GetDataSet(xmldata, "")

            ' This writes one HTML row per entry in the row list, in the order the list query
            ' returns them.
            For lngRowCt = 0 To RsBuyerDs.Tables(0).Rows.Count - 1
                StrHeader = StrHeader & "<TR bordercolordark=White  bordercolorlight=Gray>"
                StrHeader = StrHeader & "<TD Width=130 ><Font Face=verdana Color=black size=0.1cm>" & Trim(RsBuyerDs.Tables(0).Rows(lngRowCt).Item("Buyer")) & "</TD>"
                ' BuyerId holds either a buyer id or a unit id, depending on the mode, matching
                ' the alias used in the aggregate queries.
                StrRowCond = " BuyerId = '" & Val(RsBuyerDs.Tables(0).Rows(lngRowCt).Item("BuyerId")) & "'"

                For intCt = LBound(arrDelivery) + 1 To UBound(arrDelivery) - 1
                    dblValue = 0
                    StrCond = ""
                    ' Example filter: " BuyerId = '12' And Mth = '3' And Yr = '2024'".
                    TmrDt = StrRowCond & " And Mth = '" & Val(arrDelivery(intCt).intMonth) & "' And Yr = '" & Val(arrDelivery(intCt).IntYear) & "'"
                    ' Only the first matching row is read. A missing row gives an empty array
                    ' whose UBound is -1, which leaves the cell at 0 and shows it blank.
                    Dim afr() As DataRow = ScheduleDS.Tables(0).Select(TmrDt)
                    If Val(UBound(afr)) <> -1 Then
                        Select Case intDelType
                            Case 1
                                dblValue = Val(afr(0).ItemArray(4))
                            Case 2
                                dblValue = Val(afr(0).ItemArray(3))
                            Case Else
                                dblValue = Val(afr(0).ItemArray(2))
                        End Select
                    End If
                    'Total Columnwise 
                    dblTot = dblTot + Val(dblValue)
                    'Row Cols
                    StrHeader = StrHeader & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(dblValue) = 0, "&nbsp;", Val(dblValue)) & "</TD>"
                    ' arrTot collects each month's total across all rows for the Grand Total line.
                    arrTot(intCt) = Val(arrTot(intCt)) + Val(dblValue)
                Next intCt
                ' dblTot, summed cell by cell above, is the row total; it is reset for the next
                ' row.
                StrHeader = StrHeader & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(dblTot) = 0, "&nbsp;", Val(dblTot)) & "</TD>"
                dblTot = 0
                StrHeader = StrHeader & "</TR>"
            Next lngRowCt
            StrHeader = StrHeader & "<TR bordercolordark=White  bordercolorlight=Gray>"
            StrHeader = StrHeader & "<TD Width=110 ><Font Face=verdana Color=black size=0.1cm>Grand Total</TD>"
            ' dblTot is 0 after the last row, so here it sums the monthly grand totals into the
            ' overall total.
            For intCt = LBound(arrDelivery) + 1 To UBound(arrDelivery) - 1
                'Total Columnwise 
                dblTot = dblTot + Val(arrTot(intCt))
                StrHeader = StrHeader & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(arrTot(intCt)) = 0, "&nbsp;", Val(arrTot(intCt))) & "</TD>"
            Next intCt
            StrHeader = StrHeader & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(dblTot) = 0, "&nbsp;", Val(dblTot)) & "</TD>"
            StrHeader = StrHeader & "</TABLE>"
            StrHeader = StrHeader & "</Body></Html>"


            ' Report.html in the common application data folder is shared with the daily report,
            ' so each run replaces the previous page.
            If Len(Dir(Application.CommonAppDataPath & "\" & "Report.html")) Then
                Kill(Application.CommonAppDataPath & "\" & "Report.html")
            End If

            ' FileMode.Create starts an empty file. The writer is closed before the stream so that
            ' its buffer is flushed.
            Dim myFile3 As FileStream = New FileStream(Application.CommonAppDataPath & "\" & "Report.html", FileMode.Create)
            Dim myWriter3 As New StreamWriter(myFile3)
            myWriter3.Write(StrHeader)
            myWriter3.Close()
            myFile3.Close()
            ' A new frmReports window has its WebControl navigate to the file just written.
            Dim ReportVw5 As New frmReports
            ReportVw5.WebControl.Navigate2(Application.CommonAppDataPath & "\" & "Report.html")
            ReportVw5.Show()
            Exit Sub

        Catch ex As Exception
            ' Any failure in querying, building or writing shows the full exception text, and no
            ' report window opens.
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Delivery Schedule")
            Exit Sub
        End Try
    End Sub

End Class
