Imports System
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Text
Imports System.Math
Imports Microsoft.Reporting.WinForms
Imports Target.WovenServ

Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Emails a factory costing for CostNo to the current user's first-level supervisor for
    ''' approval. The message carries an HTML body with two approval links and two PDF attachments.
    ''' It reads sender credentials, SMTP settings and recipients from the user master, builds the
    ''' body, exports the cost sheet and the latest factory cost amendment to PDFs, and sends them
    ''' through SendEmailAttachment1. A success result is silent. Errors from sending come back as
    ''' text and are shown in a message box, except the empty-string property message.
    ''' </summary>
    Private Sub SendMailFactorycosting(ByVal CostNo As Integer)
        Try
            Dim ssql As String
            Dim ds As New DataSet
            Dim ds1Supr1 As New DataSet
            Dim ds1 As New DataSet

            Dim mailid As String
            Dim Password As String
            Dim objService As New WovenService
            ' Lets the form repaint before the blocking service queries and the PDF exports run.
            Application.DoEvents()
            Dim vMsg As String = String.Empty

            Dim vintEditSts As Boolean = False
            Dim objCostsheet As New WovenService
            Dim CrystalReportFormName As String = String.Empty
            Dim Report As String = String.Empty
            Dim Mailsubject As String = String.Empty
            Dim MailBodystring As String = String.Empty
            Dim objGo As New WovenService
            Dim CostSheetNo As String = ""
            Dim SMTPServer As String
            Dim SMTPPort As Long
            Dim SSLRequired As String
            Dim booSSLRequired As Boolean
            Dim AttachmentFile(1) As String
            Dim AttachmentFileFC(1) As String

            Dim ToMailId, ToCcMailId, url, url1 As String
            Dim userdate As String
            Dim Supr1UserId As String
            Dim SubjectLine As String
            Dim strSql As String
            Dim sXml As String

            ' ssql and SSQL are the same variable in VB, and it starts as Nothing. So this yields
            ' only the company filter clause, which is appended to the user query below.
            SSQL = SSQL & " and CompanyId =" & Val(gblCompId) & ""

            ' Today's date in the format produced by DtToYMD, passed as UserDate in both approval
            ' links.
            userdate = DtToYMD(VB.DateAndTime.Today)

            ' ToMailId is the Supr1 user's mail only when the self-join T matched. That happens
            ' when the user's Supr1UserId is not null, because T joins the user to itself on the
            ' same supervisor. Otherwise it is ''. TocCMailId works the same way through
            ' Supr2UserId and C. tblCompanyMst is cross-joined and narrowed by the CompanyId
            ' clause from ssql.
            strSql = New StringBuilder("select U.MailId as MailId ,U.Mailpassword as EmailPassword," &
                                    "case when U.userid=T.UserId then " &
                                       "(select MailId from tblUserMst where UserId=U.Supr1UserId) " &
                                       "else '' end as  ToMailId," &
                                    "case when U.userid=C.UserId then " &
                                       "(select MailId from tblUserMst where UserId=U.Supr2UserId) " &
                                        "else '' end as  TocCMailId," &
                                    "SMTPServer,SSLRequired,SMTPPort from tblUserMst as U " &
                                   "left outer join tblUserMst as T on(U.userid=T.UserId and U.Supr1UserId=T.Supr1UserId)" &
                                   " left outer join  tblUserMst as C on(C.userid=U.UserId and U.Supr2UserId=C.Supr2UserId)" &
                                    ",tblCompanyMst where 1=1 and  U.userid=" & gblUserId & "" & SSQL).ToString

            sXml = objService.ExecuteQuery(Trim(strSql)).OuterXml
            ds = GetDataSet(sXml, "")

            ' The left join repeats U once per subordinate, but every row carries the same
            ' U.Supr1UserId, so reading row 0 below is enough. With no subordinates the join still
            ' returns one row.
            strSql = New StringBuilder("select U.Supr1UserId   from TblUsermst as U Left Outer Join " &
                                       "TblUsermst as S  on  (U.UserId=S.Supr1UserId)where   " &
                                       "U.UserId=" & gblUserId).ToString
            sXml = objService.ExecuteQuery(Trim(strSql)).OuterXml
            ds1Supr1 = GetDataSet(sXml, "")

            ' Becomes the UserId in the approval links, so the handler records the approval
            ' against the supervisor rather than the sender.
            Supr1UserId = ds1Supr1.Tables(0).Rows(0).Item("Supr1UserId").ToString()

            ' Requires the user query to return at least one row. Columns are read from row 0
            ' only.
            mailid = ds.Tables(0).Rows(0).Item("MailId")
            Password = ds.Tables(0).Rows(0).Item("EmailPassword")

            SMTPServer = ds.Tables(0).Rows(0).Item("SMTPServer")
            ' Val turns a non-numeric or empty port value into 0.
            SMTPPort = Val(ds.Tables(0).Rows(0).Item("SMTPPort"))
            SSLRequired = ds.Tables(0).Rows(0).Item("SSLRequired")
            ToMailId = CStr(ds.Tables(0).Rows(0).Item("ToMailId"))
            ToCcMailId = CStr(ds.Tables(0).Rows(0).Item("TocCMailId"))
            ' Only the exact value "Y" enables SSL. "y", "Yes" or an empty value all leave it off.
            If SSLRequired = "Y" Then
                booSSLRequired = True
            Else
                booSSLRequired = False
            End If

            Mailsubject = "Factory Costing "

            MailBodystring = "MAIL BODY"
            url = objCostsheet.GetURL

            url = (url.Replace("WovenService.asmx", ""))

            ' Same reduction for the externally reachable address, used by the second approval
            ' link.
            url1 = objCostsheet.GetURLOutSide
            url1 = (url1.Replace("WovenService.asmx", ""))
            If url.Contains("?") Then
            End If
            ' Removing the handler page name, if the configured URL already ends with it, keeps it
            ' from appearing twice when the link appends it again.
            url = (url.Replace("ApprovalHandlerFactoryCosting.aspx", ""))
            url1 = (url1.Replace("ApprovalHandlerFactoryCosting.aspx", ""))

            Dim MAILBODY As New StringBuilder
            MAILBODY.Append("<html xmlns='http://www.w3.org/1999/xhtml'>")
            MAILBODY.Append("<head>")
            MAILBODY.Append("<meta http-equiv='Content-Type' content='text/html charset=UTF-8' />")
            MAILBODY.Append("<title>TARGET</title>")
            MAILBODY.Append("<meta name='viewport' content='width=device-width, initial-scale=1.0'/>")
            MAILBODY.Append("</head>")
            MAILBODY.Append("<body style='margin: 0 padding: 0'>")
            MAILBODY.Append("<table style='border: 3px outset #cccccc border-collapse: collapse' cellpadding='0' cellspacing='0' width='100%'>" & vbTab)
            MAILBODY.Append("<tr> ")
            MAILBODY.Append("<td style='padding: 10px 0 30px 0'>")
            MAILBODY.Append("<table align='center' border='0' cellpadding='0' cellspacing='0' width='800' style='border: 1px solid #cccccc border-collapse: collapse'>")
            MAILBODY.Append("<tr> ")
            MAILBODY.Append("<td align='center' bgcolor='605ca8' style='padding: 10px 0 10px 0 color: #ffffff font-size: 28px  font-family: Segoe UI'>")
            MAILBODY.AppendLine("<H3 style='color: #ffffff' >FACTORY COSTING <H3>")
            MAILBODY.Append("</td> ")
            MAILBODY.Append("</tr> ")
            MAILBODY.Append("<tr> ")
            MAILBODY.Append("<td bgcolor='#ffffff' style='padding: 30px 30px 30px 30px'> ")
            MAILBODY.Append("<table style=' font-size: 16px  font-family: Segoe UI'> ")
            MAILBODY.Append("<tr><td width='200%' colspan='2'>Dear Mr/Ms.")
            MAILBODY.Append("<tr><td width='100%' colspan='2'>" & Mailsubject & "</td></tr> ")
            MAILBODY.Append("<tr><td width='100%' colspan='2'> ")
            MAILBODY.Append("<br /> ")
            MAILBODY.Append("Please Find the Factory Costing Details and Approve it,")
            MAILBODY.Append("</td></tr>" & vbTab)
            ' Details shown to the approver come from the logged-in user and the form's current
            ' Buyer, cost number and final factory rate fields.
            MAILBODY.Append("<tr><td width='55%'>UserName                     : " & gblUserName & " </td></tr> ")
            MAILBODY.Append("<tr><td width='55%'>BuyerName                    : " & txtBuyer.Text & " </td></tr> ")
            MAILBODY.Append("<tr><td width='55%'>Factory Costing No" & vbTab & "         : " & txtCostNo.Text & " </td></tr> ")
            ' Val then "0.00" formatting gives two decimals, for example 12.5 becomes "12.50". A
            ' non-numeric value shows as "0.00".
            MAILBODY.Append("<tr><td width='55%'>Previous Factory Price : " & Val(Me.fACTfINALvALUE).ToString("0.00") & " </td></tr> ")
            MAILBODY.Append("<tr><td width='55%'>Change Factory Price   : " & Val(txtFinalFacRate.Text).ToString("0.00") & " </td></tr> ")

            MAILBODY.Append("<table style='border: 3px outset #cccccc border-collapse: collapse' cellpadding='0' cellspacing='0' width='100%'>" & vbTab)
            MAILBODY.Append("<tr> ")
            MAILBODY.Append("<td style='padding: 10px 0 30px 0'>")
            MAILBODY.Append("<table align='center' border='0' cellpadding='0' cellspacing='0' width='800' style='border: 1px solid #cccccc border-collapse: collapse'>")
            MAILBODY.Append("<tr> ")
            MAILBODY.Append("<td align='center' bgcolor='605ca8' style='padding: 10px 0 10px 0 color: #ffffff font-size: 28px  font-family: Segoe UI'>")
            ' Example: CostNo 42 and Supr1UserId 7 give
            ' "...ApprovalHandlerFactoryCosting.aspx?TrasactionId=42&UserId=7&UserDate=<today>".
            ' The parameter names must match what the handler page reads.
            MAILBODY.Append("<a href = '" & (url) & "ApprovalHandlerFactoryCosting.aspx?TrasactionId=" & (CostNo).ToString & "&UserId=" & (Supr1UserId).ToString & "&UserDate=" & Trim(userdate).ToString & "'")
            MAILBODY.Append("  target='_blank' style='color: #ffffff' id ='Approv' >Click Here to Approve From Local</a> ")
            MAILBODY.Append("</td> ")
            MAILBODY.Append("</tr> ")
            MAILBODY.Append("<tr> ")
            MAILBODY.Append("<td align='center' bgcolor='605ca8' style='padding: 10px 0 10px 0 color: #ffffff font-size: 28px  font-family: Segoe UI'>")
            ' Identical query string to the local link; only the base address differs (url1
            ' instead of url).
            MAILBODY.Append("<a href = '" & (url1) & "ApprovalHandlerFactoryCosting.aspx?TrasactionId=" & (CostNo).ToString & "&UserId=" & (Supr1UserId).ToString & "&UserDate=" & Trim(userdate).ToString & "'")
            MAILBODY.Append("  target='_blank' style='color: #ffffff' id ='Approv' >Click Here to Approve From Out Side</a> ")
            MAILBODY.Append("</td> ")
            MAILBODY.Append("</tr> ")
            MAILBODY.Append("<tr> ")
            MAILBODY.Append("<td bgcolor='#ffffff' style='padding: 30px 30px 30px 30px'> ")
            MAILBODY.Append(vbTab & "<tr><td colspan='2'> <Center>")
            MAILBODY.Append(vbTab & "</center>" & vbTab & "</td></tr>")
            MAILBODY.Append("</body>")
            MAILBODY.Append("</html>")

            SubjectLine = MAILBODY.ToString

            ' Exports the cost sheet report for CostNo under the base name CostSheetDoc. The path
            ' on the next line must use the same base name and folder, or the attachment will not
            ' be found.
            exportCrystal(CrystalForAttachment(Val(CostNo)), "CostSheetDoc")

            AttachmentFile(0) = Application.StartupPath & "\" & "CostSheetDoc" & ".pdf"

            ' isnull(max(...),0) yields 0 when the costing has no amendments yet, so the export
            ' below always receives a number. This query keys on txtCostNo.Tag, not on the CostNo
            ' argument.
            strSql = New StringBuilder("Select  isnull(max(Amendno),0) as MaxAmendNo from tblFactoryCostAmendHdr where Costno=" & Val(Me.txtCostNo.Tag) & "").ToString

            sXml = objService.ExecuteQuery(Trim(strSql)).OuterXml
            ds1 = GetDataSet(sXml, "")

            ' Exports the factory cost sheet for the latest amendment number as
            ' FactoryCostSheetDoc.pdf, which becomes the second attachment.
            exportCrystal1(CrystalForAttachment1(Val(Me.txtCostNo.Tag), Val(ds1.Tables(0).Rows(0).Item("MaxAmendNo"))), "FactoryCostSheetDoc")

            AttachmentFileFC(0) = Application.StartupPath & "\" & "FactoryCostSheetDoc" & ".pdf"

            ' The result is a status string, not an exception. Success text contains
            ' "Sucessfully", and any other text describes the failure.
            CostSheetNo = SendEmailAttachment1(mailid, Password, SMTPServer, SMTPPort, Mailsubject, MAILBODY.ToString, ToMailId, ToCcMailId, booSSLRequired, AttachmentFile, AttachmentFileFC)

            ' Success needs no message. A result containing the empty-string property text is also
            ' suppressed, and any other result is shown to the user.
            If CostSheetNo.Contains("Sucessfully") Then
            Else
                If CostSheetNo.Contains("This property cannot be set to an empty string") Then
                Else
                    MsgBox(CostSheetNo)
                End If
            End If

        Catch ex As Exception

            ' Exceptions from the queries, report exports or row reads propagate to the caller.
            Throw ex
        Finally

        End Try
        ' Repaints the form after the send, whether or not it succeeded.
        Application.DoEvents()
    End Sub



    ''' <summary>
    ''' Sends MailBody as HTML from FromMail to TomailId, with an optional CC and one file
    ''' attachment, and reports the outcome as a string instead of throwing. Only element 0 of the
    ''' attachment array is used.
    ''' </summary>
    Public Function SendEmailAttachment(ByVal FromMail As String, ByVal Password As String,
                                        ByVal SMTPServer As String,
                                        ByVal SMTPPort As Integer, ByVal Subject As String,
                                         ByVal MailBody As String, ByVal TomailId As String, ByVal ToCcMailId As String,
                                         ByVal SSLRequired As String, ByVal attachment() As String) As String

        Try
            Dim ds As New DataSet
            Dim smtp As SmtpClient
            Dim ds1 As New DataSet


            smtp = New System.Net.Mail.SmtpClient()
            If True Then

                smtp.Host = SMTPServer
                smtp.Port = SMTPPort
                ' The String parameter is converted to Boolean here, so it must hold "True" or
                ' "False".
                smtp.EnableSsl = SSLRequired
                smtp.Credentials = New System.Net.NetworkCredential(FromMail, Password)

            End If

            Dim MyMailMessage As System.Net.Mail.MailMessage
            Dim view As AlternateView

            MyMailMessage = New System.Net.Mail.MailMessage()
            ' The inner Finally releases the attachment's file handle and the SMTP client even
            ' when Send fails. The outer Catch then turns that failure into its message text.
            Try
            ' An empty recipient skips building and sending the message entirely. Cleanup still
            ' runs, and the method returns the empty-recipient message further down.
            If TomailId.Length > 0 Then
                view = AlternateView.CreateAlternateViewFromString(MailBody,
                                                                        Nothing, System.Net.Mime.MediaTypeNames.Text.Html)


                MyMailMessage.From = New System.Net.Mail.MailAddress(FromMail)
                MyMailMessage.To.Add(New System.Net.Mail.MailAddress(TomailId))
                MyMailMessage.From = New System.Net.Mail.MailAddress(FromMail)

                ' CC is added only when an address is supplied, so callers can pass '' when there
                ' is no second supervisor.
                If Not String.IsNullOrEmpty(ToCcMailId) Then
                    MyMailMessage.CC.Add(New System.Net.Mail.MailAddress(ToCcMailId))
                End If
                MyMailMessage.Subject = Subject
                MyMailMessage.Body = MailBody
                MyMailMessage.IsBodyHtml = True
                ' The attachment opens the file at this path. A missing file throws here and is
                ' returned as the error text.
                MyMailMessage.Attachments.Add(New System.Net.Mail.Attachment(attachment(0)))
                smtp.Send(MyMailMessage)
            End If
            Finally
            If MyMailMessage.Attachments.Count <> 0 Then
                For iAttachmentCount As Integer = 0 To MyMailMessage.Attachments.Count - 1
                    MyMailMessage.Attachments(iAttachmentCount).Dispose()
                Next
            End If
            MyMailMessage.Dispose()
            smtp.Dispose()
            End Try

            ' Checked after cleanup so that the skipped-send case from above is reported to the
            ' caller instead of success.
            If TomailId.Length = 0 Then Return "Recipient mail address is empty"
            Return "Mail Sent Sucessfully"

        Catch ex As Exception

            ' Any failure, such as a bad address, authentication error or missing file, is
            ' returned as text. Callers must inspect the string rather than catch.
            Return (ex.Message)


        End Try

    End Function


    ''' <summary>
    ''' Same as SendEmailAttachment but attaches two files: element 0 of attachment and element 0 of
    ''' attachment1. The form's costing mail uses this version.
    ''' </summary>
    Public Function SendEmailAttachment1(ByVal FromMail As String, ByVal Password As String,
            ByVal SMTPServer As String,
            ByVal SMTPPort As Integer, ByVal Subject As String,
             ByVal MailBody As String, ByVal TomailId As String, ByVal ToCcMailId As String,
             ByVal SSLRequired As String, ByVal attachment() As String, ByVal attachment1() As String) As String

        Try
            Dim ds As New DataSet
            Dim smtp As SmtpClient
            Dim ds1 As New DataSet


            smtp = New System.Net.Mail.SmtpClient()
            If True Then

                smtp.Host = SMTPServer
                smtp.Port = SMTPPort
                ' A Boolean passed by the caller arrives as "True" or "False" and converts back
                ' here.
                smtp.EnableSsl = SSLRequired
                smtp.Credentials = New System.Net.NetworkCredential(FromMail, Password)


            End If

            Dim MyMailMessage As System.Net.Mail.MailMessage
            Dim view As AlternateView

            MyMailMessage = New System.Net.Mail.MailMessage()
            Try
            If TomailId.Length > 0 Then
                view = AlternateView.CreateAlternateViewFromString(MailBody,
                                                                        Nothing, System.Net.Mime.MediaTypeNames.Text.Html)


                MyMailMessage.From = New System.Net.Mail.MailAddress(FromMail)
                MyMailMessage.To.Add(New System.Net.Mail.MailAddress(TomailId))
                MyMailMessage.From = New System.Net.Mail.MailAddress(FromMail)

                If Not String.IsNullOrEmpty(ToCcMailId) Then
                    MyMailMessage.CC.Add(New System.Net.Mail.MailAddress(ToCcMailId))
                End If

                MyMailMessage.Subject = Subject
                MyMailMessage.Body = MailBody
                MyMailMessage.IsBodyHtml = True
                MyMailMessage.Attachments.Add(New System.Net.Mail.Attachment(attachment(0)))
                ' Both attachments must exist on disk, or the constructor throws before anything
                ' is sent.
                MyMailMessage.Attachments.Add(New System.Net.Mail.Attachment(attachment1(0)))
                smtp.Send(MyMailMessage)

            End If
            Finally
            ' Disposing each attachment releases the PDF files, so the next export can overwrite
            ' CostSheetDoc.pdf and FactoryCostSheetDoc.pdf.
            If MyMailMessage.Attachments.Count <> 0 Then
                For iAttachmentCount As Integer = 0 To MyMailMessage.Attachments.Count - 1
                    MyMailMessage.Attachments(iAttachmentCount).Dispose()
                Next
            End If
            MyMailMessage.Dispose()
            smtp.Dispose()
            End Try

            ' Reached both after a send and after a skipped send, so the empty recipient check
            ' must come before the success return.
            If TomailId.Length = 0 Then Return "Recipient mail address is empty"
            Return "Mail Sent Sucessfully"


        Catch ex As Exception

            Return (ex.Message)

        End Try

    End Function


    ''' <summary>
    ''' Ensures the application's startup folder exists, since the costing mail builds both PDF
    ''' attachment paths inside that folder.
    ''' </summary>
    Private Sub CheckFolder()


        If Not System.IO.Directory.Exists(Application.StartupPath) Then
            System.IO.Directory.CreateDirectory(Application.StartupPath)
        End If


    End Sub


End Class
