' Builds an HTML pattern status report from the rows a query returns, writes it to Report.html in
' the application's common data folder and opens it in a new frmReports window. The caller passes
' the SQL text and one flag per attribute. "H" puts that attribute once in a summary table above
' the grid, read from the first row. "D" makes it a column of the grid. PatternNo "H" moves the
' request number out of the grid and into the summary. Every data value passes through
' EncodeReportText before it is put into markup, and the grid header cells and row cells are
' written in the same order so the columns line up.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports AxSHDocVw

Partial Module ModReport

    ''' <summary>
    ''' Nothing and DBNull become an empty string, so missing database values show as empty cells.
    ''' Any other value is converted with CStr and HTML-encoded, so characters such as &lt; or &amp;
    ''' in report data appear as text rather than as markup.
    ''' </summary>
    Private Function EncodeReportText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then
            Return ""
        End If
        Return System.Net.WebUtility.HtmlEncode(CStr(value))
    End Function

    ''' <summary>
    ''' Each flag is compared only with "H" and "D". For Company, Buyer, Garment, Country and
    ''' UserCode, any other value leaves the attribute out of both the summary and the grid.
    ''' PatternNo differs: only "H" removes its grid column.
    ''' </summary>
    Public Function Web_Pattern_StatusReport(ByVal strQuery As String, ByVal SCompany As String, ByVal SBuyer As String, _
                                   ByVal SGarment As String, ByVal SCountry As String, ByVal SUserCode As String, ByVal PatternNo As String) As Object

        Dim stHtmlCode, stlHtmlCode As String
        Dim Dset As New DataSet
        Dim ColCnt As Integer
        Dim TRow As DataRow
        Dim I As Long
        Dim R As DataRow
        Dim str1 As String
        Dim SProc As New WovenServ.WovenService
        ' The trimmed query text is run by the WovenService, and its XML result is turned into a
        ' DataSet by GetDataSet. Both calls come before the Try, so a failure here goes to the
        ' caller instead of the message box at the end.
        str1 = SProc.ExecuteQuery(Trim(strQuery)).OuterXml
        Dset = GetDataSet(str1, "")
        Try

            ColCnt = 0
            ' With no tables, stHtmlCode stays Nothing, yet the steps after End If still write an
            ' empty Report.html and open it. A first table with no rows fails at Rows(0), and the
            ' Catch reports that.
            If Dset.Tables.Count > 0 Then
                TRow = Dset.Tables(0).Rows(0)
                stHtmlCode = stHtmlCode & "<Html><Body>"
                stHtmlCode = stHtmlCode & "<center><Font  face=verdana Color=black size=2 align = Center><u><b>Pattern Status Report</b></u></font></center><BR>"
                ' The summary rows are built in stlHtmlCode, apart from the main text. This way
                ' the summary table is added only when at least one flag is "H", which is checked
                ' after the six blocks.
                stlHtmlCode = stlHtmlCode & "<BR><TABLE border=1 cellspacing=0 width = 50% bordercolordark=white bordercolorlight=gray>"

                If SCompany = "H" Then
                    stlHtmlCode = stlHtmlCode & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    stlHtmlCode = stlHtmlCode & "<td align=Left Width = 30%><Font Font Size = 2><B>Company</B> </font></td>"
                    stlHtmlCode = stlHtmlCode & "<td align=Left Width = 70%><Font Font Size = 2>" & EncodeReportText(Trim(TRow("Company"))) & " &nbsp; </font></td>"
                    stlHtmlCode = stlHtmlCode & "</TR>"
                    ' ColCnt adds a fixed amount for each attribute moved to the header. For
                    ' example, Company and Buyer both "H" give 320, and Country alone gives 130.
                    ' The total is subtracted from the width of the detail table.
                    ColCnt = ColCnt + 160
                End If
                If SBuyer = "H" Then
                    stlHtmlCode = stlHtmlCode & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    stlHtmlCode = stlHtmlCode & "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>Buyer</B> </font></td>"
                    stlHtmlCode = stlHtmlCode & "<td align=Left Width = 70%><Font Font Size = 0.1cm>" & EncodeReportText(Trim(TRow("Buyer"))) & " &nbsp; </font></td>"
                    stlHtmlCode = stlHtmlCode & "</TR>"
                    ColCnt = ColCnt + 160
                End If
                If SGarment = "H" Then
                    stlHtmlCode = stlHtmlCode & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    stlHtmlCode = stlHtmlCode & "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>Garment</B> </font></td>"
                    stlHtmlCode = stlHtmlCode & "<td align=Left Width = 70%><Font Font Size = 0.1cm>" & EncodeReportText(Trim(TRow("GarmentDesc"))) & " &nbsp; </font></td>"
                    stlHtmlCode = stlHtmlCode & "</TR>"
                    ColCnt = ColCnt + 160
                End If
                If SCountry = "H" Then
                    stlHtmlCode = stlHtmlCode & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    stlHtmlCode = stlHtmlCode & "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>Country</B> </font></td>"
                    stlHtmlCode = stlHtmlCode & "<td align=Left Width = 70%><Font Font Size = 0.1cm>" & EncodeReportText(Trim(TRow("Country"))) & " &nbsp; </font></td>"
                    stlHtmlCode = stlHtmlCode & "</TR>"
                    ColCnt = ColCnt + 130
                End If
                If SUserCode = "H" Then
                    stlHtmlCode = stlHtmlCode & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    stlHtmlCode = stlHtmlCode & "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>UserName</B> </font></td>"
                    stlHtmlCode = stlHtmlCode & "<td align=Left Width = 70%><Font Font Size = 0.1cm>" & EncodeReportText(Trim(TRow("UserName"))) & " &nbsp; </font></td>"
                    stlHtmlCode = stlHtmlCode & "</TR>"
                    ColCnt = ColCnt + 120
                End If
                If PatternNo = "H" Then
                    stlHtmlCode = stlHtmlCode & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    stlHtmlCode = stlHtmlCode & "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>Samp No</B> </font></td>"
                    stlHtmlCode = stlHtmlCode & "<td align=Left Width = 70%> <Font Font Size = 0.1cm>" & EncodeReportText(Trim(TRow("PatternNo"))) & " &nbsp; </font></td>"
                    stlHtmlCode = stlHtmlCode & "</TR>"
                    ColCnt = ColCnt + 70
                End If
                ' Without any "H" flag, the summary text is dropped and the report goes straight
                ' from the title to the grid.
                If SCompany = "H" Or SBuyer = "H" Or SGarment = "H" Or SCountry = "H" Or SUserCode = "H" Or PatternNo = "H" Then
                    stHtmlCode = stHtmlCode & stlHtmlCode
                End If
                TRow = Nothing

                ' Worked example: Garment and UserCode both "H" give 160 + 120 = 280, so the grid
                ' is 2500 - 280 = 2220 wide. All six flags "H" give 800 and a width of 1700.
                stHtmlCode = stHtmlCode & "<BR><TABLE border=1 cellspacing=0 width =  " & (2500 - ColCnt) & " " & "bordercolordark=white bordercolorlight=gray>"
                stHtmlCode = stHtmlCode & "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' Only PatternNo "H" drops the PatReq No column. Any other value, not just "D",
                ' keeps it, and its cells come from SampleNo, while the summary line uses the
                ' PatternNo column instead.
                If PatternNo <> "H" Then
                    stHtmlCode = stHtmlCode & "<td align=Left Width = 20 align = Center><Font Font Size = 0.1cm>PatReq No</font></td>"
                End If
                ' The header cells from here to Completed Time must stay in the same order, and
                ' under the same flag conditions, as the cells in the row loop below. Adding or
                ' moving a column on one side only shifts every later column under the wrong
                ' heading.
                stHtmlCode = stHtmlCode & "<td align=Left width = 65 align = Center><Font Font Size = 0.1cm>PatReq Date</font></td>"
                If SCompany = "D" Then
                    stHtmlCode = stHtmlCode & "<td align=Left width =  160 align = Center><Font Font Size = 0.1cm>Company</font></td>"
                End If
                If SBuyer = "D" Then
                    stHtmlCode = stHtmlCode & "<td align=Left width = 160 align = Center><Font Font Size = 0.1cm>Buyer</font></td>"
                End If
                If SGarment = "D" Then
                    stHtmlCode = stHtmlCode & "<td align=Left width = 130 align = Center><Font Font Size = 0.1cm>Garment</font></td>"
                End If
                If SCountry = "D" Then
                    stHtmlCode = stHtmlCode & "<td align=Left width = 120 align = Center ><Font Font Size = 0.1cm>Country</font></td>"
                End If
                If SUserCode = "D" Then
                    stHtmlCode = stHtmlCode & "<td align=Left width = 70 align = Center><Font Font Size = 0.1cm>User Name</font></td>"
                End If
                stHtmlCode = stHtmlCode & "<td align=Left width = 100 align = Center><Font Font Size = 0.1cm>Style</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 100 align = Center><Font Font Size = 0.1cm>Size Set</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 100 align = Center><Font Font Size = 0.1cm>PurPose</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 100 align = Center><Font Font Size = 0.1cm>Pattern</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 100 align = Center><Font Font Size = 0.1cm>Sr Pattern</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 100 align = Center><Font Font Size = 0.1cm>Spec Use</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 100 align = Center><Font Font Size = 0.1cm>Status</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 100 align = Center><Font Font Size = 0.1cm>Spe Inst</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width  = 100 align = Center><Font Font Size = 0.1cm>Amendment</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 70 align = Center><Font Font Size = 0.1cm>Delivery On</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 250 align = Center><Font Font Size = 0.1cm>Other Instruction</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width  = 30 align = Center><Font Font Size = 0.1cm>MFinished</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width  = 30 align = Center><Font Font Size = 0.1cm>Job No</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 70 align = Center><Font Font Size = 0.1cm>Job Dt</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 70 align = Center><Font Font Size = 0.1cm>JtoBeCompDate</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 70 align = Center><Font Font Size = 0.1cm>JtoBeCompTime</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 100 align = Center><Font Font Size = 0.1cm>Revived</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 120 align = Center><Font Font Size = 0.1cm>Storage</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 70 align = Center><Font Font Size = 0.1cm>Completed Date</font></td>"
                stHtmlCode = stHtmlCode & "<td align=Left width = 70 align = Center><Font Font Size = 0.1cm>Completed Time</font></td>"
                stHtmlCode = stHtmlCode & "</TR>"
                Dim unn As Long = 0
                ' Every row is printed, including the first row that already supplied the summary
                ' values.
                For I = unn To Dset.Tables(0).Rows.Count - 1
                    R = Dset.Tables(0).Rows(I)
                    stHtmlCode = stHtmlCode & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    If PatternNo <> "H" Then
                        stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("SampleNo")) & " &nbsp;</font></td>"
                    End If
                    ' With Option Strict Off this comparison is late-bound, and a value equal to
                    ' 01/01/1900 is shown as an empty cell. IIf evaluates both branches, so
                    ' R("PatternDt") is read either way.
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(IIf(R("PatternDt") = "01/01/1900", "", R("PatternDt"))) & " &nbsp;</font></td>"
                    If SCompany = "D" Then
                        ' Names are cut to their first 25 characters before encoding, which keeps
                        ' long text from widening the column. Country and UserName below are cut
                        ' to 20.
                        stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(Left(R("Company"), 25)) & " &nbsp;</font></td>"
                    End If
                    If SBuyer = "D" Then
                        stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(Left(R("Buyer"), 25)) & " &nbsp;</font></td>"
                    End If

                    If SGarment = "D" Then
                        stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(Left(R("GarmentDesc"), 25)) & " &nbsp;</font></td>"
                    End If
                    If SCountry = "D" Then
                        stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(Left(R("Country"), 20)) & " &nbsp;</font></td>"
                    End If
                    If SUserCode = "D" Then
                        stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(Left(R("UserName"), 20)) & " &nbsp;</font></td>"
                    End If
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("Style")) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("SizeSet")) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("PurPose")) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("Pattern")) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("SrPattern")) & "&nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("SpecUse")) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("Status")) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("SpecialInst")) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("Amendment")) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("DeliveryOn")) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("OOtherInst")) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("Finished")) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("JobNo")) & " &nbsp; </font></td>"
                    ' The job, to-be-completed and completed dates are blanked at 01/01/1900 in
                    ' the same way as PatReq Date. The two time columns are only trimmed.
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(IIf(R("JobDt") = "01/01/1900", "", R("JobDt"))) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(IIf(R("JtoBeCompDate") = "01/01/1900", "", R("JtoBeCompDate"))) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(Trim(R("JTobeCompTime"))) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("Revived")) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(R("Storage")) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(IIf(R("JCompDate") = "01/01/1900", "", R("JCompDate"))) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "<td align=Left><Font Font Size = 0.1cm>" & EncodeReportText(Trim(R("CompTime"))) & " &nbsp;</font></td>"
                    stHtmlCode = stHtmlCode & "</TR>"
                    R = Nothing
                Next
                stHtmlCode = stHtmlCode & "</table>"
                stHtmlCode = stHtmlCode & "</Body></Html>"
            End If


            ' Report.html has a fixed path, so each run deletes and rewrites the same file, and
            ' the previous report is replaced.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) <> 0 Then

                Kill(Application.CommonAppDataPath & "\Report.html")
            End If

            ' FileMode.Create starts an empty file. Closing the StreamWriter flushes the HTML to
            ' disk before the browser control is pointed at it.
            Dim FS As New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", System.IO.FileMode.Create)
            Dim stFile As New System.IO.StreamWriter(FS)
            stFile.Write(stHtmlCode)
            stFile.Close()
            FS.Close()

            ' Each call opens a new frmReports window whose WebControl loads the file just
            ' written. Show is not modal, so the function returns without waiting for the window
            ' to close.
            Dim InsBrowser As New frmReports
            InsBrowser.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            InsBrowser.Show()

        Catch ex As Exception
            ' Any exception inside the Try, such as a column name missing from the result rows, is
            ' shown in full in a message box, and the function then returns normally.
            MsgBox(ex.ToString, , "Purchase Status for IpoNo")
        End Try
    End Function

End Module
