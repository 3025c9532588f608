' Builds HTML reports and shows them in a browser window. GetBuyerHTML turns the first table of a
' dataset into a buyer approval status grid. It places a filter summary from GetBuyerHTMLHeader
' above the grid. Both methods read the same form controls (the Tag values of the filter text
' boxes, the approval radio buttons and the Completed check box), so which columns appear depends
' on the form's current state. OrderRecon fetches a dataset through GetReconDs and stops with a
' message if it holds an Error table or no tables. Otherwise it passes the data to PrintRecon and
' hands the resulting HTML to ShowReport, which writes it to a file and opens that file in a new
' frmReports window.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Text
Imports System.IO
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop


Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

#Region "OrderRecon"
    ''' <summary>
    ''' Header cells are written in a fixed order, but body cells follow the dataset's column order
    ''' and are matched by name, case-insensitively. The data columns must therefore arrive in
    ''' header order, and a column matching no Case adds no cell. The OrderNo, Buyer and Approval
    ''' columns appear in both header and body only under the same conditions, which keeps the grid
    ''' aligned.
    ''' </summary>
    Private Function GetBuyerHTML(ByVal BuyDs As DataSet) As String
        Dim TempCrNo As String
        Dim TempOrNo As String
        Dim TempStyle As String
        Dim TempCat As String
        Dim TempSample As String
        Dim TempCritdate As String
        Dim TempDuedate As String
        Dim TempSubDate As String
        Dim TempRemarks As String
        Dim sb As New StringBuilder
        Dim _Approval As String
        Dim PartCode As String = "<font face = verdana size = 2>"

        sb.Append("<STYLE TYPE=""text/css"">" & vbCrLf)
        sb.Append("td {Font:0.3cm ""Verdana""; }" & vbCrLf)
        sb.Append("</Style>")
        sb.Append("<Table width = 1000 border = 0><tr><td align = right>" & Now.ToShortDateString & " " & Now.ToShortTimeString & "</td></tr></Table>")
        sb.Append("<H4 align = center>Buyer Approval Status as on " & Now.ToShortDateString & "</H4>")

        sb.Append(GetBuyerHTMLHeader())

        sb.Append("<table border = 1 cellspacing = 0 width=1000 bordercolorlight = gray bordercolordark = white>")
        sb.Append("<tr>")
        sb.Append("<td width = 4%><b>CritNo</b></td>")
        ' A zero Tag means no order filter was set, so the order number varies by row and gets its
        ' own column. The same test at the OrderNo case keeps header and body in step.
        If Val(TxtOrderNo.Tag) = 0 Then

            sb.Append("<td width = 7%><b>OrderNo</b></td>")
        End If
        sb.Append("<td width = 10%><b>Style</b></td>")
        If Val(txtBuyerName.Tag) = 0 Then
            sb.Append("<td width = 7%><b>Buyer</b></td>")
        End If

        sb.Append("<td width = 15%><b>Sample</b></td>")
        sb.Append("<td width = 7%><b>CritDt</b></td>")
        sb.Append("<td width = 7%><b>DueDt</b></td>")
        sb.Append("<td width = 7%><b>SubmitDt</b></td>")
        If rbtnAll.Checked Then

            sb.Append("<td width = 4%><b>Approval</b></td>")
        End If

        sb.Append("<td><b>Remarks</b></td>")
        sb.Append("</tr>")

        ' An empty table yields only the heading row. The Temp variables carry the last value
        ' shown across rows, so repeated values in consecutive rows print as blank cells.
        For RowCnt As Integer = 0 To BuyDs.Tables(0).Rows.Count - 1
            sb.Append("<tr>")
            For ColCnt As Integer = 0 To BuyDs.Tables(0).Columns.Count - 1
                Select Case UCase(BuyDs.Tables(0).Columns(ColCnt).ColumnName)
                    Case UCase("CriticalNo")
                        ' The Temp variables start as Nothing, which VB string comparison treats
                        ' as an empty string. A first row whose trimmed CriticalNo is empty
                        ' therefore prints a blank cell.
                        If TempCrNo <> Trim(BuyDs.Tables(0).Rows(RowCnt)("CriticalNo")) Then

                            ' A new critical number clears every remembered value, so the first
                            ' row of each group shows all its fields even when they equal the
                            ' previous group's. For example, rows with CriticalNo 5, 5, 6 and the
                            ' same Style show the Style on rows one and three only. This works
                            ' only if CriticalNo comes before the other columns in the dataset.
                            TempCrNo = Trim(BuyDs.Tables(0).Rows(RowCnt)("CriticalNo"))
                            TempOrNo = ""
                            TempStyle = ""
                            TempCat = ""
                            TempSample = ""
                            TempCritdate = ""
                            TempDuedate = ""
                            TempSubDate = ""
                            _Approval = ""
                            TempRemarks = ""

                            sb.Append("<td>" & System.Net.WebUtility.HtmlEncode(TempCrNo) & "</td>")
                        Else
                            sb.Append("<td>" & "&nbsp;" & "</td>")
                        End If
                    Case UCase("OrderNo")
                        If Val(TxtOrderNo.Tag) = 0 Then
                            If TempOrNo <> Trim(BuyDs.Tables(0).Rows(RowCnt)("OrderNo")) Then

                                TempOrNo = Trim(BuyDs.Tables(0).Rows(RowCnt)("OrderNo"))
                                sb.Append("<td>" & System.Net.WebUtility.HtmlEncode(TempOrNo) & "</td>")
                            Else
                                sb.Append("<td>" & "&nbsp;" & "</td>")
                            End If
                        End If

                    Case UCase("Style")
                        If TempStyle <> Trim(BuyDs.Tables(0).Rows(RowCnt)("Style")) Then

                            TempStyle = Trim(BuyDs.Tables(0).Rows(RowCnt)("Style"))
                            sb.Append("<td>" & System.Net.WebUtility.HtmlEncode(TempStyle) & "</td>")
                        Else
                            sb.Append("<td>" & "&nbsp;" & "</td>")
                        End If

                    ' The ShCode column appears under the Buyer heading, and only when no buyer
                    ' filter is set.
                    Case UCase("ShCode")
                        If Val(txtBuyerName.Tag) = 0 Then
                            If TempCat <> Trim(BuyDs.Tables(0).Rows(RowCnt)("ShCode")) Then

                                TempCat = Trim(BuyDs.Tables(0).Rows(RowCnt)("ShCode"))
                                sb.Append("<td>" & System.Net.WebUtility.HtmlEncode(TempCat) & "</td>")
                            Else
                                sb.Append("<td>" & "&nbsp;" & "</td>")
                            End If
                        End If
                    Case UCase("Sample")
                        If TempSample <> Trim(BuyDs.Tables(0).Rows(RowCnt)("Sample")) Then
                            TempSample = Trim(BuyDs.Tables(0).Rows(RowCnt)("Sample"))
                            sb.Append("<td>" & System.Net.WebUtility.HtmlEncode(TempSample) & "</td>")
                        Else
                            sb.Append("<td>" & "&nbsp;" & "</td>")

                        End If
                    ' Critical and Due dates are never suppressed, so every row shows them.
                    Case UCase("Critical")
                        TempCritdate = Trim(BuyDs.Tables(0).Rows(RowCnt)("Critical"))
                        sb.Append("<td>" & System.Net.WebUtility.HtmlEncode(TempCritdate) & "</td>")

                    Case UCase("Due")
                        TempDuedate = Trim(BuyDs.Tables(0).Rows(RowCnt)("Due"))
                        sb.Append("<td>" & System.Net.WebUtility.HtmlEncode(TempDuedate) & "</td>")

                    Case UCase("Submit")
                        ' A submit date of 1 January 1900 marks a sample not yet submitted and
                        ' prints as X. The literal reads the same whether the culture puts day or
                        ' month first.
                        If CDate(Trim(BuyDs.Tables(0).Rows(RowCnt)("Submit"))) = CDate("01/01/1900") Then
                            TempSubDate = Trim(BuyDs.Tables(0).Rows(RowCnt)("Submit"))
                            sb.Append("<td align = center>" & "X" & "</td>")
                        Else
                            TempSubDate = Trim(BuyDs.Tables(0).Rows(RowCnt)("Submit"))
                            sb.Append("<td>" & System.Net.WebUtility.HtmlEncode(TempSubDate) & "</td>")
                        End If
                    Case UCase("Approval")
                        If rbtnAll.Checked Then
                            ' Both branches write a centred cell. A literal X goes out unencoded,
                            ' and any other value is HTML-encoded.
                            If Trim(BuyDs.Tables(0).Rows(RowCnt)("Approval")) = "X" Then

                                _Approval = Trim(BuyDs.Tables(0).Rows(RowCnt)("Approval"))
                                sb.Append("<td align = center>" & "X" & "</td>")
                            Else
                                _Approval = Trim(BuyDs.Tables(0).Rows(RowCnt)("Approval"))
                                sb.Append("<td align = center>" & System.Net.WebUtility.HtmlEncode(_Approval) & "</td>")
                            End If
                        End If
                    Case UCase("Remarks")
                        ' Empty remarks print as X. Otherwise a trailing non-breaking space
                        ' follows the encoded text.
                        If Trim(BuyDs.Tables(0).Rows(RowCnt)("Remarks")) = "" Then
                            TempRemarks = Trim(BuyDs.Tables(0).Rows(RowCnt)("Remarks"))
                            sb.Append("<td >" & "X" & "</td>")
                        Else
                            TempRemarks = Trim(BuyDs.Tables(0).Rows(RowCnt)("Remarks"))
                            sb.Append("<td >" & System.Net.WebUtility.HtmlEncode(TempRemarks) & "&nbsp;" & "</td>")
                        End If

                End Select
            Next
            sb.Append("</tr>")
        Next
        sb.Append("</table>")
        Return sb.ToString
    End Function
    ''' <summary>
    ''' Lays out the active filters as label/value pairs, two pairs per table row. HdrCount counts
    ''' the pairs in the open row: a row opens when it is 0 and closes when it reaches 2. A filter
    ''' is listed when Val of its control's Tag is non-zero. Approval Status and Completed are
    ''' always added last.
    ''' </summary>
    Private Function GetBuyerHTMLHeader() As String
        Dim sb As New StringBuilder
        Dim HdrCount As Integer = 0

        sb.Append("<table border = 1 cellspacing = 0 width=600 bordercolorlight = gray bordercolordark = white>")
        If Val(txtCompany.Tag) <> 0 Then
            If HdrCount = 0 Then sb.Append("<tr>")
            sb.Append("<td width = 150><b> Company </b></td><td width = 150> " & System.Net.WebUtility.HtmlEncode(txtCompany.Text) & "</td>")
            HdrCount = HdrCount + 1
            If HdrCount = 2 Then
                HdrCount = 0
                sb.Append("</tr>")
            End If
        End If

        If Val(txtBuyerName.Tag) <> 0 Then
            If HdrCount = 0 Then sb.Append("<tr>")
            sb.Append("<td width = 150><b> Buyer </b></td><td width = 150> " & System.Net.WebUtility.HtmlEncode(txtBuyerName.Text) & "</td>")
            HdrCount = HdrCount + 1
            If HdrCount = 2 Then
                HdrCount = 0
                sb.Append("</tr>")
            End If
        End If
        If Val(TxtGarment.Tag) <> 0 Then
            If HdrCount = 0 Then sb.Append("<tr>")
            sb.Append("<td width = 150><b> Garment </b></td><td width = 150> " & System.Net.WebUtility.HtmlEncode(TxtGarment.Text) & "</td>")
            HdrCount = HdrCount + 1
            If HdrCount = 2 Then
                HdrCount = 0
                sb.Append("</tr>")
            End If
        End If
        If Val(TxtSeason.Tag) <> 0 Then
            If HdrCount = 0 Then sb.Append("<tr>")
            sb.Append("<td width = 150><b> Season </b></td><td width = 150> " & System.Net.WebUtility.HtmlEncode(TxtSeason.Text) & "</td>")
            HdrCount = HdrCount + 1
            If HdrCount = 2 Then
                HdrCount = 0
                sb.Append("</tr>")
            End If
        End If
        If Val(TxtIpono.Tag) <> 0 Then
            If HdrCount = 0 Then sb.Append("<tr>")
            sb.Append("<td width = 150><b> IpoNo </b></td><td width = 150> " & System.Net.WebUtility.HtmlEncode(TxtIpono.Text) & "</td>")
            HdrCount = HdrCount + 1
            If HdrCount = 2 Then
                HdrCount = 0
                sb.Append("</tr>")
            End If
        End If
        If Val(TxtOrderNo.Tag) <> 0 Then
            If HdrCount = 0 Then sb.Append("<tr>")
            sb.Append("<td width = 150><b> OrderNo </b></td><td width = 150> " & System.Net.WebUtility.HtmlEncode(TxtOrderNo.Text) & "</td>")
            HdrCount = HdrCount + 1
            If HdrCount = 2 Then
                HdrCount = 0
                sb.Append("</tr>")
            End If
        End If
        ' For example, with only Company set, row one holds Company and Approval Status. Row two
        ' then holds Completed, and the padding below fills the rest of that row.
        If HdrCount = 0 Then sb.Append("<tr>")
        If rbtnApproved.Checked Then

            sb.Append("<td width = 150><b> Approval Status </b></td><td width = 150>Approved</td>")
        ElseIf rbtnNonApproved.Checked Then
            sb.Append("<td width = 150><b> Approval Status </b></td><td width = 150>Not Approved</td>")
        ElseIf rbtnAll.Checked Then

            sb.Append("<td width = 150><b> Approval Status </b></td><td width = 150>All</td>")
        End If
        HdrCount = HdrCount + 1
        If HdrCount = 2 Then
            HdrCount = 0
            sb.Append("</tr>")
        End If
        If HdrCount = 0 Then sb.Append("<tr>")
        If ChkClose.Checked Then
            sb.Append("<td width = 150><b> Completed </b></td><td width = 150>Yes</td>")
        Else
            sb.Append("<td width = 150><b> Completed </b></td><td width = 150>No</td>")
        End If
        HdrCount = HdrCount + 1
        If HdrCount = 2 Then
            HdrCount = 0
            sb.Append("</tr>")
        End If
        ' An odd number of pairs leaves a row half full. An empty pair fills and closes it so
        ' every row has four cells.
        If HdrCount = 1 Then

            sb.Append("<td width = 150> " & "&nbsp;" & "</td><td width = 150>" & "&nbsp;" & "</td></tr>")
        End If

        sb.Append("</table><br>")

        Return sb.ToString
    End Function
    ''' <summary>
    ''' Each failure path ends in a message box, and any exception from fetching, building or
    ''' showing the report is caught and shown the same way. The Error check comes first because a
    ''' dataset carrying an error table is not empty.
    ''' </summary>
    Private Function OrderRecon(ByVal OrderId As Long)
        Dim Html As String
        Try
            Dim ReconDs As New DataSet
            ReconDs = GetReconDs(OrderId)
            ' An Error table signals failure. The Message field of its first row is shown and no
            ' report is built.
            If ReconDs.Tables.Contains("Error") = True Then
                MsgBox(ReconDs.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If
            If ReconDs.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If


            Html = PrintRecon(ReconDs)
            ShowReport(Html)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function
    Private Function GetReconDs(ByVal OrderId As Long) As DataSet
        Dim ReconDs As New DataSet
        Dim WovenService As New WovenServ.WovenService
        Dim xmlDoc As New Xml.XmlDocument
        Dim sParam As New WovenServ.SqlParameter
        With sParam
            .DbType = WovenServ.DbType.Int64
            .ParameterName = "@OrderId"
            .Value = Val(OrderId)
        End With
        Dim Params(0) As WovenServ.SqlParameter
        Params(0) = sParam
        Dim _Html As String = WovenService.FillDatasetFromProcedure("SH_OrderRecon", Params).OuterXml
        xmlDoc.LoadXml(_Html)
        ReconDs = cnvtToDs(xmlDoc)
        Return (ReconDs)
    End Function
    Private Function ShowReport(ByVal Html As String)
        ' The file path is fixed and FileMode.Create truncates any existing file, so each report
        ' overwrites the previous one.
        Dim fs As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
        Dim streamwriter As New StreamWriter(fs)
        streamwriter.Write(Html)
        ' Closing the writer flushes its buffered text, so the file is complete before the browser
        ' control loads it.
        streamwriter.Close()
        fs.Close()

        ' A new window opens on every call and is shown modelessly, so code after Show runs
        ' without waiting for it to close.
        Dim frmReports As New frmReports
        frmReports.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        frmReports.Show()
    End Function
#End Region
End Class
