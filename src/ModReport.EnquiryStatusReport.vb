' Builds an enquiry status report as an HTML page from a query run through the WovenService web
' service, writes it to Report.html in the application's common data folder and opens it in a new
' frmReports window. Each of five field flags decides where its field appears: "H" puts it once in
' a header table filled from the first result row, and "D" adds it as a column on every row. The
' enquiry number and date columns appear unless SampleNo is "H". Every text cell passes through
' EncodeHtmlText before it is inserted. ImageDS separately fetches an image dataset from the same
' service.
Partial Module ModReport

    ''' <summary>
    ''' The function returns no value; its results are the written file and the shown window. Errors
    ''' raised inside the Try are reported in a message box instead of being passed to the caller.
    ''' </summary>
    Public Function Web_EnqStatusReport(ByVal strQuery As String, ByVal SCompany As String, ByVal SBuyer As String, ByVal SGarment As String, ByVal SCountry As String, ByVal SampleNo As String)
        Dim xmlFile As String
        Dim htmlDoc, tempDoc As String

        Dim ds As New DataSet
        Dim Drres As DataRow
        Dim vi As Long
        Dim FrmRpt As frmReports
        Dim oRef As Object
        Dim sFile As System.IO.FileStream
        Dim sWriter As System.IO.StreamWriter
        Dim obj As New WovenServ.WovenService

        ' The query runs before the Try, so a failure in the service call or in parsing its XML
        ' reaches the caller rather than the message box. GetDataSet then turns the returned XML
        ' text into the DataSet used below.
        xmlFile = obj.ExecuteQuery(Trim(strQuery)).OuterXml
        ds = GetDataSet(xmlFile, "")
        Try
            If ds.Tables.Count > 0 Then
                ' Header fields show only the first row's values. If the first table has no rows,
                ' Rows(0) throws and the Catch shows the error.
                Drres = ds.Tables(0).Rows(0)
                htmlDoc = htmlDoc & "<Html><Body>"
                htmlDoc = htmlDoc & "<center><Font  face=verdana Color=black size=2 align = Center><u><b>Enquiry Status Report</b></u></font></center><BR>"
                ' The header table is collected in tempDoc so that it can be dropped entirely when
                ' no flag is "H".
                tempDoc = tempDoc & "<BR><TABLE border=1 cellspacing=0 width = 50% bordercolordark=white bordercolorlight=gray>"
                If SCompany = "H" Then
                    tempDoc = tempDoc & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    tempDoc = tempDoc & "<td align=Left Width = 30%><Font Font Size = 2><B>Company</B> </font></td>"
                    tempDoc = tempDoc & "<td align=Left Width = 70%><Font Font Size = 2>" & EncodeHtmlText(Trim(Drres("Company"))) & " &nbsp; </font></td>"
                    tempDoc = tempDoc & "</TR>"
                End If
                If SBuyer = "H" Then
                    tempDoc = tempDoc & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    tempDoc = tempDoc & "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>Buyer</B> </font></td>"
                    tempDoc = tempDoc & "<td align=Left Width = 70%><Font Font Size = 0.1cm>" & EncodeHtmlText(Trim(Drres("Buyer"))) & " &nbsp; </font></td>"
                    tempDoc = tempDoc & "</TR>"
                End If
                If SGarment = "H" Then
                    tempDoc = tempDoc & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    tempDoc = tempDoc & "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>Garment</B> </font></td>"
                    tempDoc = tempDoc & "<td align=Left Width = 70%><Font Font Size = 0.1cm>" & EncodeHtmlText(Trim(Drres("GarmentDesc"))) & " &nbsp; </font></td>"
                    tempDoc = tempDoc & "</TR>"
                End If
                If SCountry = "H" Then
                    tempDoc = tempDoc & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    tempDoc = tempDoc & "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>Country</B> </font></td>"
                    tempDoc = tempDoc & "<td align=Left Width = 70%><Font Font Size = 0.1cm>" & EncodeHtmlText(Trim(Drres("Country"))) & " &nbsp; </font></td>"
                    tempDoc = tempDoc & "</TR>"
                End If
                If SampleNo = "H" Then
                    tempDoc = tempDoc & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    tempDoc = tempDoc & "<td align=Left Width = 30%><Font Font Size = 0.1cm><B>Enq No</B> </font></td>"
                    tempDoc = tempDoc & "<td align=Left Width = 70%> <Font Font Size = 0.1cm>" & EncodeHtmlText(Trim(Drres("EnqNo"))) & " &nbsp; </font></td>"
                    tempDoc = tempDoc & "</TR>"
                End If
                ' For example, with only SBuyer set to "H", tempDoc holds a single Buyer row and
                ' is appended here. With every flag set to "D", it is discarded.
                If SCompany = "H" Or SBuyer = "H" Or SGarment = "H" Or SCountry = "H" Or SampleNo = "H" Then htmlDoc = htmlDoc & tempDoc
                Drres = Nothing
                htmlDoc = htmlDoc & "<BR><TABLE border=1 cellspacing=0 width = 2000 bordercolordark=white bordercolorlight=gray>"
                htmlDoc = htmlDoc & "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' The heading row and the data rows must test the same flags in the same order, or
                ' cells shift under the wrong headings. For example, with SampleNo "H", SBuyer "D"
                ' and the others "H", there are ten columns: Buyer plus the nine fixed ones.
                If SampleNo <> "H" Then
                    htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>Enq No</font></td>"
                    htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>EnqDt</font></td>"
                End If
                If SCompany = "D" Then
                    htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>Company</font></td>"
                End If
                If SBuyer = "D" Then
                    htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>Buyer</font></td>"
                End If
                If SGarment = "D" Then
                    htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>Garment</font></td>"
                End If
                If SCountry = "D" Then
                    htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>Country</font></td>"
                End If
                htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>Reference</font></td>"
                htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>Style</font></td>"
                htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>OrderNo</font></td>"
                htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>TargetPr</font></td>"
                htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>confirmPr</font></td>"
                htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>Status</font></td>"
                htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>ConfirmDt</font></td>"
                htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>Curr</font></td>"
                htmlDoc = htmlDoc & "<td align=Center><Font Font Size = 0.1cm>Country</font></td>"
                htmlDoc = htmlDoc & "</TR>"
                ' Each row of the first table becomes one table row. Other tables in the DataSet
                ' are ignored.
                For vi = 0 To ds.Tables(0).Rows.Count - 1
                    Drres = ds.Tables(0).Rows(vi)
                    htmlDoc = htmlDoc & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    If SampleNo <> "H" Then
                        htmlDoc = htmlDoc & "<td align=Left><Font Font Size = 0.1cm>" & EncodeHtmlText(Drres("EnqNo")) & " &nbsp;</font></td>"
                        ' The date is compared as text, so a value equal to the string 01/01/1900
                        ' is shown as an empty cell, and any other value is printed as returned.
                        htmlDoc = htmlDoc & "<td align=Left><Font Font Size = 0.1cm>" & EncodeHtmlText(IIf(Drres("EnqDt") = "01/01/1900", "", Drres("EnqDt"))) & " &nbsp;</font></td>"
                    End If
                    If SCompany = "D" Then
                        htmlDoc = htmlDoc & "<td align=Left><Font Font Size = 0.1cm>" & EncodeHtmlText(Drres("Company")) & " &nbsp;</font></td>"
                    End If
                    If SBuyer = "D" Then
                        htmlDoc = htmlDoc & "<td align=Left><Font Font Size = 0.1cm>" & EncodeHtmlText(Drres("Buyer")) & " &nbsp;</font></td>"
                    End If
                    If SGarment = "D" Then
                        htmlDoc = htmlDoc & "<td align=Left><Font Font Size = 0.1cm>" & EncodeHtmlText(Drres("GarmentDesc")) & " &nbsp;</font></td>"
                    End If
                    If SCountry = "D" Then
                        htmlDoc = htmlDoc & "<td align=Left><Font Font Size = 0.1cm>" & EncodeHtmlText(Drres("Country")) & " &nbsp;</font></td>"
                    End If
                    htmlDoc = htmlDoc & "<td align=Left><Font Font Size = 0.1cm>" & EncodeHtmlText(Drres("Reference")) & " &nbsp;</font></td>"
                    htmlDoc = htmlDoc & "<td align=Left><Font Font Size = 0.1cm>" & EncodeHtmlText(Drres("Style")) & " &nbsp;</font></td>"
                    htmlDoc = htmlDoc & "<td align=Left><Font Font Size = 0.1cm>" & EncodeHtmlText(Drres("OrderNo")) & " &nbsp;</font></td>"
                    ' Val reads the leading number and gives 0 when there is none, so "12.5"
                    ' prints as 12.50 and a non-numeric value prints as 0.00.
                    htmlDoc = htmlDoc & "<td align=Right><Font Font Size = 0.1cm>" & Format(Val(Drres("TargetPr")), "#0.00") & " &nbsp;</font></td>"
                    htmlDoc = htmlDoc & "<td align=Right><Font Font Size = 0.1cm>" & Format(Val(Drres("confirmPr")), "#0.00") & " &nbsp;</font></td>"
                    htmlDoc = htmlDoc & "<td align=Left><Font Font Size = 0.1cm>" & EncodeHtmlText(Drres("Status")) & " &nbsp;</font></td>"
                    htmlDoc = htmlDoc & "<td align=Left><Font Font Size = 0.1cm>" & EncodeHtmlText(IIf(Drres("ConfirmDt") = "01/01/1900", "", Drres("ConfirmDt"))) & " &nbsp;</font></td>"
                    htmlDoc = htmlDoc & "<td align=Left><Font Font Size = 0.1cm>" & EncodeHtmlText(Drres("Curr")) & " &nbsp; </font></td>"
                    htmlDoc = htmlDoc & "<td align=Left><Font Font Size = 0.1cm>" & EncodeHtmlText(Drres("Country")) & " &nbsp;</font></td>"
                    htmlDoc = htmlDoc & "</TR>"
                    Drres = Nothing
                Next
                htmlDoc = htmlDoc & "</table>"
                htmlDoc = htmlDoc & "</Body></Html>"
            End If

            ' Dir returns an empty string when the file is missing, which makes Len zero and skips
            ' Kill. Any existing report is removed first.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")

            ' The path is fixed, so each run replaces the previous report file. If no table came
            ' back, htmlDoc is still Nothing and an empty file is written.
            sFile = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            sWriter = New System.IO.StreamWriter(sFile)
            sWriter.Write(htmlDoc)
            ' The writer is closed before navigation so that all of its text is flushed to disk
            ' before the browser control reads the file.
            sWriter.Close()
            sFile.Close()
            FrmRpt = New frmReports
            FrmRpt.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            FrmRpt.Show()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Sample Request Report")
        End Try

    End Function

    ''' <summary>
    ''' Convert.ToString turns Nothing and DBNull into an empty string, and HtmlEncode escapes
    ''' markup characters, so a value such as A&amp;B&lt;1 is inserted as A&amp;amp;B&amp;lt;1 and
    ''' cannot break the table.
    ''' </summary>
    Private Function EncodeHtmlText(ByVal value As Object) As String
        Return System.Net.WebUtility.HtmlEncode(Convert.ToString(value))
    End Function

    ''' <summary>
    ''' Returns whatever dataset the service's VImageRetrive gives for the image id, unchanged.
    ''' </summary>
    Public Function ImageDS(ByVal ImageId As Integer) As DataSet
        Dim ImageBytes() As Byte
        Dim ds As New DataSet
        Dim obj As New WovenServ.WovenService

        ds = obj.VImageRetrive(ImageId)
        Return ds
    End Function
End Module
