' Builds the HTML for two reports on the report-selection form: a buyer approval status grid and
' an order reconciliation view. GetBuyerHTML writes a timestamp, then the filter summary from
' GetBuyerHTMLHeader, then a grid whose optional columns depend on the Tag values of the filter
' boxes and on the approval radio buttons. OrderRecon gets reconciliation data through GetReconDs,
' stops with a message on an "Error" table or an empty dataset, and otherwise passes the HTML from
' PrintRecon to ShowReport. ShowReport writes the page to a file and opens it in a frmReports
' window.
#Region "Imports"

Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Web.HttpUtility

#End Region

Partial Public Class FrmReportSel
    Inherits System.Windows.Forms.Form

#Region " Code written for buyer Approval Report"

    ''' <summary>
    ''' Walks every row and, inside it, every dataset column by name, so cells come out in the
    ''' dataset's column order. That order must match the fixed header order built below, or cells
    ''' land under the wrong heading. Grouping columns (CriticalNo, OrderNo, Style, ShCode, Sample)
    ''' print a value only when it differs from the last value printed; a repeat prints a blank
    ''' cell. Example: CriticalNo 5,5,6 with Style A,A,A prints "5 A", then blanks, then "6 A",
    ''' because a new CriticalNo clears every remembered value.
    ''' </summary>
    Private Function GetBuyerHTML(ByVal BuyDs As DataSet) As String
        Dim strCrNo, strOrderNo, strSty, strShCode As String
        Dim strSmpl, strCrit, strDue, strSbmt, strRem As String
        Dim strApct As String
        Dim bDat, aDat As DateTime
        Dim dColor As String = "<font face = verdana size = 2>"
        Dim strHdr As New StringBuilder
        strHdr.Append("<STYLE TYPE=""text/css"">" & vbCrLf)
        strHdr.Append("td {Font:0.3cm ""Verdana""; }" & vbCrLf)
        strHdr.Append("</Style>")
        ' Right-aligned print timestamp, followed by a centred title that carries today's date.
        strHdr.Append("<Table width = 1000 border = 0><TR bordercolordark=White  bordercolorlight=Gray><td align = right>" & System.DateTime.Now.ToShortDateString & " " & System.DateTime.Now.ToShortTimeString & "</td></tr></Table>")
        strHdr.Append("<H4 align = center>Buyer Approval Status as on " & System.DateTime.Now.ToShortDateString & "</H4>")
        ' The filter summary table goes above the data grid.
        strHdr.Append(GetBuyerHTMLHeader)
        strHdr.Append("<table border = 1 cellspacing = 0 width=1000 bordercolorlight = gray bordercolordark = white>")

        strHdr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        strHdr.Append("<td width = 4%><b>CritNo</b></td>")
        ' The OrderNo heading appears only when Val of TxtOrderNo.Tag is zero. The OrderNo cell
        ' branch below uses the same test, so the heading count and cell count stay equal.
        If Val(TxtOrderNo.Tag) = 0 Then
            strHdr.Append("<td width = 7%><b>OrderNo</b></td>")
        End If
        strHdr.Append("<td width = 10%><b>Style</b></td>")
        ' The Buyer heading here pairs with the ShCode cell branch below, which uses the same
        ' txtBuyerName.Tag test.
        If Val(txtBuyerName.Tag) = 0 Then
            strHdr.Append("<td width = 7%><b>Buyer</b></td>")
        End If
        strHdr.Append("<td width = 15%><b>Sample</b></td>")
        strHdr.Append("<td width = 7%><b>CritDt</b></td>")
        strHdr.Append("<td width = 7%><b>DueDt</b></td>")
        strHdr.Append("<td width = 7%><b>SubmitDt</b></td>")

        ' The Approval column shows only for the All option, matching the Approval cell branch.
        If rbtnAll.Checked = True Then
            strHdr.Append("<td width = 4%><b>Approval</b></td>")
        End If
        strHdr.Append("<td><b>Remarks</b></td>")
        strHdr.Append("</tr>")

        For I As Integer = 0 To BuyDs.Tables(0).Rows.Count - 1
            strHdr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            For J As Integer = 0 To BuyDs.Tables(0).Columns.Count - 1
                Select Case UCase(BuyDs.Tables(0).Columns(J).ColumnName)
                    Case UCase("CriticalNo")
                        ' An unset string compares equal to "" in VB. So if the first row's
                        ' trimmed CriticalNo is empty, it prints as a blank cell instead of a
                        ' value.
                        If strCrNo <> Trim(BuyDs.Tables(0).Rows(I)("CriticalNo")) Then
                            ' A new CriticalNo starts a new group. Clearing the other remembered
                            ' values makes the group's first row show all its grouping values
                            ' again. This works only if the CriticalNo column comes before those
                            ' columns in the dataset.
                            strCrNo = Trim(BuyDs.Tables(0).Rows(I)("CriticalNo"))
                            strOrderNo = ""
                            strSty = ""
                            strShCode = ""
                            strSmpl = ""
                            strCrit = ""
                            strDue = ""
                            strSbmt = ""
                            strApct = ""
                            strRem = ""
                            strHdr.Append("<td>" & HtmlEncode(strCrNo) & "</td>")
                        Else

                            strHdr.Append("<td>&nbsp;</td>")
                        End If
                    Case UCase("OrderNo")
                        ' When this filter hides the column, nothing is written, not even a blank
                        ' cell.
                        If Val(TxtOrderNo.Tag) = 0 Then
                            If strOrderNo <> Trim(BuyDs.Tables(0).Rows(I)("OrderNo")) Then
                                strOrderNo = Trim(BuyDs.Tables(0).Rows(I)("OrderNo"))
                                strHdr.Append("<td>" & HtmlEncode(strOrderNo) & "</td>")
                            Else
                                strHdr.Append("<td>&nbsp;</td>")
                            End If
                        End If
                    Case UCase("Style")
                        If strSty <> Trim(BuyDs.Tables(0).Rows(I)("Style")) Then
                            strSty = Trim(BuyDs.Tables(0).Rows(I)("Style"))
                            strHdr.Append("<td>" & HtmlEncode(strSty) & "</td>")
                        Else
                            strHdr.Append("<td>&nbsp;</td>")
                        End If
                    Case UCase("ShCode")
                        If Val(txtBuyerName.Tag) = 0 Then
                            If strShCode <> Trim(BuyDs.Tables(0).Rows(I)("ShCode")) Then
                                strShCode = Trim(BuyDs.Tables(0).Rows(I)("ShCode"))
                                strHdr.Append("<td>" & HtmlEncode(strShCode) & "</td>")
                            Else
                                strHdr.Append("<td>&nbsp;</td>")
                            End If
                        End If
                    Case UCase("Sample")
                        If strSmpl <> Trim(BuyDs.Tables(0).Rows(I)("Sample")) Then
                            strSmpl = Trim(BuyDs.Tables(0).Rows(I)("Sample"))
                            strHdr.Append("<td>" & HtmlEncode(strSmpl) & "</td>")
                        Else
                            strHdr.Append("<td>&nbsp;</td>")
                        End If

                    ' Critical and Due are never suppressed; every row shows them.
                    Case UCase("Critical")
                        strCrit = Trim(BuyDs.Tables(0).Rows(I)("Critical"))
                        strHdr.Append("<td>" & HtmlEncode(strCrit) & "</td>")
                    Case UCase("Due")
                        strDue = Trim(BuyDs.Tables(0).Rows(I)("Due"))
                        strHdr.Append("<td>" & HtmlEncode(strDue) & "</td>")
                    Case UCase("Submit")
                        ' Both day and month are 01, so this literal reads the same in any date
                        ' culture. A Submit value equal to that date prints as a centred X instead
                        ' of the date. Text that cannot be read as a date throws, and the
                        ' exception reaches the caller.
                        If CDate(Trim(BuyDs.Tables(0).Rows(I)("Submit"))) = CDate("01/01/1900") Then
                            strSbmt = Trim(BuyDs.Tables(0).Rows(I)("Submit"))
                            strHdr.Append("<td align = center>X</td>")
                        Else
                            strSbmt = Trim(BuyDs.Tables(0).Rows(I)("Submit"))
                            strHdr.Append("<td>" & HtmlEncode(strSbmt) & "</td>")
                        End If
                    Case UCase("Approval")
                        If rbtnAll.Checked = True Then
                            ' An Approval value of exactly "X" and any other value both come out
                            ' centred; only non-X text is HTML-encoded.
                            If Trim(BuyDs.Tables(0).Rows(I)("Approval")) = "X" Then
                                strApct = Trim(BuyDs.Tables(0).Rows(I)("Approval"))
                                strHdr.Append("<td align = center>X</td>")
                            Else
                                strApct = Trim(BuyDs.Tables(0).Rows(I)("Approval"))
                                strHdr.Append("<td align = center>" & HtmlEncode(strApct) & "</td>")
                            End If
                        End If
                    Case UCase("Remarks")
                        ' An empty Remarks value prints as X. Non-empty remarks get a trailing
                        ' non-breaking space.
                        If Trim(BuyDs.Tables(0).Rows(I)("Remarks")) = "" Then
                            strRem = Trim(BuyDs.Tables(0).Rows(I)("Remarks"))
                            strHdr.Append("<td >X</td>")
                        Else
                            strRem = Trim(BuyDs.Tables(0).Rows(I)("Remarks"))
                            strHdr.Append("<td >" & HtmlEncode(strRem) & "&nbsp;</td>")
                        End If
                End Select

            Next
            strHdr.Append("</tr>")
        Next
        strHdr.Append("</table>")
        Return strHdr.ToString

    End Function
    ''' <summary>
    ''' Lays out filter label/value pairs two to a row, with Count holding how many pairs the open
    ''' row has. Each filter whose Tag is nonzero adds a pair; Approval Status and Completed are
    ''' always added. Example: with only Company set, Company opens a row and Approval Status closes
    ''' it. Completed then opens a second row, and the final padding step fills and closes that row.
    ''' </summary>
    Private Function GetBuyerHTMLHeader() As String
        Dim Count As Integer
        Dim strHdr As New StringBuilder
        Count = 0
        strHdr.Append("<table border = 1 cellspacing = 0 width=600 bordercolorlight = gray bordercolordark = white>")

        If Val(txtCompany.Tag) <> 0 Then
            ' A row is opened only when the previous one was closed (Count back at 0).
            If Count = 0 Then
                strHdr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            End If
            strHdr.Append("<td width = 150><b> Company </b></td><td width = 150> " & HtmlEncode(txtCompany.Text) & "</td>")
            Count += 1
            ' The second pair closes the row and resets Count, so the next pair opens a fresh row.
            If Count = 2 Then Count = 0 : strHdr.Append("</tr>")
        End If
        If Val(txtBuyerName.Tag) <> 0 Then
            If Count = 0 Then
                strHdr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            End If
            strHdr.Append("<td width = 150><b> Buyer </b></td><td width = 150> " & HtmlEncode(txtBuyerName.Text) & "</td>")
            Count += 1
            If Count = 2 Then Count = 0 : strHdr.Append("</tr>")
        End If
        If Val(TxtGarment.Tag) <> 0 Then
            If Count = 0 Then
                strHdr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            End If
            strHdr.Append("<td width = 150><b> Garment </b></td><td width = 150> " & HtmlEncode(TxtGarment.Text) & "</td>")
            Count += 1
            If Count = 2 Then Count = 0 : strHdr.Append("</tr>")
        End If

        If Val(TxtSeason.Tag) <> 0 Then
            If Count = 0 Then
                strHdr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            End If
            strHdr.Append("<td width = 150><b> Season </b></td><td width = 150> " & HtmlEncode(TxtSeason.Text) & "</td>")
            Count += 1
            If Count = 2 Then Count = 0 : strHdr.Append("</tr>")
        End If

        If Val(TxtIpono.Tag) <> 0 Then
            If Count = 0 Then
                strHdr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            End If
            strHdr.Append("<td width = 150><b> IpoNo </b></td><td width = 150> " & HtmlEncode(TxtIpono.Text) & "</td>")
            Count += 1
            If Count = 2 Then Count = 0 : strHdr.Append("</tr>")
        End If

        If Val(TxtOrderNo.Tag) <> 0 Then
            If Count = 0 Then
                strHdr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            End If
            strHdr.Append("<td width = 150><b> OrderNo </b></td><td width = 150> " & HtmlEncode(TxtOrderNo.Text) & "</td>")
            Count += 1
            If Count = 2 Then Count = 0 : strHdr.Append("</tr>")
        End If
        ' Approval Status follows the same open/close rule as the filters above.
        If Count = 0 Then strHdr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        If rbtnApproved.Checked Then
            strHdr.Append("<td width = 150><b> Approval Status </b></td><td width = 150>Approved</td>")
        ElseIf rbtnNonApproved.Checked Then
            strHdr.Append("<td width = 150><b> Approval Status </b></td><td width = 150>Not Approved</td>")
        ElseIf rbtnAll.Checked Then
            strHdr.Append("<td width = 150><b> Approval Status </b></td><td width = 150>All</td>")
        End If
        Count += 1
        If Count = 2 Then Count = 0 : strHdr.Append("</tr>")

        If Count = 0 Then strHdr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")

        ' Completed reflects ChkClose and always produces a pair, Yes or No.
        If ChkClose.Checked = True Then
            strHdr.Append("<td width = 150><b> Completed </b></td><td width = 150>Yes</td>")
        Else
            strHdr.Append("<td width = 150><b> Completed </b></td><td width = 150>No</td>")
        End If
        Count += 1
        If Count = 2 Then Count = 0 : strHdr.Append("</tr>")

        ' An odd number of pairs leaves a row half full. It is padded with an empty pair and
        ' closed so the table stays rectangular.
        If Count = 1 Then strHdr.Append("<td width = 150> &nbsp;</td><td width = 150>&nbsp;</td></tr>")
        strHdr.Append("</table><br>")
        Return strHdr.ToString
    End Function
