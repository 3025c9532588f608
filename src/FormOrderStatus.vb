Imports System.Windows.Forms
Imports System.IO
Imports Target.WovenServ

Public Class FormOrderStatus

    ''' <summary>
    ''' Runs clear on first display so every Tag starts as an empty string. The key and help
    ''' handlers call Tag.ToString, which needs a Tag that is not Nothing.
    ''' </summary>
    Private Sub FormFactoryOrderSheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        clear()
    End Sub
    ''' <summary>
    ''' Resets the filters to their starting state. The buyer and factory Tags hold comma-separated
    ''' id lists and are emptied. The company comes back to the defaults held in gblCompDet.
    ''' </summary>
    Private Sub clear()
        TxtBuyer.Text = ""
        TxtBuyer.Tag = ""
        TxtFactory.Text = ""
        TxtFactory.Tag = ""
        chkWoven.Checked = False
        chkKnitted.Checked = False
        chkLeather.Checked = False
        chkOthers.Checked = False
        ' Company Text and Tag are restored together. The report builders read only the Tag,
        ' through Val, so a nonzero id there adds a company filter.
        TxtCompany.Text = gblCompDet.Company
        TxtCompany.Tag = gblCompDet.CompanyId
        ' Fromdate is set before Todate, so Todate is never earlier and validatedate passes on a
        ' freshly cleared form.
        Fromdate.Value = Now()
        Todate.Value = Now
    End Sub

    ''' <summary>
    ''' Opens the multi-select buyer search and appends the picks to TxtBuyer. Names go to Text and
    ''' ids to Tag, both comma-separated and in the same order.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim strCond As String
        Dim objGblSearch As New clsGblSearch
        Dim BuyHelp As clsGblSearch.BuyerHelpMulti
        strCond = ""
        ' When factories are already chosen, the buyer search is narrowed to those factory ids.
        ' FactoryUnitHelp does the mirror of this with the buyer ids.
        If Not TxtFactory.Tag.ToString = "" Then
            strCond = strCond & " And G.AccId in (" & TxtFactory.Tag & ")"
        End If
        BuyHelp = objGblSearch.BuyerMultiHelp(strCond, Trim(TxtBuyer.Text), True, 0)
        If BuyHelp.Ret Then
            ' Picks are appended rather than replacing the list, so repeated searches build it up.
            ' Example: Tag "4" plus picked ids 7 and 9 gives "4,7,9". Nothing removes duplicates.
            For CNT = 0 To UBound(BuyHelp.Buyer)
                ' The Tag length, not the Text, decides whether a separating comma is needed. Text
                ' and Tag therefore stay aligned only while they are changed together.
                If TxtBuyer.Tag.ToString.Length > 0 Then
                    TxtBuyer.Text = TxtBuyer.Text & "," & BuyHelp.Buyer(CNT)
                    TxtBuyer.Tag = TxtBuyer.Tag & "," & BuyHelp.BuyerId(CNT)
                Else
                    TxtBuyer.Tag = BuyHelp.BuyerId(CNT)
                    TxtBuyer.Text = BuyHelp.Buyer(CNT)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same append pattern as BuyerHelp, applied to production units from the general master
    ''' search.
    ''' </summary>
    Private Sub FactoryUnitHelp()
        Dim objGblSearch As New clsGblSearch
        Dim GenMasterTypeMulti As New clsGblSearch.GenMasterTypeMulti
        ' Restricts the general master search to account types U and S.
        Dim strCond As String = " And AccType in ('U','S') "
        ' Buyer ids from TxtBuyer.Tag go straight into the IN list, so the Tag must hold only
        ' comma-separated numbers.
        If Not TxtBuyer.Tag.ToString = "" Then strCond = strCond & " And BuyerId in ( " & TxtBuyer.Tag & ")"
        GenMasterTypeMulti = objGblSearch.GeneralMasterMultiHelp(strCond, "Production Unit Help", Trim(TxtFactory.Text))

        If GenMasterTypeMulti.Ret Then
            For CNT = 0 To UBound(GenMasterTypeMulti.AccName)
                If TxtFactory.Tag.ToString.Length > 0 Then
                    TxtFactory.Text = TxtFactory.Text & "," & GenMasterTypeMulti.AccName(CNT)
                    TxtFactory.Tag = TxtFactory.Tag & "," & GenMasterTypeMulti.AccId(CNT)
                Else
                    TxtFactory.Tag = GenMasterTypeMulti.AccId(CNT)
                    TxtFactory.Text = GenMasterTypeMulti.AccName(CNT)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label opens the same search as pressing F2 or Enter in the box.
    ''' </summary>
    Private Sub LabelBuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelBuyer.Click
        BuyerHelp()
    End Sub
    Private Sub LabelFactory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelFactory.Click
        FactoryUnitHelp()
    End Sub
    ''' <summary>
    ''' F2 or Enter opens the search, and whatever is typed in the box is passed as the starting
    ''' filter.
    ''' </summary>
    Private Sub TxtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then BuyerHelp()
    End Sub
    Private Sub TxtFactory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFactory.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then FactoryUnitHelp()
    End Sub
    ''' <summary>
    ''' Blanking the box, or leaving only spaces, also drops the stored ids. Apart from clear, this
    ''' is the only way to reset a buyer selection.
    ''' </summary>
    Private Sub TxtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyUp
        If Trim(TxtBuyer.Text) = "" Then TxtBuyer.Tag = ""
    End Sub
    ''' <summary>
    ''' Same reset rule for the factory selection.
    ''' </summary>
    Private Sub TxtFactory_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFactory.KeyUp
        If Trim(TxtFactory.Text) = "" Then TxtFactory.Tag = ""
    End Sub

    Private Sub btnclear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnclear.Click
        clear()
    End Sub
    Private Sub btnexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the buyer-wise layout when rbtBuyer is checked and the factory-wise layout otherwise.
    ''' Both write to the same HTML file path.
    ''' </summary>
    Private Sub btnview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnview.Click

        If rbtBuyer.Checked Then
            BuyerReport()
        Else
            FactoryReport()
        End If
    End Sub

    ''' <summary>
    ''' One column slot of the report grid. It holds the month and year of a column, plus the day
    ''' and sequence values set while the slots are built.
    ''' </summary>
    Public Structure DelStruct
        Dim IntDay As Long
        Dim IntYear As Long
        Dim intMonth As Long
        Dim intSlNo As Long
    End Structure

    ''' <summary>
    ''' Per-month running sums for one buyer in BuyerReport, or one factory in FactoryReport. They
    ''' feed that group's subtotal row and then the grand-total arrays.
    ''' </summary>
    Public Structure QtyValStruct
        Dim ShippedQty As Integer
        Dim ShippedValue As Double

        ''' <summary>
        ''' Quantities are Integer, so a sum beyond Integer range raises an overflow, which ends in
        ''' the report's Catch message.
        ''' </summary>
        Dim OrderQty As Integer
        Dim OrderValue As Double
    End Structure

    ''' <summary>
    ''' Writes into the shipQty column of MainDs.Tables(2) the total Ship_Qty of all
    ''' ShipDs.Tables(0) rows with the same FactoryId, OrderId and BuyerId. It then returns that
    ''' same table.
    ''' </summary>
    Function ShippedValueCal(ByVal MainDs As DataSet, ByVal ShipDs As DataSet) As DataTable
        Try
            Dim Tbl As New DataTable

            Dim ShipTbl As New DataTable
            ' Tbl refers to the table inside MainDs, so the shipQty values land in MainDs itself.
            ' The DataTable created just above is replaced.
            Tbl = MainDs.Tables(2)
            ShipTbl = ShipDs.Tables(0)
            Dim OrderId As Integer = 0
            Dim LastOrderId As Integer = 0
            Dim BuyerId As Integer = 0
            Dim LastBuyerId As Integer = 0
            Dim FactoryId As Integer = 0
            Dim LastFactoryId As Integer = 0
            Dim I, J, Year, Month As Integer
            Dim ShippedQty As Integer = 0
            Dim ShippedValue As Decimal = 0.0
            '--------- function will used for calculate  return value--------
            For I = 0 To Tbl.Rows.Count - 1
                OrderId = Val(Tbl.Rows(I).Item("OrderId"))
                ' Year and Month are read but take no part in the match below, so shipments from
                ' every month are summed for the order.
                Year = Val(Tbl.Rows(I).Item("Year"))
                Month = Val(Tbl.Rows(I).Item("Month"))
                BuyerId = Val(Tbl.Rows(I).Item("BuyerId"))
                FactoryId = Val(Tbl.Rows(I).Item("FactoryId"))
                ' Scans every shipment row for each order row. Example: shipment rows with the
                ' same factory, order and buyer carrying Ship_Qty 100 and 50 give shipQty 150 for
                ' that order row.
                For J = 0 To ShipTbl.Rows.Count - 1
                    If FactoryId = Val(ShipTbl.Rows(J).Item("FactoryId")) And OrderId = Val(ShipTbl.Rows(J).Item("OrderId")) And BuyerId = Val(ShipTbl.Rows(J).Item("BuyerId")) Then
                        ShippedQty = ShippedQty + Val(ShipTbl.Rows(J).Item("Ship_Qty"))
                    End If
                Next
                Tbl.Rows(I).Item("shipQty") = ShippedQty
                ' Reset for each row so every order's total starts from zero.
                ShippedQty = 0
            Next
            Return Tbl
        Catch ex As Exception
            ' Any failure, such as a missing column, returns Nothing instead of a partly filled
            ' table, so callers must check for Nothing.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Buyer-wise report. It asks the stored procedure for summary tables and lays out one column
    ''' group per month between the two dates. It writes one HTML row per buyer and factory pair, a
    ''' subtotal row per buyer and a grand-total row, then shows the file in frmReports.
    ''' </summary>
    Private Sub BuyerReport()

        ' Stops before any query when From is later than To.
        If validatedate() = False Then Exit Sub
        Dim wsService As New Target.WovenServ.WovenService
        Dim ds As New DataSet
        Dim NewDs As New DataSet

        Dim sqlParam As New WovenServ.SqlParameter
        Dim sqlParam1 As New WovenServ.SqlParameter
        Dim sqlparam2 As New WovenServ.SqlParameter
        Dim xmlDocument As New System.Xml.XmlDataDocument
        Dim strCondition As String = ""
        Dim strCond1 As String = ""
        Dim strFactoryCond As String = ""
        Dim NetDs As New DataSet
        Dim TotalTbl As New DataTable
        Dim RptPath As String
        Dim strSubHead As String
        Dim Title As String
        Dim pos() As DelStruct
        Dim TotalDataPos As Double
        Dim iCnt, k, p As Long

        Dim ProcParams As Target.WovenServ.SqlParameter()
        Dim ReportParams As Target.WovenServ.SqlParameter()

        ' The wait cursor is reset by hand on every exit path: both empty-result exits, the normal
        ' end and the Catch.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Three condition strings are built in parallel. strCondition carries every filter,
            ' strCond1 leaves out the factory and garment filters, and strFactoryCond carries only
            ' the factory filter. The procedure receives all three.
            If Not Val(TxtCompany.Tag) = 0 Then
                strCondition = strCondition & " And OD.CompanyId = " & Val(TxtCompany.Tag)
                strCond1 = strCond1 & " And OD.CompanyId = " & Val(TxtCompany.Tag)
            End If

            ' Dates go in as yyyy-MM-dd text, so the SQL does not depend on the PC's date format.
            ' BETWEEN includes both ends, and the time of day is dropped.
            strCondition &= " and ShipDt between '" & Format(Fromdate.Value, "yyyy-MM-dd") & "' and '" & Format(Todate.Value, "yyyy-MM-dd") & "' "
            strCond1 &= " and OD.ShipDt between '" & Format(Fromdate.Value, "yyyy-MM-dd") & "' and '" & Format(Todate.Value, "yyyy-MM-dd") & "' "

            ' The Tag is pasted into an IN list as it stands. For example, Tag "4,7" adds " And
            ' OD.BuyerId in (4,7)".
            If Not TxtBuyer.Tag.ToString = "" Then
                strCondition = strCondition & " And OD.BuyerId in (" & TxtBuyer.Tag & ")"
                strCond1 = strCond1 & " And OD.BuyerId in (" & TxtBuyer.Tag & ")"
            End If

            '------------ validate condition for filtering qty ---------
            If Not Val(TxtFactory.Tag) = 0 Then
                ' Val reads only the leading number of the Tag, so with "12,15" the test above
                ' sees 12. The factory condition is added when that first id is nonzero.
                strFactoryCond = " And G.AccId in ( " & TxtFactory.Tag & ")"
                strCondition = strCondition & " And G.AccId in ( " & TxtFactory.Tag & ")"
            End If

            '---------------- end validate condition for filtering qty ---------

            If rbtClosed.Checked Then
                ' The Closed and Not Closed options add Y or N to both conditions. When neither is
                ' checked, orders in both states are included.
                strCondition &= " And Od.Closed = 'Y'"
                strCond1 &= " And Od.Closed = 'Y'"
            End If

            If rbtNotClosed.Checked Then
                strCondition &= " And Od.Closed = 'N'"
                strCond1 &= " And Od.Closed = 'N'"
            End If

            ' Builds a quoted list from the checked garment boxes. Example: Woven and Leather give
            ' "'W','L',", and once the trailing comma is removed this becomes " And Garmenttype in
            ' ('W','L')". With no box checked, no garment filter is added.
            Dim GarmentType As String = ""
            If chkWoven.Checked Then GarmentType = "'W',"
            If chkKnitted.Checked Then GarmentType = GarmentType & "'K',"
            If chkLeather.Checked Then GarmentType = GarmentType & "'L',"
            If chkOthers.Checked Then GarmentType = GarmentType & "'O',"
            If GarmentType.EndsWith(",") Then GarmentType = GarmentType.Remove(GarmentType.Length - 1, 1)
            If GarmentType.Length > 0 Then strCondition = strCondition & " And Garmenttype in (" & GarmentType & ")"


            ' strBuyerIds follows "in" directly, so it must already carry its own parentheses. It
            ' limits both conditions to the current user's buyers.
            strCondition = strCondition & " And od.BuyerId in " & gblUserDet.strBuyerIds
            strCond1 = strCond1 & " And OD.BuyerId in " & gblUserDet.strBuyerIds


            ' Values are trimmed before sending, which removes the leading space left by the first
            ' " And ..." piece.
            sqlParam.ParameterName = "@StrCond"
            sqlParam.DbType = WovenServ.DbType.String
            sqlParam.Value = Trim(strCondition)

            sqlParam1.ParameterName = "@StrCond1"
            sqlParam1.DbType = WovenServ.DbType.String
            sqlParam1.Value = Trim(strCond1)

            sqlparam2.ParameterName = "@FactCond"
            sqlparam2.DbType = WovenServ.DbType.String
            sqlparam2.Value = Trim(strFactoryCond)

            ' Three parameters, in this order. FactoryReport calls the same procedure, and the two
            ' reports differ only in how they read its tables.
            ReDim ProcParams(2)
            ProcParams(0) = sqlParam
            ProcParams(1) = sqlParam1
            ProcParams(2) = sqlparam2
            ' Tables used below: 0 lists buyers by BuyerId, and 2 holds detail rows per buyer,
            ' factory, month and year. Table 3 lists factories by FactoryId, and 4 holds rows per
            ' buyer whose count sets the rowspan of the buyer cell.
            ds = wsService.ReturnDatasetFromProcedure("Proc_Win_Ordershipp_summary_New", ProcParams)

            Dim ReportViewer3 As New frmRDLCReportViewer
            sqlParam.ParameterName = "@Cond"
            sqlParam.DbType = WovenServ.DbType.String
            sqlParam.Value = Trim(strCond1)
            sqlParam1.ParameterName = "@ToDate"
            sqlParam1.DbType = WovenServ.DbType.String
            sqlparam2.ParameterName = "@FactCond"
            sqlparam2.DbType = WovenServ.DbType.String
            sqlparam2.Value = Trim(strFactoryCond)


            ReDim ReportParams(1)
            ReportParams(0) = sqlParam
            ReportParams(1) = sqlParam1
            ReportViewer3.ReportViewer1.LocalReport.ReportPath = RptPath

            ' No tables, or no buyer rows, means there is nothing to lay out, so a message is
            ' shown instead of a report.
            If ds.Tables.Count = 0 Then
                Me.Cursor = Cursors.Default
                MsgBox("Record Not Found.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If

            If ds.Tables(0).Rows.Count = 0 Then
                Me.Cursor = Cursors.Default
                MsgBox("Record Not Found.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If

            Dim TotalDs As New DataSet

            '-------------- Grand Total as Month ----------------
            Dim Total(13) As Double
            ' LastPos becomes the width of the HTML table. It starts at 90, adds 120 per month
            ' stepped through in the loop, and adds 90 for the last month. A single-month range
            ' leaves it at 90.
            Dim LastPos As Long = 90
            Dim Str1 = CStr(Fromdate.Value)
            Dim iPos As Integer = 0
            Dim StrSubTitle = CStr(Fromdate.Value)
            Dim StrSubTitle1 = CStr(Todate.Value)
            Dim dtFromDate As Date = Fromdate.Value
            Dim dtToDate As Date = Todate.Value
            Dim FrmMonth As Integer = 0
            Dim FrmYear As Integer = 0
            Dim TuMonth As Integer = 0
            Dim ToYear As Integer = 0
            FrmMonth = dtFromDate.Month
            FrmYear = dtFromDate.Year
            TuMonth = dtToDate.Month
            ToYear = dtToDate.Year
            ' A range inside one month gives a single column slot. pos ends with indices 0 to 2
            ' and only pos(1) is filled, which matches the loops below that visit indices 1 to
            ' UBound(pos)-1.
            If FrmMonth = TuMonth And FrmYear = ToYear Then
                ReDim Preserve pos(1)
                ReDim Preserve pos(UBound(pos) + 1)
                pos(UBound(pos) - 1).IntDay = Day(dtFromDate)
                pos(UBound(pos) - 1).intMonth = FrmMonth
                pos(UBound(pos) - 1).IntYear = FrmYear
                pos(UBound(pos) - 1).intSlNo = pos.Length + 1
            Else
                ' For several months, each pass fills the next slot with the month of Str1 and
                ' then moves Str1 one month on. When Str1 reaches the To month, that month is
                ' added as the last slot and the loop stops. Example: January to March fills
                ' pos(1) to pos(3), UBound(pos) is 4, and LastPos is 90+120+120+90 = 420.
                ReDim Preserve pos(1)
                Do
                    iPos = iPos + 1
                    ReDim Preserve pos(UBound(pos) + 1)
                    pos(iPos).IntDay = Day(CDate(Str1))
                    pos(iPos).intMonth = Month(CDate(Str1))
                    pos(iPos).IntYear = Year(CDate(Str1))
                    pos(iPos).intSlNo = iPos
                    LastPos = LastPos + 120
                    ' Str1 travels as text, so each step converts it with the current culture.
                    ' DateAdd keeps the day where it can and clamps it to the last day of a
                    ' shorter month, so the month sequence stays the same.
                    Str1 = CStr(DateAdd("M", 1, CDate(Str1)))
                    ' The loop ends only on reaching the To month. That relies on validatedate
                    ' having ensured From is not after To.
                    If Month(CDate(StrSubTitle1)) = Month(CDate(Str1)) And Year(CDate(StrSubTitle1)) = Year(CDate(Str1)) Then
                        iPos = iPos + 1
                        ReDim Preserve pos(UBound(pos) + 1)
                        pos(iPos).intMonth = Month(CDate(Str1))
                        pos(iPos).IntYear = Year(CDate(Str1))
                        pos(iPos).intSlNo = iPos
                        LastPos = LastPos + 90
                        Exit Do
                    End If
                Loop
            End If
            ' The grand-total arrays are indexed by column slot, 0 to UBound(pos)-1, so every slot
            ' index used by the loops fits.
            Dim strOrderValue(UBound(pos) - 1) As Double
            Dim strShippedQty(UBound(pos) - 1) As Double  'Shipped Value
            Dim OrderQty() As Integer
            ReDim OrderQty(UBound(pos) - 1)
            Dim ShippedQty() As Integer
            ReDim ShippedQty(UBound(pos) - 1)
            Dim Amount(4) As Double
            Dim MonthAmt() As Double
            Dim GrandTot(4) As Double
            Dim GrandTotal(4) As Double

            ' The title names the From and To months in full, each with its year. Days are not
            ' shown.
            Title &= " Buyer Wise Report Between  " & MonthName(Month(CDate(StrSubTitle)), False) & " " & Year(CDate(StrSubTitle)) & " And " & MonthName(Month(CDate(StrSubTitle1)), False) & " " & Year(CDate(StrSubTitle1))

            strSubHead &= "<Html><Body>"
            strSubHead &= "<center><Font  face=verdana Color=black size=4><u><b> " & Title & " </b></u></font></center><Br>"
            ' First header row: a blank corner spanning the Buyer and Factory columns, one
            ' four-column group per month headed by the short month name and year, and a
            ' four-column Total group.
            strSubHead = strSubHead & "<BR><TABLE border=1 cellspacing=0 bordercolordark=White  bordercolorlight=Gray width=" & Val(LastPos) & " id=AutoNumber1 >"
            strSubHead = strSubHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strSubHead = strSubHead & "<TD Width=130 colspan=2  ><Font   face=verdana Color=black size=1><b>&nbsp;</b></TD>"
            For iCnt = LBound(pos) + 1 To UBound(pos) - 1
                strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;' colspan=4   align =center ><Font   face=verdana Color=black ><b><Center>" & MonthName(CInt(pos(iCnt).intMonth), True) & "-" & Val(pos(iCnt).IntYear) & "<Center></b></TD>"
            Next iCnt
            ReDim MonthAmt(iCnt)
            strSubHead = strSubHead & "<TD Width=80 COLSPAN=4 align = Right><Font face=verdana Color=black size=1><b>Total</b></TD>"
            strSubHead = strSubHead & "</TR>"
            ' Second header row: the Buyer and Factory labels, then Order Qty, Order Value,
            ' Shipped Qty and Shipped Value under each month and again under Total.
            strSubHead = strSubHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strSubHead = strSubHead & "<TD Width=130 ><Font   face=verdana Color=black size=1><b>Buyer</b></TD>"
            strSubHead = strSubHead & "<TD Width=130 ><Font   face=verdana Color=black size=1><b>Factory</b></TD>"
            For iCnt = LBound(pos) + 1 To UBound(pos) - 1
                strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Order Qty</b></TD>"
                strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Order Value</b></TD>"
                strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Shipped Qty</b></TD>"
                strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Shipped Value</b></TD>"
            Next iCnt
            ReDim MonthAmt(iCnt)
            strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Order Qty</b></TD>"
            strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Order Value</b></TD>"
            strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Shipped Qty</b></TD>"
            strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Shipped Value</b></TD>"
            strSubHead = strSubHead & "</TR>"

            '-------------- Start Detail ----
            Dim Qty As Integer
            Dim AccHead As String


            ' One block per buyer: a row for each factory that has detail rows for this buyer,
            ' then a subtotal row.
            For I = 0 To ds.Tables(0).Rows.Count - 1

                Qty = 0
                AccHead = ""

                Dim BuyerId As Integer = Val(ds.Tables(0).Rows(I).Item("BuyerId"))
                Dim NewInt As Integer = 0
                Dim Sb As New System.Text.StringBuilder
                Sb.Append("buyerid=")
                Sb.Append(BuyerId)
                ' The number of table 4 rows for this buyer becomes the rowspan of the buyer cell.
                ' The layout lines up only when that count equals the number of factory rows
                ' written below.
                Dim MonTbl() As DataRow = ds.Tables(4).Select(Sb.ToString)
                NewInt = MonTbl.Length
                ' Declared with bounds, so each buyer starts with a fresh set of zeroed month
                ' sums.
                Dim QtyVal(UBound(pos) - 1) As QtyValStruct

                ' GrandTot holds this buyer's four totals across all factories and months, so it
                ' is cleared for every buyer.
                Erase GrandTot
                ReDim GrandTot(4)
                For J = 0 To ds.Tables(3).Rows.Count - 1
                    Qty = Val(ds.Tables(3).Rows(J).Item("FactoryId"))
                    Dim FacCode As Integer = Val(Qty)
                    Dim sb1 As New System.Text.StringBuilder
                    sb1.Append("BuyerId=")
                    sb1.Append(BuyerId)
                    sb1.Append(" and FactoryId=")
                    sb1.Append(FacCode)
                    ' Detail rows for this buyer and factory across all months. When there are
                    ' none, the factory gets no row under this buyer.
                    Dim FacTbl() As DataRow = ds.Tables(2).Select(sb1.ToString)
                    If FacTbl.Length > 0 Then
                        ReDim Preserve QtyVal(UBound(pos) - 1)
                        ' Runs once. The row is built from FacTbl as a whole, and the names come
                        ' from its first row.
                        For i1 = 0 To 0
                            Erase Amount
                            ReDim Amount(4)
                            Dim Month As Integer = CInt(FacTbl(i1).Item("Month"))
                            strSubHead = strSubHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            Dim Factory As String = " --"
                            ' The buyer cell is written only on the first factory row. NewInt is
                            ' then set to 0 so later rows leave that column to the rowspan.
                            If NewInt > 0 Then
                                strSubHead = strSubHead & "<TD Width=130 rowspan=" & NewInt & "  ><Font   face=verdana Color=black size=1>&nbsp;" & Trim(FacTbl(0).Item("buyer")) & "</TD>"
                                NewInt = 0
                            End If
                            strSubHead = strSubHead & "<TD  Width=50 ><Font   face=verdana Color=black size=1>" & Trim(FacTbl(0).Item("Factory")) & "</TD>"
                            ' For each month slot, this finds the detail row with the same month
                            ' and year. If several rows match, the last one wins, so one row per
                            ' buyer, factory and month is expected.
                            For k = LBound(pos) + 1 To UBound(pos) - 1
                                Dim pos2 As Integer = -1
                                For idx = 0 To FacTbl.Length - 1
                                    Dim fac1 As Integer = Val(FacTbl(idx).Item("Month"))
                                    Dim SustTotal As Integer = Val(FacTbl(idx).Item("Year"))
                                    If Val(pos(k).intMonth) = (fac1) And Val(pos(k).IntYear) = SustTotal Then
                                        pos2 = idx
                                    End If
                                Next idx
                                If pos2 > -1 Then
                                    ' Amount gathers this factory's row total, and QtyVal(k)
                                    ' gathers the buyer's total for month k. The column values
                                    ' arrive as objects and are added through late binding.
                                    Amount(0) += FacTbl(pos2).Item("OrderQty")
                                    Amount(1) += FacTbl(pos2).Item("Order_Value")
                                    Amount(2) += FacTbl(pos2).Item("ShipQty")
                                    Amount(3) += FacTbl(pos2).Item("ShipValue")
                                    QtyVal(k).ShippedQty = QtyVal(k).ShippedQty + FacTbl(pos2).Item("ShipQty")
                                    QtyVal(k).ShippedValue = QtyVal(k).ShippedValue + FacTbl(pos2).Item("ShipValue")

                                    QtyVal(k).OrderQty = QtyVal(k).OrderQty + FacTbl(pos2).Item("OrderQty")
                                    QtyVal(k).OrderValue = QtyVal(k).OrderValue + FacTbl(pos2).Item("Order_Value")

                                    ' Figures use the current culture's group separators.
                                    ' Quantities show no decimals, and values show two decimals
                                    ' after a dollar sign, so 1234.5 prints as $1,234.50 under an
                                    ' English culture.
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(Val(FacTbl(pos2).Item("OrderQty")))) & "</TD>"
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(FacTbl(pos2).Item("Order_Value")))) & "</TD>"
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(Val(FacTbl(pos2).Item("ShipQty")))) & "</TD>"
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(FacTbl(pos2).Item("ShipValue")))) & "</TD>"

                                Else '  For back entry sale and shipped value must be zero 
                                    ' A month with no detail row adds nothing and prints zeros, so
                                    ' every month still gets its four cells.
                                    QtyVal(k).ShippedQty = QtyVal(k).ShippedQty + 0
                                    QtyVal(k).ShippedValue = QtyVal(k).ShippedValue + 0

                                    QtyVal(k).OrderQty = QtyVal(k).OrderQty + 0
                                    QtyVal(k).OrderValue = QtyVal(k).OrderValue + 0
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>0</TD>"
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>0.00</TD>"
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>0</TD>"
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>0.00</TD>"

                                End If

                            Next k


                            ReDim MonthAmt(k)

                            ' The factory's row total joins the buyer total before the row's Total
                            ' cells are written.
                            GrandTot(0) += Amount(0)
                            GrandTot(1) += Amount(1)
                            GrandTot(2) += Amount(2)
                            GrandTot(3) += Amount(3)


                            strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(Amount(0))) & "</TD>"
                            strSubHead = strSubHead & "<TD align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(Amount(1)))) & "</TD>"
                            strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(Amount(2))) & "</TD>"
                            strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(Amount(3)))) & "</TD>"


                            strSubHead = strSubHead & "</TR>"

                        Next i1
                    End If
                Next J
                ' Subtotal row for the buyer, although it is labelled "Factory Total". QtyVal
                ' holds the buyer's month sums, which are also added into the grand-total arrays
                ' here.
                strSubHead = strSubHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strSubHead = strSubHead & "<TD Colspan=2 Width=100 ><Font   face=verdana Color=black size=0.1cm><b> Factory Total </b></TD>"
                For p = LBound(pos) + 1 To UBound(pos) - 1
                    strOrderValue(p) += QtyVal(p).OrderValue
                    OrderQty(p) += QtyVal(p).OrderQty
                    ShippedQty(p) += QtyVal(p).ShippedQty
                    strShippedQty(p) += QtyVal(p).ShippedValue

                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(QtyVal(p).OrderQty)) & "</TD>"
                    strSubHead = strSubHead & "<TD align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(QtyVal(p).OrderValue))) & "</TD>"
                    strSubHead = strSubHead & "<TD align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(QtyVal(p).ShippedQty)) & "</TD>"
                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(QtyVal(p).ShippedValue))) & "</TD>"
                Next p

                ReDim MonthAmt(p)
                ' GrandTotal collects the buyer totals here. It is set back to zero before the
                ' grand-total row and rebuilt from the month arrays, which hold the same amounts.
                GrandTotal(0) += GrandTot(0)
                GrandTotal(1) += GrandTot(1)
                GrandTotal(2) += GrandTot(2)
                GrandTotal(3) += GrandTot(3)

                strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(GrandTot(0))) & "</TD>"
                strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(GrandTot(1)))) & "</TD>"
                strSubHead = strSubHead & "<TD align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(GrandTot(2))) & "</TD>"
                strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(GrandTot(3)))) & "</TD>"
                strSubHead = strSubHead & "</TR>"
            Next I
            '--------End Detail -------

            GrandTotal(0) = 0.0
            GrandTotal(1) = 0.0
            GrandTotal(2) = 0.0
            GrandTotal(3) = 0.0
            ' The grand-total row sums the per-month arrays into GrandTotal. GrandTotal was just
            ' zeroed, so the earlier buyer-by-buyer sums are not counted a second time.
            strSubHead = strSubHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strSubHead = strSubHead & "<TD colspan=2 style=' font-size: 8.2pt;' Width=110 ><Font Face=verdana Color=black ><B>Grand Total</B></TD>"
            For p = LBound(pos) + 1 To UBound(pos) - 1
                TotalDataPos = TotalDataPos + 9
                GrandTotal(0) += OrderQty(p)
                GrandTotal(1) += strOrderValue(p)
                GrandTotal(2) += ShippedQty(p)
                GrandTotal(3) += strShippedQty(p)

                strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;' Width=60 align = Right ><Font Face=verdana Color=black ><B> " & String.Format("{0:N0}", CDec(OrderQty(p))) & "</B></TD>"
                strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;' Width=60 align = Right ><Font Face=verdana Color=black ><B> $" & String.Format("{0:N2}", CDec(Val(strOrderValue(p)))) & "</B></TD>"
                strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;' Width=60 align = Right ><Font Face=verdana Color=black ><B> " & String.Format("{0:N0}", CDec(ShippedQty(p))) & "</B></TD>"
                strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;'  Width=60 align = Right ><Font Face=verdana Color=black ><B> $" & String.Format("{0:N2}", CDec(Val(strShippedQty(p)))) & "</B></TD>"
            Next p
            ' The Total group of the last row shows the sums over all months built in the loop
            ' above.
            strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;' Width=60 align = Right ><Font   face=verdana Color=black size=1><B>" & String.Format("{0:N0}", CDec(GrandTotal(0))) & "</B></TD>"
            strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;'  Width=60 align = Right ><Font   face=verdana Color=black size=1><B>$" & String.Format("{0:N2}", CDec(Val(GrandTotal(1)))) & "</B></TD>"
            strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;' Width=60 align = Right ><Font   face=verdana Color=black size=1><B>" & String.Format("{0:N0}", CDec(Val(GrandTotal(2)))) & "</B></TD>"
            strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;'  Width=60 align = Right ><Font   face=verdana Color=black size=1><B>$" & String.Format("{0:N2}", CDec(GrandTotal(3))) & "</B></TD>"
            strSubHead = strSubHead & "</TABLE>"


            strSubHead &= "</Body></Html>"
            Me.Cursor = Cursors.Default
            ' Any older Report.html is deleted before writing, since Len of the Dir result is
            ' nonzero only when the file exists. Both reports use this one path, so a new report
            ' replaces the file that an open report window points at.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")
            Dim FileStr As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Dim StrWrt As New StreamWriter(FileStr)
            StrWrt.Write(strSubHead)
            ' Closing the writer flushes the HTML to disk before the browser control opens the
            ' file.
            StrWrt.Close()
            FileStr.Close()
            Dim Frm As New frmReports
            ' A new frmReports window opens each time and loads the file through its WebControl.
            Frm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            Frm.Show()

        Catch ex As Exception
            ' Any error while querying, laying out or writing the file ends here. The cursor is
            ' reset and only the message text is shown.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Equal dates pass. The check fails only when From is later than To, and it compares the full
    ''' date and time values of the pickers.
    ''' </summary>
    Private Function validatedate() As Boolean
        Dim FDate As Date = Fromdate.Value
        Dim TDate As Date = Todate.Value
        If FDate > TDate Then
            MsgBox("To Date should be Greater than from date", MsgBoxStyle.Information, Me.Text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Factory-wise report. It uses the same procedure and filters, but groups rows by factory: one
    ''' row per buyer under each factory, a subtotal row per factory, and a grand-total row.
    ''' </summary>
    Private Sub FactoryReport()

        If validatedate() = False Then Exit Sub
        Dim wsService As New Target.WovenServ.WovenService
        Dim ds As New DataSet
        Dim NewDs As New DataSet
        Dim sqlParam As New WovenServ.SqlParameter
        Dim sqlParam1 As New WovenServ.SqlParameter
        Dim sqlparam2 As New WovenServ.SqlParameter
        Dim xmlDocument As New System.Xml.XmlDataDocument
        Dim strCondition As String = ""
        Dim strFactoryCond As String = ""
        Dim strCond As String = ""
        Dim NetDs As New DataSet
        Dim TotalTbl As New DataTable
        Dim RptPath As String
        Dim strSubHead As String
        Dim Title As String
        Dim pos() As DelStruct
        Dim TotalDataPos As Double
        Dim iCnt, k, p As Long

        Dim ProcParams As Target.WovenServ.SqlParameter()
        Dim ReportParams As Target.WovenServ.SqlParameter()

        Me.Cursor = Cursors.WaitCursor
        Try
            If Not Val(TxtCompany.Tag) = 0 Then
                strCondition = strCondition & " And OD.CompanyId = " & Val(TxtCompany.Tag)
                strCond = strCond & " And OD.CompanyId = " & Val(TxtCompany.Tag)
            End If
            strCondition &= " and ShipDt between '" & Format(Fromdate.Value, "yyyy-MM-dd") & "' and '" & Format(Todate.Value, "yyyy-MM-dd") & "' "
            strCond &= " and OD.ShipDt between '" & Format(Fromdate.Value, "yyyy-MM-dd") & "' and '" & Format(Todate.Value, "yyyy-MM-dd") & "' "
            If Not TxtBuyer.Tag.ToString = "" Then
                strCondition = strCondition & " And OD.BuyerId in (" & TxtBuyer.Tag & ")"
                strCond = strCond & " And OD.BuyerId in (" & TxtBuyer.Tag & ")"
            End If

            ' With factories chosen, strCondition only excludes account id 0, while the chosen ids
            ' travel in @FactCond. Here the test is on the Tag text, so any non-empty selection
            ' counts.
            If Not TxtFactory.Tag.ToString = "" Then
                strCondition = strCondition & " and   G.AccId <>0 "
                strFactoryCond = " And G.AccId in (" & TxtFactory.Tag & ")"
            End If

            '---------------- end validate condition for filtering qty ---------

            If rbtClosed.Checked Then
                ' The Closed and Not Closed choices add the same Y or N filter to both conditions.
                strCondition &= " And Closed = 'Y'"
                strCond &= " And Closed = 'Y'"
            End If

            If rbtNotClosed.Checked Then
                strCondition &= " And Closed = 'N'"
                strCond &= " And Closed = 'N'"
            End If


            ' Same garment list as in BuyerReport, and it goes only into strCondition.
            Dim GarmentType As String = ""
            If chkWoven.Checked Then GarmentType = "'W',"
            If chkKnitted.Checked Then GarmentType = GarmentType & "'K',"
            If chkLeather.Checked Then GarmentType = GarmentType & "'L',"
            If chkOthers.Checked Then GarmentType = GarmentType & "'O',"
            If GarmentType.EndsWith(",") Then GarmentType = GarmentType.Remove(GarmentType.Length - 1, 1)
            If GarmentType.Length > 0 Then strCondition = strCondition & " And Garmenttype in (" & GarmentType & ")"
            strCondition = strCondition & " And od.BuyerId in " & gblUserDet.strBuyerIds
            strCond = strCond & " And OD.BuyerId in " & gblUserDet.strBuyerIds

            sqlParam.ParameterName = "@StrCond"
            sqlParam.DbType = WovenServ.DbType.String
            sqlParam.Value = Trim(strCondition)

            sqlParam1.ParameterName = "@StrCond1"
            sqlParam1.DbType = WovenServ.DbType.String
            sqlParam1.Value = Trim(strCond)

            sqlparam2.ParameterName = "@FactCond"
            sqlparam2.DbType = WovenServ.DbType.String
            sqlparam2.Value = Trim(strFactoryCond)

            ReDim ProcParams(2)
            ProcParams(0) = sqlParam
            ProcParams(1) = sqlParam1
            ProcParams(2) = sqlparam2
            ' Tables used here: 0 lists buyers, and 1 holds rows per factory whose count sets the
            ' rowspan of the factory cell. Table 2 holds detail rows per buyer, factory, month and
            ' year, and 3 lists factories.
            ds = wsService.ReturnDatasetFromProcedure("Proc_Win_Ordershipp_summary_New", ProcParams)

            Dim ReportViewer3 As New frmRDLCReportViewer
            sqlParam.ParameterName = "@Cond"
            sqlParam.DbType = WovenServ.DbType.String
            sqlParam.Value = Trim(strCond)
            sqlParam1.ParameterName = "@ToDate"
            sqlParam1.DbType = WovenServ.DbType.String

            ReDim ReportParams(1)
            ReportParams(0) = sqlParam
            ReportParams(1) = sqlParam1
            ReportViewer3.ReportViewer1.LocalReport.ReportPath = RptPath

            If ds.Tables.Count = 0 Then
                Me.Cursor = Cursors.Default
                MsgBox("Record Not Found.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If

            ' Besides the case of no tables, this also exits with the message when there are no
            ' detail rows or no buyer rows.
            If ds.Tables(2).Rows.Count = 0 Then
                Me.Cursor = Cursors.Default
                MsgBox("Record Not Found.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If
            If ds.Tables(0).Rows.Count = 0 Then
                Me.Cursor = Cursors.Default
                MsgBox("Record Not Found.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If

            Dim tblvalue As DataTable
            Dim TotalDs As New DataSet

            '-------------- Grand Total as Month ----------------
            Dim Total(13) As Double
            Dim LastPos As Long = 90
            Dim Str1 = CStr(Fromdate.Value)
            Dim iPos As Integer = 0
            Dim StrSubTitle = CStr(Fromdate.Value)
            Dim StrSubTitle1 = CStr(Todate.Value)
            Dim dtFromDate As Date = Fromdate.Value
            Dim dtToDate As Date = Todate.Value
            Dim FrmMonth As Integer = 0
            Dim FrmYear As Integer = 0
            Dim TuMonth As Integer = 0
            Dim ToYear As Integer = 0
            FrmMonth = dtFromDate.Month
            FrmYear = dtFromDate.Year
            TuMonth = dtToDate.Month
            ToYear = dtToDate.Year
            ' Month slots are built the same way as in BuyerReport. pos(1) to pos(UBound(pos)-1)
            ' hold the months, and LastPos the table width.
            If FrmMonth = TuMonth And FrmYear = ToYear Then
                ReDim Preserve pos(1)
                ReDim Preserve pos(UBound(pos) + 1)
                pos(UBound(pos) - 1).IntDay = Day(dtFromDate)
                pos(UBound(pos) - 1).intMonth = FrmMonth
                pos(UBound(pos) - 1).IntYear = FrmYear
                pos(UBound(pos) - 1).intSlNo = pos.Length + 1
            Else
                ReDim Preserve pos(1)
                Do
                    iPos = iPos + 1
                    ReDim Preserve pos(UBound(pos) + 1)
                    pos(iPos).IntDay = Day(CDate(Str1))
                    pos(iPos).intMonth = Month(CDate(Str1))
                    pos(iPos).IntYear = Year(CDate(Str1))
                    pos(iPos).intSlNo = iPos
                    LastPos = LastPos + 120
                    Str1 = CStr(DateAdd("M", 1, CDate(Str1)))
                    If Month(CDate(StrSubTitle1)) = Month(CDate(Str1)) And Year(CDate(StrSubTitle1)) = Year(CDate(Str1)) Then
                        iPos = iPos + 1
                        ReDim Preserve pos(UBound(pos) + 1)
                        pos(iPos).intMonth = Month(CDate(Str1))
                        pos(iPos).IntYear = Year(CDate(Str1))
                        pos(iPos).intSlNo = iPos
                        LastPos = LastPos + 90
                        Exit Do
                    End If
                Loop
            End If

            ' Grand-total arrays per column slot. In this report they gather the factory
            ' subtotals.
            Dim strOrderValue(UBound(pos) - 1) As Double
            Dim strShippedQty(UBound(pos) - 1) As Double
            Dim OrderQty() As Integer
            ReDim OrderQty(UBound(pos) - 1)
            Dim ShippedQty() As Integer
            ReDim ShippedQty(UBound(pos) - 1)
            Dim Amount(4) As Double
            Dim MonthAmt() As Double
            ' GrandTot runs across the whole report here and is never reset between factories.
            Dim GrandTot(4) As Double

            Title &= " Factory Wise Report Between  " & MonthName(Month(CDate(StrSubTitle)), False) & " " & Year(CDate(StrSubTitle)) & " And " & MonthName(Month(CDate(StrSubTitle1)), False) & " " & Year(CDate(StrSubTitle1))

            strSubHead &= "<Html><Body>"
            strSubHead &= "<center><Font  face=verdana Color=black size=4><u><b> " & Title & " </b></u></font></center><Br>"
            strSubHead = strSubHead & "<BR><TABLE border=1 cellspacing=0 bordercolordark=White  bordercolorlight=Gray width=" & Val(LastPos) & " id=AutoNumber1 >"
            strSubHead = strSubHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strSubHead = strSubHead & "<TD Width=130 colspan=2  ><Font   face=verdana Color=black size=1><b>&nbsp;</b></TD>"
            For iCnt = LBound(pos) + 1 To UBound(pos) - 1
                strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;' colspan=4   align =center ><Font   face=verdana Color=black ><b><Center>" & MonthName(CInt(pos(iCnt).intMonth), True) & "-" & Val(pos(iCnt).IntYear) & "<Center></b></TD>"
            Next iCnt
            ReDim MonthAmt(iCnt)
            strSubHead = strSubHead & "<TD Width=80 COLSPAN=4 align = Right><Font face=verdana Color=black size=1><b>Total</b></TD>"
            strSubHead = strSubHead & "</TR>"
            strSubHead = strSubHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strSubHead = strSubHead & "<TD Width=130 ><Font   face=verdana Color=black size=1><b>Factory</b></TD>"
            strSubHead = strSubHead & "<TD Width=130 ><Font   face=verdana Color=black size=1><b>Buyer</b></TD>"
            For iCnt = LBound(pos) + 1 To UBound(pos) - 1
                strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Order Qty</b></TD>"
                strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Order Value</b></TD>"
                strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Shipped Qty</b></TD>"
                strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Shipped Value</b></TD>"
            Next iCnt
            ReDim MonthAmt(iCnt)
            strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Order Qty</b></TD>"
            strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Order Value</b></TD>"
            strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Shipped Qty</b></TD>"
            strSubHead = strSubHead & "<TD Width=60 align = Right ><Font   face=verdana Color=black size=1><b>Shipped Value</b></TD>"
            strSubHead = strSubHead & "</TR>"

            '-------------- Start Detail ----
            Dim Qty As Integer
            Dim AccHead As String


            ' One block per factory listed in table 3.
            For I = 0 To ds.Tables(3).Rows.Count - 1

                Qty = 0
                AccHead = ""
                ' Qty carries the factory id here, and FacCode holds the same id as an Integer.
                Qty = Val(ds.Tables(3).Rows(I).Item("FactoryId"))


                Dim FacCode As Integer = Val(Qty)
                ' Tot holds one buyer row's totals, while Amount, reset just below, holds the
                ' factory's totals across its buyers.
                Dim Tot(4) As Double
                ' The explicit Nothing matters. A VB local declared inside a loop without an
                ' initializer keeps its value from the previous pass, so one factory's month sums
                ' would otherwise flow into the next.
                Dim QtyVal() As QtyValStruct = Nothing
                Erase Amount
                ReDim Amount(4)
                Dim NewInt As Integer = 0
                Dim Sb1 As New System.Text.StringBuilder
                Sb1.Append("FactoryId=")
                Sb1.Append(FacCode)
                ' The number of table 1 rows for this factory becomes the rowspan of the factory
                ' cell.
                Dim Tbl1() As DataRow = ds.Tables(1).Select(Sb1.ToString)
                NewInt = Tbl1.Length
                'Buyer
                For J = 0 To ds.Tables(0).Rows.Count - 1
                    Dim BuyerId As Integer = Val(ds.Tables(0).Rows(J).Item("BuyerId"))
                    ' A factory id of 0 produces no rows at all, because every buyer is skipped
                    ' for it.
                    If FacCode = 0 Then Continue For
                    Dim sb2 As New System.Text.StringBuilder
                    sb2.Append("BuyerId=")
                    sb2.Append(BuyerId)
                    sb2.Append(" and FactoryId=")
                    sb2.Append(FacCode)
                    Dim FacTbl() As DataRow = ds.Tables(2).Select(sb2.ToString)

                    If FacTbl.Length > 0 Then
                        ' The first matching buyer allocates the month sums. Later buyers for the
                        ' same factory keep them, because Preserve at the same size keeps the
                        ' existing values.
                        ReDim Preserve QtyVal(UBound(pos) - 1)
                        For f = 0 To 0
                            Dim Month As Integer = CInt(FacTbl(f).Item("Month"))
                            ' Reset for each buyer row so Tot holds only this row's figures.
                            ReDim Tot(4)
                            strSubHead = strSubHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            Dim Factory As String = " --"
                            ' The factory name is written once per factory, on its first buyer
                            ' row, and then left to the rowspan.
                            If NewInt > 0 Then
                                strSubHead = strSubHead & "<TD Width=130 rowspan=" & NewInt & "  ><Font   face=verdana Color=black size=0.1cm>&nbsp;" & Trim(FacTbl(0).Item("Factory")) & "</TD>"
                                NewInt = 0
                            End If
                            strSubHead = strSubHead & "<TD  Width=50 ><Font   face=verdana Color=black size=0.1cm>" & Trim(FacTbl(0).Item("buyer")) & "</TD>"
                            For k = LBound(pos) + 1 To UBound(pos) - 1
                                Dim pos2 As Integer = -1
                                ' Same month match as in BuyerReport, and again the last matching
                                ' detail row is the one used.
                                For idx = 0 To FacTbl.Length - 1
                                    Dim pod As Integer = Val(FacTbl(idx).Item("Month"))
                                    Dim Value As Integer = Val(FacTbl(idx).Item("Year"))
                                    If Val(pos(k).intMonth) = (pod) And Val(pos(k).IntYear) = Value Then
                                        pos2 = idx
                                    End If
                                Next idx
                                If pos2 > -1 Then
                                    Tot(0) += FacTbl(pos2).Item("OrderQty")
                                    Tot(1) += FacTbl(pos2).Item("Order_Value")
                                    Tot(2) += FacTbl(pos2).Item("ShipQty")
                                    Tot(3) += FacTbl(pos2).Item("ShipValue")
                                    QtyVal(k).ShippedQty = QtyVal(k).ShippedQty + FacTbl(pos2).Item("ShipQty")
                                    QtyVal(k).ShippedValue = QtyVal(k).ShippedValue + FacTbl(pos2).Item("ShipValue")

                                    QtyVal(k).OrderQty = QtyVal(k).OrderQty + FacTbl(pos2).Item("OrderQty")
                                    QtyVal(k).OrderValue = QtyVal(k).OrderValue + FacTbl(pos2).Item("Order_Value")

                                    ' These cells pass the raw column values to CDec, so the
                                    ' values must convert to Decimal as they are.
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(FacTbl(pos2).Item("OrderQty"))) & "</TD>"
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(FacTbl(pos2).Item("Order_Value"))) & "</TD>"
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(FacTbl(pos2).Item("ShipQty"))) & "</TD>"
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(FacTbl(pos2).Item("ShipValue"))) & "</TD>"

                                Else '  For back entry sale and shipped value must be zero 
                                    QtyVal(k).ShippedQty = QtyVal(k).ShippedQty + 0
                                    QtyVal(k).ShippedValue = QtyVal(k).ShippedValue + 0

                                    QtyVal(k).OrderQty = QtyVal(k).OrderQty + 0
                                    QtyVal(k).OrderValue = QtyVal(k).OrderValue + 0
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>0</TD>"
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>0.00</TD>"
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>0</TD>"
                                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>0.00</TD>"

                                End If

                            Next k


                            ReDim MonthAmt(k)

                            ' The buyer row's totals join the factory totals before the row's
                            ' Total cells print.
                            Amount(0) += Tot(0)
                            Amount(1) += Tot(1)
                            Amount(2) += Tot(2)
                            Amount(3) += Tot(3)

                            strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(Tot(0))) & "</TD>"
                            strSubHead = strSubHead & "<TD align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(Tot(1)))) & "</TD>"
                            strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(Tot(2))) & "</TD>"
                            strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(Tot(3)))) & "</TD>"
                            strSubHead = strSubHead & "</TR>"

                        Next f
                    End If
                Next J


                ' A factory with no buyer rows keeps QtyVal as Nothing, so it gets no subtotal row
                ' and adds nothing to the totals.
                If Not QtyVal Is Nothing Then
                    strSubHead = strSubHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    strSubHead = strSubHead & "<TD Colspan=2 Width=100 ><Font   face=verdana Color=black size=0.1cm><b> Factory Total </b></TD>"
                    For p = LBound(pos) + 1 To UBound(pos) - 1
                        ' The factory's month sums go into the per-month grand-total arrays used
                        ' by the last row.
                        strOrderValue(p) += QtyVal(p).OrderValue
                        OrderQty(p) += QtyVal(p).OrderQty
                        ShippedQty(p) += QtyVal(p).ShippedQty
                        strShippedQty(p) += QtyVal(p).ShippedValue
                        strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(QtyVal(p).OrderQty)) & "</TD>"
                        strSubHead = strSubHead & "<TD align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(QtyVal(p).OrderValue))) & "</TD>"
                        strSubHead = strSubHead & "<TD align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(QtyVal(p).ShippedQty)) & "</TD>"
                        strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(QtyVal(p).ShippedValue))) & "</TD>"
                    Next p

                    ReDim MonthAmt(p)
                    ' The factory's totals join the report-wide GrandTot printed in the Total
                    ' group of the last row.
                    GrandTot(0) += Amount(0)
                    GrandTot(1) += Amount(1)
                    GrandTot(2) += Amount(2)
                    GrandTot(3) += Amount(3)

                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(Amount(0))) & "</TD>"
                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(Amount(1)))) & "</TD>"
                    strSubHead = strSubHead & "<TD align = Right ><Font   face=verdana Color=black size=0.1cm>" & String.Format("{0:N0}", CDec(Amount(2))) & "</TD>"
                    strSubHead = strSubHead & "<TD  align = Right ><Font   face=verdana Color=black size=0.1cm>$" & String.Format("{0:N2}", CDec(Val(Amount(3)))) & "</TD>"
                    strSubHead = strSubHead & "</TR>"
                End If
            Next I

            ' Grand-total row: the month columns come from the per-month arrays, and the Total
            ' group comes from GrandTot.
            strSubHead = strSubHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strSubHead = strSubHead & "<TD colspan=2 style=' font-size: 8.2pt;' Width=110 ><Font Face=verdana Color=black ><B>Grand Total</B></TD>"
            For p = LBound(pos) + 1 To UBound(pos) - 1
                TotalDataPos = TotalDataPos + 9
                strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;' Width=60 align = Right ><Font Face=verdana Color=black ><B> " & String.Format("{0:N0}", CDec(OrderQty(p))) & "</B></TD>"
                strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;' Width=60 align = Right ><Font Face=verdana Color=black ><B> $" & String.Format("{0:N2}", CDec(Val(strOrderValue(p)))) & "</B></TD>"
                strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;' Width=60 align = Right ><Font Face=verdana Color=black ><B> " & String.Format("{0:N0}", CDec(ShippedQty(p))) & "</B></TD>"
                strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;'  Width=60 align = Right ><Font Face=verdana Color=black ><B> $" & String.Format("{0:N2}", CDec(Val(strShippedQty(p)))) & "</B></TD>"
            Next p
            strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;' Width=60 align = Right ><Font   face=verdana Color=black size=1><B>" & String.Format("{0:N0}", CDec(GrandTot(0))) & "</B></TD>"
            strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;'  Width=60 align = Right ><Font   face=verdana Color=black size=1><B>$" & String.Format("{0:N2}", CDec(Val(GrandTot(1)))) & "</B></TD>"
            strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;' Width=60 align = Right ><Font   face=verdana Color=black size=1><B>" & String.Format("{0:N0}", CDec(GrandTot(2))) & "</B></TD>"
            strSubHead = strSubHead & "<TD style=' font-size: 8.2pt;'  Width=60 align = Right ><Font   face=verdana Color=black size=1><B>$" & String.Format("{0:N2}", CDec(Val(GrandTot(3)))) & "</B></TD>"
            strSubHead = strSubHead & "</TABLE>"


            strSubHead &= "</Body></Html>"
            Me.Cursor = Cursors.Default
            ' Same delete-and-rewrite of the shared Report.html as in BuyerReport.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")
            Dim FileStr As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Dim StrWrt As New StreamWriter(FileStr)
            StrWrt.Write(strSubHead)
            StrWrt.Close()
            FileStr.Close()
            Dim Frm As New frmReports
            Frm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            Frm.Show()

        Catch ex As Exception
            ' Errors from any step are reported the same way as in BuyerReport.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub LabelBuyerGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxBuyerGroup_KeyDown(sender, e1)
    End Sub
    Private Sub TextBoxBuyerGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    Private Sub TextBoxBuyerGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
    Private Sub TextBoxGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    Private Sub TextBoxGarment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
    Private Sub LabelDivision_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
    End Sub
    ''' <summary>
    ''' F2 or Enter runs the company search.
    ''' </summary>
    Private Sub TxtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then CompanyHelp()
    End Sub
    ''' <summary>
    ''' Blanking the company text clears the Tag. That both unlocks CompanyHelp and removes the
    ''' company filter from the reports.
    ''' </summary>
    Private Sub TxtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyUp
        If Trim(TxtCompany.Text) = "" Then TxtCompany.Tag = ""
    End Sub

    ''' <summary>
    ''' Single-select company search. It does nothing while a company id is already set, so the user
    ''' must blank the box first. A cancelled search leaves Text and Tag as they were.
    ''' </summary>
    Private Sub CompanyHelp()
        If Not Val(TxtCompany.Tag) = 0 Then Exit Sub
        Dim objGblSearch As New clsGblSearch
        Dim CompanyType As clsGblSearch.CompanyType
        CompanyType = objGblSearch.CompanyHelp(Trim(TxtCompany.Text))
        If CompanyType.Ret = False Then Exit Sub
        TxtCompany.Text = CompanyType.Company
        ' The chosen company replaces the previous one rather than being appended.
        TxtCompany.Tag = CompanyType.CompanyId

    End Sub
    ''' <summary>
    ''' Reuses the keyboard path by passing a synthetic F2 key event to TxtCompany_KeyDown.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TxtCompany_KeyDown(sender, e1)
    End Sub
    Private Sub LabelGarment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelGarment.Click
    End Sub
    Private Sub TextBoxGarment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
End Class
