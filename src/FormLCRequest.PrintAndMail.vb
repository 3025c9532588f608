Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FormLCRequest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by exportCrystal when the PDF export throws and reset at the start of each export;
    ''' SendMailLCRequest reads it right after exporting and stops before sending if it is True.
    ''' </summary>
    Private mblnLCExportFailed As Boolean

    ''' <summary>
    ''' Fetches the LC request data from the web service and shows it in the RDLC viewer as a
    ''' non-modal window. Table 0 feeds the report body, and the first row of table 1 supplies the
    ''' three value parameters. The request number and factory name come from form-level fields.
    ''' </summary>
    Private Sub LCRequestOrderPrint(ByVal intLCRequestNo As Long)
        Dim svr As New WovenServ.WovenService

        Dim xmlDoc As New Xml.XmlDocument
        Dim da As DataSet

        da = New DataSet
        da = New DataSet

        ' The returned DataSet replaces the empty ones created above, so only this instance is
        ' used from here on.
        da = svr.LCRequestOrderPrint(intLCRequestNo)

        ' Order matters: table count is checked before Tables(0) is indexed. Either empty case
        ' returns silently, with no viewer and no message.
        If da.Tables.Count = 0 Then Exit Sub
        If da.Tables(0).Rows.Count = 0 Then Exit Sub

        ' Created before the Try, but it is only shown if every step inside succeeds.
        Dim rptAuditDoc As frmRDLCReportViewer
        rptAuditDoc = New frmRDLCReportViewer

        Try
            Dim strReportPath As String = Application.StartupPath & "\RDLC\LCRequestReport1.rdlc"
            rptAuditDoc.ReportViewer1.LocalReport.ReportPath = strReportPath


            'Report Parameter Here.........
            Dim reportParameter1 As New Microsoft.Reporting.WinForms.ReportParameter()
            reportParameter1.Name = "FactoryValue"
            ' Table 1 must exist and have a row; otherwise the indexing throws and the Catch below
            ' shows the message. "#0.00" keeps at least one integer digit and two decimals, so
            ' 1234.5 becomes "1234.50" and 0.456 becomes "0.46".
            reportParameter1.Values.Add(Format(da.Tables(1).Rows(0).Item("FactoryValue"), "#0.00"))


            Dim reportParameter2 As New Microsoft.Reporting.WinForms.ReportParameter()
            reportParameter2.Name = "BuyerValue"
            reportParameter2.Values.Add(Format(da.Tables(1).Rows(0).Item("BuyerValue"), "#0.00"))


            Dim reportParameter3 As New Microsoft.Reporting.WinForms.ReportParameter()
            reportParameter3.Name = "ProfitValue"
            reportParameter3.Values.Add(Format(da.Tables(1).Rows(0).Item("ProfitValue"), "#0.00"))

            Dim reportParameter4 As New Microsoft.Reporting.WinForms.ReportParameter()
            reportParameter4.Name = "LcRequestNo"
            ' Shown as number and date joined by " - ", for example "LC/12 - " followed by the
            ' trimmed date value as text.
            reportParameter4.Values.Add(strRequestNo & " - " & Trim(DateTimePickerLCReqDate.Value))


            Dim reportParameter5 As New Microsoft.Reporting.WinForms.ReportParameter()
            reportParameter5.Name = "FactoryName"
            reportParameter5.Values.Add(strFactoryName)


            ' Every name added here must match a parameter declared in LCRequestReport1.rdlc, or
            ' SetParameters throws.
            Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            reportParameters.Add(reportParameter1)
            reportParameters.Add(reportParameter2)
            reportParameters.Add(reportParameter3)
            reportParameters.Add(reportParameter4)
            reportParameters.Add(reportParameter5)

            ' The data source name must equal the dataset name defined inside the .rdlc file; a
            ' different name leaves the report unable to bind table 0.
            rptAuditDoc.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("LCRequestOrderDataSet_LCRequestOrderPrint", da.Tables(0)))

            ' Set after ReportPath, because parameters are validated against the report definition
            ' loaded from that path.
            rptAuditDoc.ReportViewer1.LocalReport.SetParameters(reportParameters)

            rptAuditDoc.ShowInTaskbar = True

            rptAuditDoc.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            rptAuditDoc.ReportViewer1.ZoomPercent = 100
            rptAuditDoc.ReportViewer1.RefreshReport()

            ' Show rather than ShowDialog, so this method returns while the viewer stays open and
            ' owns the report.
            rptAuditDoc.Show()

        Catch ex As Exception
            ' Any failure in building or rendering the report lands here, including a missing
            ' .rdlc file or a missing table 1.
            MsgBox(ex.Message, MsgBoxStyle.Critical, " LC Request Report")
        End Try

    End Sub
    ''' <summary>
    ''' Runs the same service call as the RDLC print, writes the DataSet to a fixed XML path, then
    ''' loads the Crystal .rpt and shows it modally. The report is loaded from file and is not
    ''' handed the DataSet directly. No return value is assigned, so callers get Nothing.
    ''' </summary>
    Private Function LCRequestOrderCrystalPrint(ByVal intLCRequestNo As Long)
        Dim xmlDoc As New Xml.XmlDocument
        Dim da As DataSet
        Dim lngPartyID As Long
        Dim strPartyFieldName As String, strAgencyFieldName As String
        Dim arySampleQty As String
        Dim svr As New WovenServ.WovenService

        da = New DataSet
        Dim objGbl As New clsGblSearch
        Dim sampleType As New clsGblSearch.SampleType

        Me.Cursor = Cursors.Default
        Try
            Try
                da = New DataSet
                ' An exception from the service is handled by the inner Catch, which shows the
                ' message and leaves without reaching the report.
                da = svr.LCRequestOrderPrint(intLCRequestNo)

                ' An empty result exits silently, with no message.
                If da.Tables.Count = 0 Then Exit Function

                If da.Tables(0).Rows.Count = 0 Then Exit Function

                If da.Tables.Count < 1 Then
                    MsgBox("No Record Found", MsgBoxStyle.OkOnly, Me.Text)
                    Exit Function

                End If
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End Try

            ' WriteXml overwrites the file on each call. If the C:\XmlData folder is absent the
            ' call throws, and the outer Catch shows the message.
            da.WriteXml("C:\XmlData\LCRequestOrderPrint.Xml")
            ' With only one table the message is shown, but execution still continues and the
            ' report is loaded and displayed.
            If da.Tables.Count > 1 Then
            Else
                MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
            End If

            Dim rptAuditDoc As New ReportDocument
            Dim rptAudit As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim frmReportVwr As New frmCryReport

            frmReportVwr.Text = "Report"
            ' The .rpt is expected under CrystalFiles beside the executable; a missing file throws
            ' into the outer Catch.
            rptAudit.Load(Application.StartupPath & "\CrystalFiles\LCRequestOrderCrystalPrint.rpt")
            frmReportVwr.crv.ReportSource = rptAudit
            ' ShowDialog blocks until the viewer closes, so the disposal that follows cannot pull
            ' the report out from under an open window.
            frmReportVwr.ShowDialog()
            frmReportVwr.Dispose()
            rptAudit.Close()
            rptAudit.Dispose()
            rptAuditDoc.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Reads the current user's mail settings and the LC recipient, builds an HTML summary from the
    ''' form, and exports the Crystal report to PDF. It then sends the mail with that PDF attached.
    ''' Each stage aborts the mail on failure: no report, a failed export, or an error string from
    ''' SendEmailAttachment.
    ''' </summary>
    Private Sub SendMailLCRequest(ByVal LCReqNo As Integer)
        Try
            Dim strCompanyMailid, strCompanyMailidPassword As String
            Dim dsCompany As New DataSet
            Dim dsProfile As New DataSet
            Dim svr As New WovenServ.WovenService

            Application.DoEvents()
            Dim Sqlstr As String
            Dim strsendmail As String = String.Empty
            Dim Mailmessage As Boolean = False
            Dim wovensrv As New WovenServ.WovenService
            Dim MailDatasetResult As DataSet
            Dim MailId, MailPassword As String
            Dim ToMailId As String = String.Empty
            Dim CCMailid As String = String.Empty
            Dim Subject As String = String.Empty
            Dim MailBody As String = String.Empty
            Dim Mailbodyreference As String
            Dim MailServer As String
            Dim MailPort As Long
            Dim SSLRequired As String
            Dim SSL As Boolean
            Dim wovenservice As New WovenServ.WovenService
            Dim strSQL As String = ""
            Dim FromDate As String
            Dim ToDate As String
            Dim attachment(1) As String
            Dim strCompId As String
            ' strCompId starts as Nothing, which &= treats as an empty string. A gblCompId of "3"
            ' gives " and CompanyId =3", and a non-numeric value becomes 0 through Val.
            strCompId &= " and CompanyId =" & Val(gblCompId)

            FromDate = DtToYMD(Today)

            ' Returns the sender's address, password and SMTP settings for gblUserId. ToMailId is
            ' the mail id of the user referenced by LCRequstMailId when the self-join matches;
            ' otherwise it is '', and ISNULL turns NULL into ''.
            Dim sb As New Text.StringBuilder("select U.MailId as MailId ,U.Mailpassword as EmailPassword,ISNULL(case when U.userid=L.UserId then (select MailId from tblUserMst where UserId=U.LCRequstMailId) else '' end,'') as  ToMailId,SMTPServer,SSLRequired,SMTPPort from tblUserMst as U left outer join tblUserMst as L on(U.userid=L.UserId and U.LCRequstMailId=L.LCRequstMailId),tblCompanyMst where 1=1 and  U.userid=" & gblUserId & "" & strCompId & "")
            Dim doc As String = svr.ExecuteQuery(Trim(sb.ToString)).OuterXml
            MailDatasetResult = GetDataSet(doc, "")
            ' Only the first row is read. If no row comes back, Rows(0) throws, and the Catch at
            ' the end passes the exception to the caller.
            MailId = MailDatasetResult.Tables(0).Rows(0).Item("MailId")
            MailPassword = MailDatasetResult.Tables(0).Rows(0).Item("EmailPassword")
            MailServer = MailDatasetResult.Tables(0).Rows(0).Item("SMTPServer")
            ' Val reads the leading number, so "587" gives 587, and a blank or non-numeric port
            ' gives 0.
            MailPort = Val(MailDatasetResult.Tables(0).Rows(0).Item("SMTPPort"))
            SSLRequired = MailDatasetResult.Tables(0).Rows(0).Item("SSLRequired")
            ToMailId = MailDatasetResult.Tables(0).Rows(0).Item("ToMailId")
            ' Only an exact "Y" turns SSL on; "y", "Yes" or blank all give False.
            If SSLRequired = "Y" Then
                SSL = True
            Else
                SSL = False
            End If

            Subject = "LC Request"

            MailBody = "MAIL BODY"
            Dim strApplicationURL, strApplicationURLOutSide As String
            strApplicationURL = wovensrv.GetURL()
            ' Removing the service file name leaves the base address of the web service folder.
            strApplicationURL = strApplicationURL.Replace("WovenService.asmx", "")

            strApplicationURLOutSide = wovensrv.GetURLOutSide()
            strApplicationURLOutSide = strApplicationURLOutSide.Replace("WovenService.asmx", "")

            If strApplicationURL.Contains("?") Then

            End If

            ' This HTML is what actually goes out as the body, passed as sbOrderDetail.ToString at
            ' the send call. It shows the user, buyer, factory and request number with date, taken
            ' from the form at the moment of sending.
            Dim sbOrderDetail As New System.Text.StringBuilder
            sbOrderDetail.Append("<html xmlns='http://www.w3.org/1999/xhtml'>")
            sbOrderDetail.Append("<head>")
            sbOrderDetail.Append("<meta http-equiv='Content-Type' content='text/html charset=UTF-8' />")
            sbOrderDetail.Append("<title>TARGET</title>")
            sbOrderDetail.Append("<meta name='viewport' content='width=device-width, initial-scale=1.0'/>")
            sbOrderDetail.Append("</head>")
            sbOrderDetail.Append("<body style='margin: 0 padding: 0'>")
            sbOrderDetail.Append("<table style='border: 3px outset #cccccc border-collapse: collapse' cellpadding='0' cellspacing='0' width='100%'>" & vbTab)
            sbOrderDetail.Append("<tr> ")
            sbOrderDetail.Append("<td style='padding: 10px 0 30px 0'>")
            sbOrderDetail.Append("<table align='center' border='0' cellpadding='0' cellspacing='0' width='800' style='border: 1px solid #cccccc border-collapse: collapse'>")
            sbOrderDetail.Append("<tr> ")
            sbOrderDetail.Append("<td align='center' bgcolor='605ca8' style='padding: 10px 0 10px 0 color: #ffffff font-size: 28px  font-family: Segoe UI'>")
            sbOrderDetail.AppendLine("<H3 style='color: #ffffff'>LC REQUEST <H3>")
            sbOrderDetail.Append("</td> ")
            sbOrderDetail.Append("</tr> ")
            sbOrderDetail.Append("<tr> ")
            sbOrderDetail.Append("<td bgcolor='#ffffff' style='padding: 30px 30px 30px 30px'> ")
            sbOrderDetail.Append("<table style=' font-size: 16px  font-family: Segoe UI'> ")
            sbOrderDetail.Append("<tr><td width='200%' colspan='2'>Dear Sir.")
            sbOrderDetail.Append("<tr><td width='100%' colspan='2'> ")
            sbOrderDetail.Append("<br /> ")
            sbOrderDetail.Append("Please Find the LC Request Details,")
            sbOrderDetail.Append("</td></tr>" & vbTab)
            sbOrderDetail.Append("<tr><td width='55%'>UserName                     : " & gblUserName & " </td></tr> ")

            sbOrderDetail.Append("<tr><td width='55%'>BuyerName                    : " & TextBoxBuyer.Text & " </td></tr> ")
            sbOrderDetail.Append("<tr><td width='55%'>Factory                    : " & TextBoxFactory.Text & " </td></tr> ")

            sbOrderDetail.Append("<tr><td width='55%'>LC Request No" & vbTab & "         : " & TextBoxLCReqNo.Text & " - " & DateTimePickerLCReqDate.Text & " </td></tr> ")

            sbOrderDetail.Append("<tr> ")
            sbOrderDetail.Append("<tr> ")
            sbOrderDetail.Append("</td> ")
            sbOrderDetail.Append("</tr> ")
            sbOrderDetail.Append("<tr> ")

            sbOrderDetail.Append("</td> ")
            sbOrderDetail.Append("</tr> ")
            sbOrderDetail.Append("<tr> ")
            sbOrderDetail.Append(vbTab & "<tr><td colspan='2'> <Center>")
            sbOrderDetail.Append(vbTab & "</center>" & vbTab & "</td></tr>")
            sbOrderDetail.Append("</body>")
            sbOrderDetail.Append("</html>")
            Mailbodyreference = sbOrderDetail.ToString
            ' Returns Nothing when the service returns no data or the fetch fails, and that case
            ' stops the mail here.
            Dim rptAttach As ReportDocument = CrystalForAttachment(Val(LCReqNo))
            If rptAttach Is Nothing Then
                MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            ' Writes the PDF under StartupPath. The file name must stay in step with the path
            ' built for attachment(0) below.
            exportCrystal(rptAttach, "LCRequestOrderCrystalPrint")
            ' The report is closed and disposed before the flag is checked, so it is released
            ' whether or not the export worked.
            rptAttach.Close()
            rptAttach.Dispose()
            ' exportCrystal has already shown the error, so this only stops the send, leaving no
            ' stale or missing PDF to attach.
            If mblnLCExportFailed Then Exit Sub
            attachment(0) = Application.StartupPath & "\LCRequestOrderCrystalPrint.pdf"
            ' SSL is a Boolean but the parameter is a String, so it arrives as "True" or "False"
            ' and is converted back at the SmtpClient. MailPort is narrowed from Long to Integer.
            strsendmail = Me.SendEmailAttachment(MailId, MailPassword, MailServer, MailPort, Subject, sbOrderDetail.ToString, ToMailId, SSL, attachment)
            ' The match uses the exact spelling returned by SendEmailAttachment on success;
            ' changing either text breaks this branch. The empty-string error is ignored silently,
            ' and every other result, including the no-recipient text, is shown as an error.
            If strsendmail.Contains("Sucessfully") Then
                MsgBox("Mail Sent Successfully", MsgBoxStyle.Information, Me.Text)

            ElseIf strsendmail.Contains("This property cannot be set to an empty string") Then

            Else
                MsgBox(strsendmail, MsgBoxStyle.Critical, Me.Text)
            End If


        Catch ex As Exception
            ' Any exception is passed on to the caller instead of being shown here.
            Throw ex
        End Try
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Performs the same fetch and XML write as LCRequestOrderCrystalPrint, but returns the loaded
    ''' report instead of displaying it. The caller owns the returned document and must Close and
    ''' Dispose it. Every early exit and caught exception returns Nothing.
    ''' </summary>
    Function CrystalForAttachment(ByVal intLCRequestNo As Integer) As ReportDocument
        Dim xmlDoc As New Xml.XmlDocument
        Dim da As DataSet
        Dim lngPartyID As Long
        Dim strPartyFieldName As String, strAgencyFieldName As String
        Dim arySampleQty As String
        Dim svr As New WovenServ.WovenService

        da = New DataSet
        Dim objGbl As New clsGblSearch
        Dim sampleType As New clsGblSearch.SampleType

        Me.Cursor = Cursors.Default
        Try
            Try
                da = New DataSet
                da = svr.LCRequestOrderPrint(intLCRequestNo)

                If da.Tables.Count = 0 Then Exit Function

                If da.Tables(0).Rows.Count = 0 Then Exit Function

                If da.Tables.Count < 1 Then
                    MsgBox("No Record Found", MsgBoxStyle.OkOnly, Me.Text)
                    Exit Function

                End If
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End Try

            ' Written before the report is loaded, to the same fixed path the print routine uses.
            da.WriteXml("C:\XmlData\LCRequestOrderPrint.Xml")
            If da.Tables.Count > 1 Then
            Else
                MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
            End If

            Dim rptAuditDoc As New ReportDocument
            Dim rptAudit As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim frmReportVwr As New frmCryReport

            frmReportVwr.Text = "Report"
            rptAudit.Load(Application.StartupPath & "\CrystalFiles\LCRequestOrderCrystalPrint.rpt")
            ' The viewer form is created but never shown, so it is disposed at once; only rptAudit
            ' survives to the caller.
            frmReportVwr.Dispose()
            rptAuditDoc.Dispose()
            Return rptAudit
        Catch ex As Exception
            ' After the message the function falls through and returns Nothing, which
            ' SendMailLCRequest treats as no records.
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Exports the given report as PDF to StartupPath\fileName.pdf, overwriting any earlier file.
    ''' For example, "LCRequestOrderCrystalPrint" produces ...\LCRequestOrderCrystalPrint.pdf. The
    ''' flag is cleared first so a failure from an earlier call cannot block a later send.
    ''' </summary>
    Private Sub exportCrystal(ByVal cryRpt As ReportDocument, ByVal fileName As String)
        Try
            mblnLCExportFailed = False
            Dim crExportOptions1 As New CrystalDecisions.Shared.ExportOptions
            Dim crDiskFileDestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions()
            Dim CrFormatTypeOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions

            crDiskFileDestinationOptions.DiskFileName = Application.StartupPath & "\" & fileName & ".pdf"
            ' Takes the report's own ExportOptions object, so the With block configures the report
            ' itself and the instance created above is discarded.
            crExportOptions1 = cryRpt.ExportOptions

            With crExportOptions1
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                .DestinationOptions = crDiskFileDestinationOptions
                .FormatOptions = CrFormatTypeOptions
            End With
            cryRpt.Export()
        Catch ex As Exception
            ' Reported to the caller only through the flag; the exception does not propagate.
            mblnLCExportFailed = True
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sends an HTML mail with attachment(0) through the given SMTP server and reports the outcome
    ''' as a string instead of throwing. The caller checks for "Sucessfully" to detect success; any
    ''' other text is an error message.
    ''' </summary>
    Function SendEmailAttachment(ByVal FromMail As String, ByVal Password As String, ByVal SMTPServer As String, ByVal SMTPPort As Integer, ByVal Subject As String, ByVal MailBody As String, ByVal TomailId As String, ByVal SSLRequired As String, ByVal attachment() As String) As String
        Try

            Dim ds, dsCompany As New DataSet

            Dim mailserver As New System.Net.Mail.SmtpClient
            Dim i As Integer
            If True Then
                mailserver.Host = SMTPServer
                mailserver.Port = SMTPPort
                ' The String converts to Boolean, so "True" or "False" work. Any other text, such
                ' as "Y", throws InvalidCastException, which comes back as the returned message.
                mailserver.EnableSsl = SSLRequired
                mailserver.Credentials = New Net.NetworkCredential(FromMail, Password)
            End If
            '***********new Code************
            Dim v As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage

            ' A recipient of Nothing throws on .Length, which the outer Catch returns as the
            ' message.
            If TomailId.Length > 0 Then
                '************new code**********
                Dim view1 As System.Net.Mail.AlternateView = System.Net.Mail.AlternateView.CreateAlternateViewFromString(MailBody, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
                v.From = New System.Net.Mail.MailAddress(FromMail)
                ' MailAddress accepts one address; a list of addresses throws FormatException,
                ' which is returned as the message.
                v.To.Add(New System.Net.Mail.MailAddress(TomailId))

                v.From = New System.Net.Mail.MailAddress(FromMail)
                v.Subject = Subject
                v.Body = MailBody
                v.IsBodyHtml = True
                ' Only the first element is attached. The file must exist, or the Attachment
                ' constructor throws before any send.
                v.Attachments.Add(New System.Net.Mail.Attachment(attachment(0)))
                Try
                    mailserver.Send(v)
                Finally
                    ' Finally disposes the message, releasing the PDF file handle even when Send
                    ' throws; the exception still reaches the outer Catch.
                    v.Dispose()
                End Try
            Else
                v.Dispose()
                Return "No recipient mail id configured for LC request"
            End If
            If v.Attachments.Count <> 0 Then
                For i = 0 To v.Attachments.Count - 1
                    v.Attachments.Item(i).Dispose()
                Next
            End If
            v.Dispose()
            ' This exact text, spelling included, is what SendMailLCRequest matches to report
            ' success.
            Return "Mail Sent Sucessfully"

        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Init runs first, then the page at index 1 is removed, which requires the tab control to hold
    ''' at least two pages.
    ''' </summary>
    Private Sub FormLCRequest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
        TabControlLcRequest.TabPages.RemoveAt(1)
    End Sub

    Private Sub ButtonAddrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddrow.Click
        ' True adds a row to the grid; False in the handler below deletes one.
        Add_Delete_Row(GridLCRequest, True)
    End Sub
    Private Sub ButtonDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteRow.Click
        Add_Delete_Row(GridLCRequest, False)
    End Sub
    ''' <summary>
    ''' Maps function keys to toolbar buttons: F1→0, F3→1, F5→5, F6→2, F8→7, F9→4, F10→8. A key acts
    ''' only when its button is visible, so hidden buttons cannot be triggered from the keyboard.
    ''' </summary>
    Private Sub frmBuyerOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim TBE As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(sender, TBE)
        End If

        If e.KeyCode = Keys.F3 Then
            Dim TBE As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then tbrGeneral_ButtonClick(sender, TBE)
        End If

        If e.KeyCode = Keys.F5 Then
            Dim TBE As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then tbrGeneral_ButtonClick(sender, TBE)
        End If

        If e.KeyCode = Keys.F6 Then
            Dim TBE As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then tbrGeneral_ButtonClick(sender, TBE)
        End If


        If e.KeyCode = Keys.F8 Then
            Dim TBE As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, TBE)
        End If

        If e.KeyCode = Keys.F9 Then
            Dim TBE As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, TBE)
        End If


        If e.KeyCode = Keys.F10 Then
            Dim TBE As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then tbrGeneral_ButtonClick(sender, TBE)
        End If

    End Sub
    Private Sub lblGoodsDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGoodsDesc.Click
        ' Simulates F2 in the goods description box, so a label click opens the same help as the
        ' key.
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxtGoodsDesc_KeyDown(sender, e1)
    End Sub

    ''' <summary>
    ''' For each included row, writes FOB × quantity into the buyer amount column and sums amounts
    ''' and quantities into the two total boxes. A row is included when column 1 reads 1 or
    ''' "closed"; Val of "closed" is 0, so the text test covers that case.
    ''' </summary>
    Public Sub CalculateBuyerTotal()
        Dim dblOrderFOB, dblQty As Double
        Dim dblGrandTotal, dblGrandTotalQty As Double
        With GridLCRequest
            For i As Integer = 0 To .MaxRows
                .Row = i + 1
                .Col = 1
                If Val(.Text) = 1 Or LCase(Trim(.Text)) = "closed" Then
                    .Col = COLBuyerFOB
                    dblOrderFOB = Val(.Text)
                    .Col = COLORDQTY
                    dblQty = Val(.Text)
                    dblGrandTotalQty = dblGrandTotalQty + dblQty
                    .Col = COLBuyerAMOUNT
                    ' The sum is built from the formatted text, so each row is rounded first. For
                    ' example, FOB 0.333 × qty 3 = 0.999 is written as "1.00" and 1.00 is added.
                    .Text = Format(dblOrderFOB * dblQty, "#0.00")
                    dblGrandTotal = dblGrandTotal + Val(.Text)
                End If

            Next
            TextBoxTotalBuyerAmount.Text = Format(Math.Round(Val(dblGrandTotal), 2), "#0.00")
            TextBoxTotalOrderQuantity.Text = Format(Math.Round(Val(dblGrandTotalQty), 2), "#0.00")
        End With

    End Sub
    ''' <summary>
    ''' Same row filter as the buyer total, using factory FOB and writing into column 16. The total
    ''' fills both the factory total and the LC value, so those two always match after a
    ''' recalculation.
    ''' </summary>
    Sub CalculateFactoryTotal()
        Dim dblFactoryFOB, dblQty As Double
        Dim dblGrandTotal As Double
        With GridLCRequest
            For i As Integer = 0 To .MaxRows
                .Row = i + 1
                .Col = 1
                If Val(.Text) = 1 Or LCase(Trim(.Text)) = "closed" Then
                    .Col = COLFactoryFOB
                    dblFactoryFOB = Val(.Text)
                    .Col = COLORDQTY
                    dblQty = Val(.Text)
                    .Col = 16
                    .Text = Format(dblFactoryFOB * dblQty, "#0.00")
                    dblGrandTotal = dblGrandTotal + Val(.Text)

                End If

            Next
            TextBoxFactoryAmountTotal.Text = Format(Math.Round(Val(dblGrandTotal), 2), "#0.00")
            TextBoxLCValue.Text = Format(Math.Round(Val(dblGrandTotal), 2), "#0.00")
        End With

    End Sub

    Private Sub RichTextBoxSubject_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RichTextBoxSubject.KeyDown
        ' Enter moves on to the header box; F2 opens subject help and returns.
        If e.KeyCode = Keys.Enter Then
            RichTextBoxHeader.Focus()
        End If
        If e.KeyCode = Keys.F2 Then
            SubjectHelp()
            Exit Sub
        End If
    End Sub

    Private Sub RichTextBoxHeader_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RichTextBoxHeader.KeyDown
        If e.KeyCode = Keys.Enter Then
            RichTextBoxFooter.Focus()
        End If
        If e.KeyCode = Keys.F2 Then
            HeaderHelp()
            Exit Sub
        End If
    End Sub

    Private Sub RichTextBoxFooter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RichTextBoxFooter.KeyDown
        If e.KeyCode = Keys.F2 Then
            FooterHelp()
            Exit Sub
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Label clicks feed a synthetic F2 to the matching text box handler, opening the same help
        ' as the key.
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        RichTextBoxSubject_KeyDown(sender, e1)
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        RichTextBoxHeader_KeyDown(sender, e1)
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        RichTextBoxFooter_KeyDown(sender, e1)
    End Sub
    ''' <summary>
    ''' Fills the factory bank box with the first general-master account of type 'B' for FACTORY,
    ''' putting the name in Text and the id in Tag. When no row is found the box is left unchanged.
    ''' </summary>
    Private Function GetFactoryBank(ByVal lngFactID As Long) As Boolean
        Dim ds As New DataSet
        Dim strSQL As String
        Dim svr As New WovenServ.WovenService
        strSQL = " SELECT Top 1 ACCID,ACCNAME  FROM TBLGENMST WHERE 1=1 AND ACCTYPE='B' AND TYPE='FACTORY' "

        Dim xmldoc As String = svr.ExecuteQuery(strSQL).OuterXml
        ds = GetDataSet(xmldoc, "")

        If ds.Tables.Count = 0 Then Exit Function
        If ds.Tables(0).Rows.Count = 0 Then Exit Function

        TextBoxFactoryBank.Text = Trim(ds.Tables(0).Rows(0).Item("ACCNAME"))
        TextBoxFactoryBank.Tag = Trim(ds.Tables(0).Rows(0).Item("ACCID"))

    End Function

End Class
