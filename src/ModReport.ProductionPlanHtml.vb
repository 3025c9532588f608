' Builds a production planning report for one order as an HTML page and shows it in a report form.
' Each routine passes the order ID to the sGetProdPlan procedure through the web service and reads
' back the result as XML. cnvtToDs turns that XML into a DataSet. Header values come from the
' first row of the table named "Table", and the process schedule comes from the second table. The
' two routines build the same header block but differ in the schedule grid: the first shows
' planned and actual dates, the second only planned dates. Both write to the same Report.html
' under the common application data folder, so each run replaces the last page.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.IO
Imports AxFPSpreadADO
Imports System.Drawing.Printing
Imports System.Web.Mail

Partial Module ModReport

#Region "Report: Production Planing Report "

    ''' <summary>
    ''' Builds the full report, whose schedule grid has planned start and end dates plus actual
    ''' start and end dates. The caller's text arguments are put into the HTML exactly as they are
    ''' given.
    ''' </summary>
    Public Sub Win_ProductionPlaningReport( _
        ByVal OrderNo As String, _
        ByVal OrderID As Long, _
        ByVal txtcompany As String, _
        ByVal txtipono As String, _
        ByVal txtBuyer As String, _
        ByVal txtShipdt As String, _
        ByVal txtDeliverydt As String, _
        ByVal txtstyle As String, _
        ByVal txtgarment As String)

        Dim ServSales As New WovenServ.WovenService
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim dsReport As DataSet
        Dim parameters() As WovenServ.SqlParameter
        Dim parameter As WovenServ.SqlParameter
        Dim dt As DataTable
        Dim frm As frmReports
        Dim Changev As String
        Dim PerDayProd As Long
        Dim strBulkdt, strStartdt As String
        Dim strBody As String
        Dim TotalQty As Long
        Dim findays As Double
        Dim days As String
        Dim Noofday As Integer
        Dim i As Integer
        Dim ProcessName As String
        Dim Row As System.Data.DataRow

        ' Only the service call is guarded. A failure here shows a message box and leaves without
        ' making a report, while errors in the parsing and formatting further down go to the
        ' caller.
        Try
            parameter = New WovenServ.SqlParameter
            parameter.ParameterName = "@ORDERID"
            parameter.Value = OrderID
            parameter.DbType = WovenServ.DbType.Int32
            parameters = New WovenServ.SqlParameter() {parameter}

            Changev = ServSales.FillDatasetFromProcedure("sGetProdPlan", parameters).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Production Planning Report")
            Exit Sub
        End Try

        ' The service result is serialized to OuterXml above and parsed again here, so cnvtToDs
        ' receives an XmlDocument and returns the DataSet used for the rest of the report.
        xmlDoc.LoadXml(Changev)
        dsReport = cnvtToDs(xmlDoc)
        dt = New DataTable("t")

        ' Rows(0) requires the header table to have at least one row. Val reads only the leading
        ' numeric part of a value, so a non-numeric quantity becomes 0 and leaves Required Days
        ' blank further down.
        With dsReport.Tables("Table").Rows(0)
            TotalQty = Val(.Item("TotalQty"))
            PerDayProd = Val(.Item("PerDayProd"))
        End With

        ' strBody starts as Nothing, and concatenating onto Nothing acts like concatenating onto
        ' an empty string, so the first append needs no initialization.
        strBody += "<Html><Body>"

        strBody += "<center><Font Face='Courier New' size=4><b>Production Planning Report</b></font></center><BR>"

        strBody += "<Table width=500 border=1 cellSpacing =0 bordercolordark=white bordercolorlight=gray>"

        'Company
        strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Company</TD><TD><Font size=2>" & txtcompany & "</font></TD>"
        strBody += "<TD><Font size=2> Buyer</font></TD><TD><Font size=2>" & txtBuyer & "</font></TD></TR>"

        strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> IPO No </font></TD><TD><Font size=2>" & txtipono & "</font></TD>"
        strBody += "<TD><Font size=2> Order No.</font></TD><TD><Font size=2>" & OrderNo & "</font></TD></TR>"


        strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Style</font></TD><TD><Font size=2>" & txtstyle & "</font></TD>"
        strBody += "<TD><Font size=2> Garment Desc.</font></TD><TD><Font size=2>" & txtgarment & "</font></TD></TR>"

        'Factory
        strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Factory</font></TD><TD><Font size=2>" & dsReport.Tables("Table").Rows(0).Item("AccName") & "</font></TD>"
        strBody += "<TD><Font size=2> Prouction/Day </font></TD><TD><Font size=2>" & PerDayProd.ToString & "</font></TD></TR>"

        ' The delivery date text is converted to a date to read its year. A year of 1900 is
        ' treated as "no delivery date" and shown as "-". Text that cannot be read as a date
        ' raises an error here.
        If Year(txtDeliverydt) = 1900 Then
            txtDeliverydt = "-"
            'Ship date, Delivery date 
            strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Ship Date</font></TD><TD><Font size=2>" & txtShipdt & "</font></TD>"
            strBody += "<TD><Font size=2> Delivery Date</font></TD><TD><Font size=2 align = Center>" & txtDeliverydt & "</font></TD></TR>"
        Else
            strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Ship Date</font></TD><TD><Font size=2>" & txtShipdt & "</font></TD>"
            strBody += "<TD><Font size=2> Delivery Date</font></TD><TD><Font size=2>" & txtDeliverydt & "</font></TD></TR>"
        End If
        ' ReturnDate formats the bulk-received and start dates from the header row, and its result
        ' goes into the cells unchanged.
        strBulkdt = ReturnDate(dsReport.Tables("Table").Rows(0).Item("BulkRecDt"))
        strStartdt = ReturnDate(dsReport.Tables("Table").Rows(0).Item("StartDt"))
        'Bulk Date , Start Date
        strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Bulk Date</font></TD><TD><Font size=2>" & strBulkdt & "</font></TD>"
        strBody += "<TD><Font size=2> Start Date </font></TD><TD><Font size=2>" & strStartdt & "</font></TD></TR>"

        ' Required Days is the work-order quantity divided by daily production, written as whole
        ' days plus a rounded-up quarter. If either value is zero or less, days stays Nothing and
        ' the cell is empty.
        If Val(TotalQty) > 0 And Val(PerDayProd) > 0 Then


            findays = Val(TotalQty) / Val(PerDayProd)
            ' The backslash operator is integer division, so Noofday holds the whole days. For
            ' example, 1000 \ 300 gives 3, while findays holds 3.333.
            Noofday = CType(Val(TotalQty) \ Val(PerDayProd), Integer)
            If Noofday = 0 Then
                days = ""
            Else
                days = Noofday.ToString
            End If

            ' After this subtraction findays is the fractional remainder, between 0 and 1. In the
            ' example above it is 0.333.
            findays -= Noofday

            ' The remainder is rounded up to the next quarter: a remainder in [0.5, 0.75) is
            ' labelled ¾, (0, 0.25) is labelled ¼, and [0.25, 0.5) is labelled ½. So 1000/300
            ' gives "3 ½ Days" and 1000/400 gives "2 ¾ Days". When Noofday is 0 the text begins
            ' with a space, as in " ¾ Day".
            If findays >= 0.5 And findays < 0.75 Then
                If Noofday = 0 Then
                    days = days + " ¾ Day"
                Else
                    days = days + " ¾ Days"
                End If

            ElseIf findays > 0.0 And findays < 0.25 Then
                If Noofday = 0 Then
                    days = days + " ¼ Day"
                Else
                    days = days + " ¼ Days"
                End If

            ElseIf findays >= 0.75 And findays < 1 Then
                ' A remainder of 0.75 or more moves up to the next whole day. For example, 950/250
                ' = 3.8 gives "4 Day". If Noofday is 0, Val("") is 0, so the result is "1 Day".
                days = Val(days) + 1 & " Day"

            ElseIf findays >= 0.25 And findays < 0.5 Then
                If Noofday = 0 Then
                    days = days + " ½ Day"
                Else
                    days = days + " ½ Days"
                End If

            ElseIf findays = 0 Then
                ' The division is exact. For example, 900/300 gives "3 Days" and 300/300 gives "1
                ' Day". Noofday cannot be 0 here, because TotalQty is greater than 0.
                If Noofday > 1 Then
                    days = days + " Days"
                ElseIf Noofday = 1 Then
                    days = days + " Day"
                End If

            End If

        End If


        'Wo Qty and Required Days
        strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>  WO QTY</font></TD><TD><Font size=2>" & TotalQty.ToString & "</font></TD>"
        strBody += "<TD><Font size=2>  Required Days</font></TD><TD><Font size=2>" & days & "</font></TD> </TR>"

        strBody += "</Table>"


        Row = Nothing

        strBody += "<BR><BR>"

        strBody += "<Table CellSpacing  = 0 border=1 width = 550 bordercolordark=white bordercolorlight=gray>"
        strBody += "</TR><TD  Width = 250 align = Left><Font size=2> Process Name</TD>"
        strBody += "<TD Width = 75 align = Center><Font size=2> Start Date</font></TD>"
        strBody += "<TD Width = 75 align = Center><Font size=2> End Date</font></TD>"
        strBody += "<TD width = 75 align = Center><Font size=2>Actual Start Date</font></TD>"
        strBody += "<TD width = 75 align = Center><Font size=2>Actual End Date</font></TD></TR>"

        ' The process rows are in the second table of the DataSet, reached by position, while the
        ' header table is reached by its name.
        dt = dsReport.Tables(1)

        ' The four key and offset columns are dropped only when an orderID column is present.
        ' After that, the code reads columns 0 to 4 by position as process name, start date, end
        ' date, actual start and actual end.
        If dt.Columns.Contains("orderID") Then
            dt.Columns.Remove("OrderID")
            dt.Columns.Remove("EndDays")
            dt.Columns.Remove("StartDays")
            dt.Columns.Remove("ProdProcessId")
        End If

        dt.Columns(0).ColumnName = "Process Name"
        dt.Columns(1).ColumnName = "Start Date"
        dt.Columns(2).ColumnName = "End Date"

        ' The planned start and end dates are replaced in place with their ReturnDate text. The
        ' actual dates are not formatted: they keep their stored value, and only a year of 1900 is
        ' swapped for "-".
        For i = 0 To dt.Rows.Count - 1
            ProcessName = ReturnDate(dt.Rows(i).Item(1))
            dt.Rows(i).Item(1) = ProcessName

            ProcessName = ReturnDate(dt.Rows(i).Item(2))
            dt.Rows(i).Item(2) = ProcessName

            If Year(dt.Rows(i).Item(3)) = 1900 Then
                dt.Rows(i).Item(3) = "-"
            End If
            If Year(dt.Rows(i).Item(4)) = 1900 Then
                dt.Rows(i).Item(4) = "-"
            End If
        Next

        ' Writes one grid row per process with five cells, in the same order as the header cells
        ' above, using a smaller font than the header block.
        For cnt As Long = 0 To dt.Rows.Count - 1
            Row = dt.Rows(cnt)
            strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD  Width = 250 align = Left><Font size=1>" & Row.Item(0) & "</Font></TD>"
            strBody += "<TD   Width = 75 align = Center><Font size=1>" & Row.Item(1) & "</Font></TD>"
            strBody += "<TD   Width = 75 align = Center><Font size=1>" & Row.Item(2) & "</Font></TD>"
            strBody += "<TD  Width = 75 align = Center><Font size=1>" & Row.Item(3) & "</Font></TD>"
            strBody += "<TD  Width = 75 align = Center><Font size=1>" & Row.Item(4) & "</Font></TD></TR>"
            Row = Nothing
        Next

        strBody += "</TABLE>"

        strBody += "</Body></Html>"

        ' FileMode.Create truncates any earlier report. The writer is closed before the form
        ' navigates to the file, so all of the text is written to disk before the page loads.
        Dim file As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
        Dim sw As New StreamWriter(file)
        sw.Write(strBody)
        sw.Close()
        file.Close()

        ' A new form opens on each call. Show is non-modal, so the routine returns while the
        ' report stays open.
        frm = New frmReports
        frm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        frm.Show()

    End Sub

    ''' <summary>
    ''' Builds the shorter report. It uses the same procedure call, the same header block and the
    ''' same Required Days rounding as the routine above, but its schedule grid has only process
    ''' name, planned start and planned end.
    ''' </summary>
    Public Sub Win_ProdPlaningReport( _
        ByVal OrderNo As String, _
        ByVal OrderID As Long, _
        ByVal txtcompany As String, _
        ByVal txtipono As String, _
        ByVal txtBuyer As String, _
        ByVal txtShipdt As String, _
        ByVal txtDeliverydt As String, _
        ByVal txtstyle As String, _
        ByVal txtgarment As String)

        Dim ServSales As New WovenServ.WovenService
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim dsReport As DataSet
        Dim parameters() As WovenServ.SqlParameter
        Dim parameter As WovenServ.SqlParameter
        Dim dt As DataTable
        Dim frm As frmReports
        Dim Changev As String
        Dim PerDayProd As Long
        Dim strBulkdt, strStartdt As String
        Dim strBody As String
        Dim TotalQty As Long
        Dim findays As Double
        Dim days As String
        Dim Noofday As Integer
        Dim i As Integer
        Dim ProcessName As String
        Dim Row As System.Data.DataRow

        ' As above, only the service call is guarded, and a failure ends the routine after showing
        ' a message.
        Try
            parameter = New WovenServ.SqlParameter
            parameter.ParameterName = "@ORDERID"
            parameter.Value = OrderID
            parameter.DbType = WovenServ.DbType.Int32
            parameters = New WovenServ.SqlParameter() {parameter}

            Changev = ServSales.FillDatasetFromProcedure("sGetProdPlan", parameters).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Production Planning Report")
            Exit Sub
        End Try

        xmlDoc.LoadXml(Changev)
        dsReport = cnvtToDs(xmlDoc)
        dt = New DataTable("t")

        ' The header row must exist. Non-numeric values read by Val become 0.
        With dsReport.Tables("Table").Rows(0)
            TotalQty = Val(.Item("TotalQty"))
            PerDayProd = Val(.Item("PerDayProd"))
        End With

        strBody += "<Html><Body>"

        strBody += "<center><Font Face='Courier New' size=4><b>Production Planning Report</b></font></center><BR>"

        strBody += "<Table width=500 border=1 cellSpacing =0 bordercolordark=white bordercolorlight=gray>"

        'Company
        strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Company</TD><TD><Font size=2>" & txtcompany & "</font></TD>"
        strBody += "<TD><Font size=2> Buyer</font></TD><TD><Font size=2>" & txtBuyer & "</font></TD></TR>"

        strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> IPO No </font></TD><TD><Font size=2>" & txtipono & "</font></TD>"
        strBody += "<TD><Font size=2> Order No.</font></TD><TD><Font size=2>" & OrderNo & "</font></TD></TR>"


        strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Style</font></TD><TD><Font size=2>" & txtstyle & "</font></TD>"
        strBody += "<TD><Font size=2> Garment Desc.</font></TD><TD><Font size=2>" & txtgarment & "</font></TD></TR>"

        'Factory
        strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Factory</font></TD><TD><Font size=2>" & dsReport.Tables("Table").Rows(0).Item("AccName") & "</font></TD>"
        strBody += "<TD><Font size=2> Prouction/Day </font></TD><TD><Font size=2>" & PerDayProd.ToString & "</font></TD></TR>"

        ' A delivery date whose year is 1900 is shown as "-". Text that cannot be read as a date
        ' raises an error.
        If Year(txtDeliverydt) = 1900 Then
            txtDeliverydt = "-"
            'Ship date, Delivery date 
            strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Ship Date</font></TD><TD><Font size=2>" & txtShipdt & "</font></TD>"
            strBody += "<TD><Font size=2> Delivery Date</font></TD><TD><Font size=2 align = Center>" & txtDeliverydt & "</font></TD></TR>"
        Else
            strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Ship Date</font></TD><TD><Font size=2>" & txtShipdt & "</font></TD>"
            strBody += "<TD><Font size=2> Delivery Date</font></TD><TD><Font size=2>" & txtDeliverydt & "</font></TD></TR>"
        End If
        strBulkdt = ReturnDate(dsReport.Tables("Table").Rows(0).Item("BulkRecDt"))
        strStartdt = ReturnDate(dsReport.Tables("Table").Rows(0).Item("StartDt"))
        'Bulk Date , Start Date
        strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Bulk Date</font></TD><TD><Font size=2>" & strBulkdt & "</font></TD>"
        strBody += "<TD><Font size=2> Start Date </font></TD><TD><Font size=2>" & strStartdt & "</font></TD></TR>"

        ' The same quarter-day rounding as the first routine. For example, 1000/300 gives "3 ½
        ' Days", and 950/250 gives "4 Day".
        If Val(TotalQty) > 0 And Val(PerDayProd) > 0 Then


            findays = Val(TotalQty) / Val(PerDayProd)
            ' Integer division gives the whole days, and the subtraction below leaves only the
            ' fractional part for the branch checks.
            Noofday = CType(Val(TotalQty) \ Val(PerDayProd), Integer)
            If Noofday = 0 Then
                days = ""
            Else
                days = Noofday.ToString
            End If

            findays -= Noofday

            If findays >= 0.5 And findays < 0.75 Then
                If Noofday = 0 Then
                    days = days + " ¾ Day"
                Else
                    days = days + " ¾ Days"
                End If

            ElseIf findays > 0.0 And findays < 0.25 Then
                If Noofday = 0 Then
                    days = days + " ¼ Day"
                Else
                    days = days + " ¼ Days"
                End If

            ElseIf findays >= 0.75 And findays < 1 Then
                ' A remainder of 0.75 or more adds one whole day, and this branch always ends the
                ' text with " Day".
                days = Val(days) + 1 & " Day"

            ElseIf findays >= 0.25 And findays < 0.5 Then
                If Noofday = 0 Then
                    days = days + " ½ Day"
                Else
                    days = days + " ½ Days"
                End If

            ElseIf findays = 0 Then
                If Noofday > 1 Then
                    days = days + " Days"
                ElseIf Noofday = 1 Then
                    days = days + " Day"
                End If

            End If

        End If


        'Wo Qty and Required Days
        strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>  WO QTY</font></TD><TD><Font size=2>" & TotalQty.ToString & "</font></TD>"
        strBody += "<TD><Font size=2>  Required Days</font></TD><TD><Font size=2>" & days & "</font></TD> </TR>"

        strBody += "</Table>"


        Row = Nothing

        strBody += "<BR><BR>"

        strBody += "<Table CellSpacing  = 0 border=1 width = 550 bordercolordark=white bordercolorlight=gray>"
        ' Three header cells, matching the three cells written for each process row below.
        strBody += "</TR><TD  Width = 250 align = Left><Font size=2> Process Name</TD>"
        strBody += "<TD Width = 75 align = Center><Font size=2> Start Date</font></TD>"
        strBody += "<TD Width = 75 align = Center><Font size=2> End Date</font></TD>"

        dt = dsReport.Tables(1)

        ' When orderID is present, the four extra columns are removed so that columns 0 to 2 are
        ' process name, start date and end date.
        If dt.Columns.Contains("orderID") Then
            dt.Columns.Remove("OrderID")
            dt.Columns.Remove("EndDays")
            dt.Columns.Remove("StartDays")
            dt.Columns.Remove("ProdProcessId")
        End If

        dt.Columns(0).ColumnName = "Process Name"
        dt.Columns(1).ColumnName = "Start Date"
        dt.Columns(2).ColumnName = "End Date"

        ' Only the two planned dates are reformatted, because this grid has no actual-date
        ' columns.
        For i = 0 To dt.Rows.Count - 1
            ProcessName = ReturnDate(dt.Rows(i).Item(1))
            dt.Rows(i).Item(1) = ProcessName

            ProcessName = ReturnDate(dt.Rows(i).Item(2))
            dt.Rows(i).Item(2) = ProcessName
        Next

        ' Each process row writes its name and its two formatted planned dates.
        For cnt As Long = 0 To dt.Rows.Count - 1
            Row = dt.Rows(cnt)
            strBody += "<TR bordercolordark=White  bordercolorlight=Gray><TD  Width = 250 align = Left><Font size=1>" & Row.Item(0) & "</Font></TD>"
            strBody += "<TD   Width = 75 align = Center><Font size=1>" & Row.Item(1) & "</Font></TD>"
            strBody += "<TD   Width = 75 align = Center><Font size=1>" & Row.Item(2) & "</Font></TD>"
            Row = Nothing
        Next

        strBody += "</TABLE>"

        strBody += "</Body></Html>"

        ' Overwrites the same Report.html that the full report uses, so whichever routine ran last
        ' decides what the file contains.
        Dim file As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
        Dim sw As New StreamWriter(file)
        sw.Write(strBody)
        sw.Close()
        file.Close()

        ' Opens a new non-modal report form on the file that was just written.
        frm = New frmReports
        frm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        frm.Show()

    End Sub

#End Region

End Module
