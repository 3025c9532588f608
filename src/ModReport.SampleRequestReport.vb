' Builds a Sample Request report as HTML from a query run through the Woven web service, saves it
' to one fixed file under the common application data folder and shows it in a frmReports browser
' window. The six flag arguments control the layout. A flag of "H" puts that field once in a
' summary table at the top, read from the first row. A flag of "D" makes it a column of the detail
' grid, which has one line per row. Sentinel dates of 01/01/1900 and a zero job number print as
' blanks.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Reflection
Imports CrystalDecisions.CrystalReports.Engine

Partial Module ModReport
    ''' <summary>
    ''' Each flag is compared case-sensitively against "H" and "D" only, so any other value leaves
    ''' that field out entirely. No return value is ever assigned, so the function works only
    ''' through the file and window it opens. strQuery is trimmed before it is sent.
    ''' </summary>
    Function Web_Sample_RequestReport(ByVal strQuery As String, ByVal SCompany As String, ByVal SBuyer As String, ByVal SGarment As String, ByVal SCountry As String, ByVal SUserCode As String, ByVal SampleNo As String)
        Dim strXml, strHtml, strTextHtml As String
        Dim ds As New DataSet
        Dim objFrmReport As frmReports
        Dim objHTML As Object
        Dim fs As FileStream
        Dim sw As StreamWriter
        Dim intTI, intCT As Long
        Dim rsData As DataRow
        Dim objWeb As Target.WovenServ.WovenService = New Target.WovenServ.WovenService
        ' The service result is an XML node whose OuterXml is parsed into a DataSet by GetDataSet.
        ' These two calls sit before the Try, so a failure here reaches the caller instead of the
        ' message box.
        strXml = objWeb.ExecuteQuery(Trim(strQuery)).OuterXml
        ds = GetDataSet(strXml, "")

        Try
            ' When no table comes back, strHtml stays Nothing, so an empty Report.html is written
            ' and shown.
            If ds.Tables.Count > 0 Then

                ' The summary table reads only row 0, so for a field flagged "H" the values in
                ' later rows are printed nowhere.
                rsData = ds.Tables(0).Rows(0)

                'Header
                strHtml = strHtml + "<Html><Body>"
                strHtml = strHtml + "<center><Font  face=verdana Color=black size=2 align = Center><u><b>Sample Request Report</b></u></font></center><BR>"
                ' The summary table is built in its own string so it can be dropped whole when no
                ' flag is "H".
                strTextHtml = strTextHtml + "<BR><TABLE border=1 cellspacing=0 width = 50% bordercolordark=white bordercolorlight=gray>"
                If SCompany = "H" Then
                    strTextHtml = strTextHtml + "<TR bordercolordark=White  bordercolorlight=Gray>"
                    strTextHtml = strTextHtml + "<td align=Left Width = 30%><Font Font Size = 2><B>Company</B> </font></td>"
                    ' Prefixing "" turns a DBNull field into an empty string before Trim. The
                    ' trailing non-breaking space stops empty cells from collapsing in the
                    ' browser.
                    strTextHtml = strTextHtml + "<td align=Left Width = 70%><Font Font Size = 2>" & HtmlText(Trim("" & rsData.Item("Company"))) & " &nbsp; </font></td>"
                    strTextHtml = strTextHtml + "</TR>"
                End If
                If SBuyer = "H" Then
                    strTextHtml = strTextHtml + "<TR bordercolordark=White  bordercolorlight=Gray>"
                    strTextHtml = strTextHtml + "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>Buyer</B> </font></td>"
                    strTextHtml = strTextHtml + "<td align=Left Width = 70%><Font Font Size = 0.1cm>" & HtmlText(Trim("" & rsData.Item("Buyer"))) & " &nbsp; </font></td>"
                    strTextHtml = strTextHtml + "</TR>"
                End If
                If SGarment = "H" Then
                    strTextHtml = strTextHtml + "<TR bordercolordark=White  bordercolorlight=Gray>"
                    strTextHtml = strTextHtml + "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>Garment</B> </font></td>"
                    strTextHtml = strTextHtml + "<td align=Left Width = 70%><Font Font Size = 0.1cm>" & HtmlText(Trim("" & rsData.Item("GarmentDesc"))) & " &nbsp; </font></td>"
                    strTextHtml = strTextHtml + "</TR>"
                End If
                If SCountry = "H" Then
                    strTextHtml = strTextHtml + "<TR bordercolordark=White  bordercolorlight=Gray>"
                    strTextHtml = strTextHtml + "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>Country</B> </font></td>"
                    strTextHtml = strTextHtml + "<td align=Left Width = 70%><Font Font Size = 0.1cm>" & HtmlText(Trim("" & rsData.Item("Country"))) & " &nbsp; </font></td>"
                    strTextHtml = strTextHtml + "</TR>"
                End If
                If SUserCode = "H" Then
                    strTextHtml = strTextHtml + "<TR bordercolordark=White  bordercolorlight=Gray>"
                    strTextHtml = strTextHtml + "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>UserName</B> </font></td>"
                    strTextHtml = strTextHtml + "<td align=Left Width = 70%><Font Font Size = 0.1cm>" & HtmlText(Trim("" & rsData.Item("UserName"))) & " &nbsp; </font></td>"
                    strTextHtml = strTextHtml + "</TR>"
                End If
                If SampleNo = "H" Then
                    strTextHtml = strTextHtml + "<TR bordercolordark=White  bordercolorlight=Gray>"
                    strTextHtml = strTextHtml + "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>Samp No</B> </font></td>"
                    strTextHtml = strTextHtml + "<td align=Left Width = 70%> <Font Font Size = 0.1cm>" & HtmlText(Trim("" & rsData.Item("SampNo"))) & " &nbsp; </font></td>"
                    strTextHtml = strTextHtml + "</TR>"
                End If

                ' The summary table is appended only if at least one flag is "H". Otherwise
                ' nothing from strTextHtml reaches the page.
                If SCompany = "H" Or SBuyer = "H" Or SGarment = "H" Or SCountry = "H" Or SUserCode = "H" Or SampleNo = "H" Then
                    strHtml = strHtml & strTextHtml
                End If

                rsData = Nothing

                ' The header cells below and the cells added per row in the loop must follow the
                ' same conditions in the same order. Adding a column in one place but not the
                ' other shifts every later column under the wrong heading.
                strHtml = strHtml & "<BR><TABLE border=1 cellspacing=0 width = 2000 bordercolordark=white bordercolorlight=gray>"
                strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' Samp No and Samp Dt depend on SampleNo not being "H", so they appear for "D" and
                ' for any other value. The other five flags need exactly "D" to get a column.
                If SampleNo <> "H" Then
                    strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Samp No</font></td>"
                    strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Samp Dt</font></td>"
                End If
                If SCompany = "D" Then
                    strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Company</font></td>"
                End If
                If SBuyer = "D" Then
                    strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Buyer</font></td>"
                End If
                If SGarment = "D" Then
                    strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Garment</font></td>"
                End If
                If SCountry = "D" Then
                    strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Country</font></td>"
                End If
                If SUserCode = "D" Then
                    strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>User Name</font></td>"
                End If
                ' These twelve columns, from Style through Completed, appear on every report
                ' whatever the flags are.
                strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Style</font></td>"
                strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>PurPose</font></td>"
                strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Pattern</font></td>"
                strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Wash Desc</font></td>"
                strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Del Req Dt</font></td>"
                strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Job No</font></td>"
                strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Job Dt</font></td>"
                strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>JtoBeCompDate</font></td>"
                strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>JCompDate</font></td>"
                strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Approved</font></td>"
                strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Assigned</font></td>"
                strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>Completed</font></td>"
                strHtml = strHtml & "</TR>"
                ' Every data row becomes one grid line, including row 0, which also fed the
                ' summary table.
                For intTI = 0 To ds.Tables(0).Rows.Count - 1
                    rsData = ds.Tables(0).Rows(intTI)
                    strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    If SampleNo <> "H" Then
                        ' Unlike the summary cells, detail cells are neither trimmed nor prefixed
                        ' with "" before HtmlText.
                        strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(rsData.Item("SampNo")) & " &nbsp;</font></td>"
                        ' IIf evaluates both branches, then HtmlText receives either "" or the
                        ' stored date. A SampDate equal to 01/01/1900 prints as a blank cell; any
                        ' other date prints as stored.
                        strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(IIf(rsData.Item("SampDate") = "01/01/1900", "", rsData.Item("SampDate"))) & " &nbsp;</font></td>"
                    End If
                    If SCompany = "D" Then
                        strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(rsData.Item("Company")) & " &nbsp;</font></td>"
                    End If
                    If SBuyer = "D" Then
                        strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(rsData.Item("Buyer")) & " &nbsp;</font></td>"
                    End If
                    If SGarment = "D" Then
                        strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(rsData.Item("GarmentDesc")) & " &nbsp;</font></td>"
                    End If
                    If SCountry = "D" Then
                        strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(rsData.Item("Country")) & " &nbsp;</font></td>"
                    End If
                    If SUserCode = "D" Then
                        strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(rsData.Item("UserName")) & " &nbsp;</font></td>"
                    End If
                    strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(rsData.Item("Style")) & " &nbsp;</font></td>"
                    strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(rsData.Item("Purpose")) & " &nbsp;</font></td>"
                    strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(rsData.Item("PatternType")) & " &nbsp;</font></td>"
                    strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(rsData.Item("WashDesc")) & " &nbsp;</font></td>"
                    strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(IIf(rsData.Item("DelReqDate") = "01/01/1900", "", rsData.Item("DelReqDate"))) & " &nbsp;</font></td>"
                    ' A JobNo of 0 gives a blank Job No cell here and "No" under Assigned below. A
                    ' JobNo of 57 gives "57" and "Yes".
                    strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(IIf(rsData.Item("JobNo") = 0, "", rsData.Item("JobNo"))) & " &nbsp;</font></td>"
                    ' JobDate, JtoBeCompDate and JCompDate use the same 01/01/1900 blanking as
                    ' SampDate and DelReqDate.
                    strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(IIf(rsData.Item("JobDate") = "01/01/1900", "", rsData.Item("JobDate"))) & " &nbsp;</font></td>"
                    strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(IIf(rsData.Item("JtoBeCompDate") = "01/01/1900", "", rsData.Item("JtoBeCompDate"))) & " &nbsp;</font></td>"
                    strHtml = strHtml & "<td align=Left><Font Font Size = 0.1cm>" & HtmlText(IIf(rsData.Item("JCompDate") = "01/01/1900", "", rsData.Item("JCompDate"))) & " &nbsp;</font></td>"
                    ' Approved prints Yes only for exactly "Y"; any other value, including "N" or
                    ' a lowercase "y", prints No. These fixed words are not passed through
                    ' HtmlText.
                    strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>" & IIf(rsData.Item("Approved") = "Y", "Yes", "No") & " &nbsp;</font></td>"
                    ' Assigned has no field of its own and is derived from JobNo: Val of a
                    ' positive job number gives Yes, and zero or non-numeric text gives No.
                    strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>" & IIf(Val(rsData.Item("JobNo")) > 0, "Yes", "No") & " &nbsp;</font></td>"
                    ' Completed follows the same exact-"Y" rule as Approved.
                    strHtml = strHtml & "<td align=Left align = Center><Font Font Size = 0.1cm>" & IIf(rsData.Item("Completed") = "Y", "Yes", "No") & " &nbsp;</font></td>"
                    strHtml = strHtml & "</TR>"
                    rsData = Nothing
                Next
                strHtml = strHtml & "</table>"
                strHtml = strHtml & "</Body></Html>"
            End If

            ' Every run writes to the same path, so the previous report is deleted first. Dir
            ' returns an empty string when the file is absent, which skips the Kill.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
            ' FileMode.Create makes a new file at the fixed path. The text is written with the
            ' StreamWriter's default encoding.
            fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            sw = New StreamWriter(fs)
            sw.Write(strHtml)
            ' Closing the writer flushes its buffered text and releases the file before the
            ' browser control opens it. Navigating first could show a partial page.
            sw.Close()
            fs.Close()
            ' Each call opens a new non-modal frmReports through Show, so several report windows
            ' can be open at once, all pointing at the same file path.
            objFrmReport = New frmReports
            objFrmReport.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            objFrmReport.Show()

        Catch ex As Exception
            ' ex.ToString shows the exception type, message and stack trace, not just the message.
            MsgBox(ex.ToString, , "Sample Request Report")
        End Try
    End Function

End Module