#End Region

#Region " Code written for Order Reconciliation"
    ''' <summary>
    ''' Runs the reconciliation report end to end. Failures from fetching, building or showing the
    ''' report are caught and shown in a message box instead of being thrown.
    ''' </summary>
    Private Function OrderRecon()
        Try
            Dim Reconds As New DataSet
            Dim strHTML As String
            Reconds = GetReconDs()
            ' The service can return a table named "Error". Its first row's Message is shown, and
            ' this check comes before the empty check.
            If Reconds.Tables.Contains("Error") = True Then
                MsgBox(Reconds.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If
            ' A dataset with no tables at all counts as no records.
            If Reconds.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
            strHTML = PrintRecon(Reconds)
            ShowReport(strHTML)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        End Try

    End Function

    Private Function GetReconDs() As DataSet
        Dim xd, xdDocument As System.Xml.XmlDocument
        Dim xn As System.Xml.XmlNode
        Dim Ds As New DataSet
        Dim ServObj As New WovenServ.WovenService
        xd = New Xml.XmlDocument
        Dim OrderIdPrm As New WovenServ.SqlParameter

        OrderIdPrm.DbType = WovenServ.DbType.Int64
        OrderIdPrm.ParameterName = "@OrderId"
        OrderIdPrm.Value = Val(TxtOrderNo.Tag)
        Dim HTMLDocString As String = ServObj.FillDatasetFromProcedure("SH_OrderRecon", New WovenServ.SqlParameter() {OrderIdPrm}).OuterXml
        xd.LoadXml(HTMLDocString)
        Ds = cnvtToDs(xd)
        Return Ds
    End Function
    ''' <summary>
    ''' Every report goes to the same Report.html under the common application data folder.
    ''' FileMode.Create overwrites the previous page, and each call opens a new frmReports window.
    ''' </summary>
    Private Function ShowReport(ByVal Html As String)
        Dim FsHtml As New IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
        Dim SwHtml As New StreamWriter(FsHtml)
        SwHtml.Write(Html)
        ' Closing the writer flushes its buffer into the file before the viewer navigates to it.
        ' Without this, the page could load empty or cut short.
        SwHtml.Close()
        FsHtml.Close()
        Dim frmRep As New frmReports
        frmRep.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        frmRep.Show()

    End Function
#End Region

End Class
