' Builds and shows a text-mode production planning report for one order, in two variants that
' share the same flow. Each sub calls the sGetProdPlan procedure through the WovenService object,
' loads the returned XML and turns it into a DataSet with cnvtToDs. It prints a header of order
' details from its arguments and from the first row of table "Table", including a required-days
' figure derived from total and per-day quantity. It then prints the process rows of the second
' table through the same DosPrint object. ReturnDate normalises every date value printed from the
' DataSet.
Option Strict Off
Option Explicit On

Imports System.Web.Mail
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Drawing.Color
Partial Module ModReport
    ''' <summary>
    ''' Turns any date-like value into a Date rebuilt from its year, month and day, so any time of
    ''' day is dropped.
    ''' </summary>
    Private Function ReturnDate(ByVal inputDate As Object) As Date
    ' Text longer than 10 characters is cut to its first 10, so a date-and-time string keeps only
    ' the leading part before Year, Month and Day read it.
    If Len(inputDate) > 10 Then
        inputDate = Left(inputDate, 10)
    End If
    ' Builds a year/month/day string with month and day padded to two digits, so month 4 becomes
    ' "04", and parses it back with CDate.
    Return CDate(CStr(Year(inputDate)) & "/" & IIf(Month(inputDate) < 10, "0" & CStr(Month(inputDate)), Month(inputDate)) & "/" & IIf(Day(inputDate) < 10, "0" & CStr(Day(inputDate)), Day(inputDate)))
    End Function
    ''' <summary>
    ''' Prints the report with five process columns kept, the first 30 wide, and blanks any date in
    ''' columns 3 and 4 whose year is 1900.
    ''' </summary>
    Public Sub ProductionPlaningReport(ByVal OrderNo As String, ByVal OrderID As Long, ByVal txtcompany As String, ByVal txtipono As String, ByVal txtBuyer As String, ByVal txtShipdt As String, ByVal txtDeliverydt As String, ByVal txtstyle As String, ByVal txtgarment As String)
        Dim objService As New WovenServ.WovenService
        Dim objDos As New DosPrint
        Dim dsProdPlan As DataSet
        Dim dtProdPlan As DataTable
        Dim ProductionRow As DataRow
        Dim xmldoc As New Xml.XmlDocument
        Dim strProdPlanXml As String
        Dim outhddn As String
        ' Only the service call is guarded; a failure there shows its message and ends the sub,
        ' while errors from LoadXml onwards reach the caller.
        Try
            Dim lngValId As New WovenServ.SqlParameter
            lngValId.ParameterName = "@ORDERID"
            lngValId.Value = OrderID
            lngValId.DbType = WovenServ.DbType.Int32
            Dim arrSalesParam() As WovenServ.SqlParameter = {lngValId}

            strProdPlanXml = objService.FillDatasetFromProcedure("sGetProdPlan", arrSalesParam).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Production Planning Report")
            Exit Sub
        End Try

        ' The header figures come from table "Table" and the process grid from Tables(1), so the
        ' procedure must return both result sets.
        xmldoc.LoadXml(strProdPlanXml)
        dsProdPlan = cnvtToDs(xmldoc)
        dtProdPlan = New DataTable("t")

        Dim WorkingDays As Double
        Dim strworkingdays As String

        ' Needs at least one row in the first result set. An empty or missing set shows a
        ' message, and nothing is printed.
        If dsProdPlan.Tables("Table") Is Nothing OrElse dsProdPlan.Tables("Table").Rows.Count = 0 Then
            MsgBox("No production plan found for this order.", MsgBoxStyle.Critical, "Production Planning Report")
            Exit Sub
        End If
        ' Only the first row of the first result set feeds the header; any further rows are
        ' ignored.
        ProductionRow = dsProdPlan.Tables("Table").Rows(0)
        With objDos
            .PageHeight = 77
            .LeftMargin = 2
            .PrintHeader("Production Planning")
            .NewLine(1)
            .Tab(.LeftMargin)
            .DrawLine(77)
            .NewLine()
            .Tab(.LeftMargin)
            .TableColumnCount = 2
            .ColumnWidth(0) = 37
            .ColumnWidth(1) = 37
            ' Each header line holds two "label:value" pairs in 37-wide columns, with labels
            ' padded to 20 characters so the colons line up.
            .PrintItem(New String() {" Company".PadRight(20) & ":" & txtcompany, " Buyer".PadRight(20) & ":" & txtBuyer})
            .NewLine()
            .Tab(.LeftMargin)
            .PrintItem(New String() {" IpoNo".PadRight(20) & ":" & txtipono, " OrderNo".PadRight(20) & ":" & OrderNo})
            .NewLine()
            .Tab(.LeftMargin)
            .PrintItem(New String() {" Style".PadRight(20) & ":" & txtstyle, " Garment".PadRight(20) & ":" & txtgarment})
            .NewLine()
            .Tab(.LeftMargin)
            .PrintItem(New String() {" Ship Dt ".PadRight(20) & ":" & txtShipdt, " Delivery Dt".PadRight(20) & ":" & txtDeliverydt})
            .NewLine()
            .Tab(.LeftMargin)
            .PrintItem(New String() {" Bulk Dt   ".PadRight(20) & ":" & CType(ModReport.ReturnDate(ProductionRow!BulkRecDt), String), " Start Dt".PadRight(20) & ":" & CType(ModReport.ReturnDate(ProductionRow!StartDt), String)})
            .NewLine()
            .Tab(.LeftMargin)
            Dim WorkingqtyPerday As Long
            Dim WorkingQty As Long
            ' Val reads the leading number of each field's text, so a non-numeric value becomes 0
            ' and Required Days is left empty.
            WorkingQty = CType(Val(ProductionRow!TotalQty), Long)
            WorkingqtyPerday = CType(Val(ProductionRow!PerDayProd), Long)
            .PrintItem(New String() {" Factory   ".PadRight(20) + ":" + ProductionRow!AccName, " Production\Day".PadRight(20) & ":" & WorkingqtyPerday.ToString})
            .NewLine()
            .Tab(.LeftMargin)

            ' Both quantities must be above zero; otherwise strworkingdays stays unset and
            ' Required Days prints with nothing after the colon.
            If (Val(WorkingQty) > 0 And Val(WorkingqtyPerday) > 0) Then
                WorkingDays = Val(WorkingQty) / Val(WorkingqtyPerday)
                ' Integer division gives the whole days; for example TotalQty 1000 and PerDayProd
                ' 300 give Days 3, with WorkingDays 3.33 from the real division.
                Dim Days As Integer = CType(Val(WorkingQty), Long) \ Val(WorkingqtyPerday)
                If (Days = 0) Then
                    strworkingdays = ""
                Else
                    strworkingdays = Days.ToString
                End If

                ' Keeps only the fractional day, here 0.33, which picks one of the quarter-day
                ' labels below.
                WorkingDays = WorkingDays - Days
                ' Fractions map as follows: under 0.25 to ¼, 0.25 to under 0.5 to ½, 0.5 to under
                ' 0.75 to ¾, and 0.75 or more adds one whole day. So 1000/400 = 2.5 prints "2 ¾
                ' Days", and 1000/300 prints "3 ½ Days".
                If (WorkingDays >= 0.5 And WorkingDays < 0.75) Then
                    If (Days = 0) Then
                        strworkingdays = strworkingdays & " ¾ Day"
                    Else
                        strworkingdays = strworkingdays & " ¾ Days"
                    End If
                ElseIf (WorkingDays > 0 And WorkingDays < 0.25) Then
                    If (Days = 0) Then
                        strworkingdays = strworkingdays & " ¼ Day"
                    Else
                        strworkingdays = strworkingdays & " ¼ Days"
                    End If
                ElseIf (WorkingDays >= 0.75 And WorkingDays < 1.0) Then
                    ' Val of the empty string is 0, so with Days 0 this prints "1 Day"; with Days
                    ' 3 it prints "4 Day".
                    strworkingdays = CType(Val(strworkingdays) + 1, String) & " Day"
                ElseIf (WorkingDays >= 0.25 And WorkingDays < 0.5) Then
                    If (Days = 0) Then
                        strworkingdays = strworkingdays & " ½ Day"
                    Else
                        strworkingdays = strworkingdays & " ½ Days"
                    End If
                ElseIf (WorkingDays = 0) Then
                    ' A whole number of days gets "Days" when above one and "Day" when exactly
                    ' one.
                    If (Days > 1) Then
                        strworkingdays = strworkingdays & " Days"
                    ElseIf (Days = 1) Then
                        strworkingdays = strworkingdays & " Day"
                    End If
                End If
            End If

            ' The required-days text and the whole quantity close the header block before the
            ' second rule line.
            .PrintItem(New String() {" WO QTY   ".PadRight(20) & ":" & WorkingQty.ToString, " Required Days".PadRight(20) & ":" & CType(strworkingdays, String)})
            .NewLine()
            .Tab(.LeftMargin)
            .DrawLine(77)
            .Tab(.LeftMargin)
            .NewLine()
            .Tab(.LeftMargin)
            'Removing Columns from grid

            ProductionRow = Nothing
            ' The second result set is used without a check that it exists.
            dtProdPlan = dsProdPlan.Tables(1)
            ' Contains on a DataColumnCollection ignores case, so "orderID" matches the "OrderID"
            ' column that is removed next.
            If dtProdPlan.Columns.Contains("orderID") Then
                dtProdPlan.Columns.Remove("OrderID")
                dtProdPlan.Columns.Remove("EndDays")
                dtProdPlan.Columns.Remove("StartDays")
                dtProdPlan.Columns.Remove("ProdProcessId")
            End If

            ' Columns are renamed by position, so after the removals the first three columns must
            ' be the process name, start date and end date.
            dtProdPlan.Columns(0).ColumnName = "Process Name"
            dtProdPlan.Columns(1).ColumnName = "Start Date"
            dtProdPlan.Columns(2).ColumnName = "End Date"
            Dim i As Integer
            For i = 0 To dtProdPlan.Rows.Count - 1
                ' The string that held the XML is reused to carry each normalised date back into
                ' its cell.
                strProdPlanXml = ReturnDate(dtProdPlan.Rows(i)(1))
                dtProdPlan.Rows(i)(1) = strProdPlanXml

                strProdPlanXml = ReturnDate(dtProdPlan.Rows(i)(2))
                dtProdPlan.Rows(i)(2) = strProdPlanXml
                ' A year of 1900 in columns 3 or 4 is treated as no date and printed as a single
                ' space.
                If Year(dtProdPlan.Rows(i)(3)) = 1900 Then dtProdPlan.Rows(i)(3) = " "
                If Year(dtProdPlan.Rows(i)(4)) = 1900 Then dtProdPlan.Rows(i)(4) = " "

            Next


            ' The whole table is handed over at once; only the first column's width is changed
            ' from the header layout before printing, closing the page and displaying it.
            .Table = dtProdPlan
            .ColumnWidth(0) = 30
            .PrintTable()
            .EndPage()
            .DisplayReport(1)
        End With
    End Sub
    ''' <summary>
    ''' Same flow and header as ProductionPlaningReport, but it also drops ActStartDt and ActEndDt,
    ''' widens the first column to 40 and does no 1900 blanking.
    ''' </summary>
    Public Sub ProdPlaningReport(ByVal OrderNo As String, ByVal OrderID As Long, ByVal txtcompany As String, ByVal txtipono As String, ByVal txtBuyer As String, ByVal txtShipdt As String, ByVal txtDeliverydt As String, ByVal txtstyle As String, ByVal txtgarment As String)
        Dim objService As New WovenServ.WovenService
        Dim objDos As New DosPrint
        Dim dsProdPlan As DataSet
        Dim dtProdPlan As DataTable
        Dim ProductionRow As DataRow
        Dim xmldoc As New Xml.XmlDocument
        Dim strProdPlanXml As String
        Dim outhddn As String
        Try
            Dim lngValId As New WovenServ.SqlParameter
            lngValId.ParameterName = "@ORDERID"
            lngValId.Value = OrderID
            lngValId.DbType = WovenServ.DbType.Int32
            Dim arrSalesParam() As WovenServ.SqlParameter = {lngValId}

            strProdPlanXml = objService.FillDatasetFromProcedure("sGetProdPlan", arrSalesParam).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Production Planning Report")
            Exit Sub
        End Try

        xmldoc.LoadXml(strProdPlanXml)
        dsProdPlan = cnvtToDs(xmldoc)
        dtProdPlan = New DataTable("t")

        Dim WorkingDays As Double
        Dim strworkingdays As String

        ' Same guard as the first report: an empty or missing first result set ends the sub with a
        ' message.
        If dsProdPlan.Tables("Table") Is Nothing OrElse dsProdPlan.Tables("Table").Rows.Count = 0 Then
            MsgBox("No production plan found for this order.", MsgBoxStyle.Critical, "Production Planning Report")
            Exit Sub
        End If
        ProductionRow = dsProdPlan.Tables("Table").Rows(0)
        With objDos
            .PageHeight = 77
            .LeftMargin = 2
            .PrintHeader("Production Planning")
            .NewLine(1)
            .Tab(.LeftMargin)
            .DrawLine(77)
            .NewLine()
            .Tab(.LeftMargin)
            .TableColumnCount = 2
            .ColumnWidth(0) = 37
            .ColumnWidth(1) = 37
            .PrintItem(New String() {" Company".PadRight(20) & ":" & txtcompany, " Buyer".PadRight(20) & ":" & txtBuyer})
            .NewLine()
            .Tab(.LeftMargin)
            .PrintItem(New String() {" IpoNo".PadRight(20) & ":" & txtipono, " OrderNo".PadRight(20) & ":" & OrderNo})
            .NewLine()
            .Tab(.LeftMargin)
            .PrintItem(New String() {" Style".PadRight(20) & ":" & txtstyle, " Garment".PadRight(20) & ":" & txtgarment})
            .NewLine()
            .Tab(.LeftMargin)
            .PrintItem(New String() {" Ship Dt ".PadRight(20) & ":" & txtShipdt, " Delivery Dt".PadRight(20) & ":" & txtDeliverydt})
            .NewLine()
            .Tab(.LeftMargin)
            .PrintItem(New String() {" Bulk Dt   ".PadRight(20) & ":" & CType(ModReport.ReturnDate(ProductionRow!BulkRecDt), String), " Start Dt".PadRight(20) & ":" & CType(ModReport.ReturnDate(ProductionRow!StartDt), String)})
            .NewLine()
            .Tab(.LeftMargin)
            Dim WorkingqtyPerday As Long
            Dim WorkingQty As Long
            WorkingQty = CType(Val(ProductionRow!TotalQty), Long)
            WorkingqtyPerday = CType(Val(ProductionRow!PerDayProd), Long)
            .PrintItem(New String() {" Factory   ".PadRight(20) + ":" + ProductionRow!AccName, " Production\Day".PadRight(20) & ":" & WorkingqtyPerday.ToString})
            .NewLine()
            .Tab(.LeftMargin)

            If (Val(WorkingQty) > 0 And Val(WorkingqtyPerday) > 0) Then
                WorkingDays = Val(WorkingQty) / Val(WorkingqtyPerday)
                ' Same quarter-day rounding as the first report; 1000/300 gives Days 3 and prints
                ' "3 ½ Days".
                Dim Days As Integer = CType(Val(WorkingQty), Long) \ Val(WorkingqtyPerday)
                If (Days = 0) Then
                    strworkingdays = ""
                Else
                    strworkingdays = Days.ToString
                End If

                WorkingDays = WorkingDays - Days
                If (WorkingDays >= 0.5 And WorkingDays < 0.75) Then
                    If (Days = 0) Then
                        strworkingdays = strworkingdays & " ¾ Day"
                    Else
                        strworkingdays = strworkingdays & " ¾ Days"
                    End If
                ElseIf (WorkingDays > 0 And WorkingDays < 0.25) Then
                    If (Days = 0) Then
                        strworkingdays = strworkingdays & " ¼ Day"
                    Else
                        strworkingdays = strworkingdays & " ¼ Days"
                    End If
                ElseIf (WorkingDays >= 0.75 And WorkingDays < 1.0) Then
                    strworkingdays = CType(Val(strworkingdays) + 1, String) & " Day"
                ElseIf (WorkingDays >= 0.25 And WorkingDays < 0.5) Then
                    If (Days = 0) Then
                        strworkingdays = strworkingdays & " ½ Day"
                    Else
                        strworkingdays = strworkingdays & " ½ Days"
                    End If
                ElseIf (WorkingDays = 0) Then
                    If (Days > 1) Then
                        strworkingdays = strworkingdays & " Days"
                    ElseIf (Days = 1) Then
                        strworkingdays = strworkingdays & " Day"
                    End If
                End If
            End If

            .PrintItem(New String() {" WO QTY   ".PadRight(20) & ":" & WorkingQty.ToString, " Required Days".PadRight(20) & ":" & CType(strworkingdays, String)})
            .NewLine()
            .Tab(.LeftMargin)
            .DrawLine(77)
            .Tab(.LeftMargin)
            .NewLine()
            .Tab(.LeftMargin)

            ProductionRow = Nothing
            dtProdPlan = dsProdPlan.Tables(1)
            ' All six removals happen only when an OrderID column exists; without it the table
            ' keeps whatever columns the procedure returned.
            If dtProdPlan.Columns.Contains("orderID") Then
                dtProdPlan.Columns.Remove("OrderID")
                dtProdPlan.Columns.Remove("EndDays")
                dtProdPlan.Columns.Remove("StartDays")
                dtProdPlan.Columns.Remove("ProdProcessId")
                dtProdPlan.Columns.Remove("ActStartDt")
                dtProdPlan.Columns.Remove("ActEndDt")
            End If
            'Removing Columns from grid


            dtProdPlan.Columns(0).ColumnName = "Process Name"
            dtProdPlan.Columns(1).ColumnName = "Start Date"
            dtProdPlan.Columns(2).ColumnName = "End Date"
            Dim i As Integer
            ' Only the start and end date columns are normalised here, since no further date
            ' columns are blanked.
            For i = 0 To dtProdPlan.Rows.Count - 1
                strProdPlanXml = ReturnDate(dtProdPlan.Rows(i)(1))
                dtProdPlan.Rows(i)(1) = strProdPlanXml
                strProdPlanXml = ReturnDate(dtProdPlan.Rows(i)(2))
                dtProdPlan.Rows(i)(2) = strProdPlanXml

            Next


            .Table = dtProdPlan
            ' With the two extra columns removed, the process name column is given 40 characters
            ' instead of 30.
            .ColumnWidth(0) = 40
            .PrintTable()
            .EndPage()
            .DisplayReport(1)
        End With
    End Sub

End Module
